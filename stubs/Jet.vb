' Stand-in for the Microsoft Jet 4.0 engine behind the System.Data.OleDb stand-in (OleDb.vb): its SQL
' dialect and its dates, on SQLite through Mono.Data.Sqlite.
' - Jet SQL the program sends is turned into SQLite SQL that means the same: DELETE * FROM, FROM(T),
'   double-quoted strings, #m/d/yyyy# literals, positional ? parameters, Now(), Format(text,
'   'dd/mm/yy') compared with a date, an unquoted d/m/yyyy that Jet reads as a division, and
'   DISTINCT, whose rows Jet gives sorted. The rest (FROM (T) in SELECT, [names], nested parentheses, LIKE
'   with % as the OLE DB provider takes it, BETWEEN, Sum, Count) SQLite already reads the same way.
' - Date/Time columns are declared DATETIME and hold ISO text "yyyy-MM-dd HH:mm:ss", so they compare
'   and sort by date and come back as DateTime. Whatever is written into them (dd/MM/yyyy text in
'   the current culture, a time alone, a Date parameter) is turned into that form on the way in, as
'   Jet turns it into a date, and text that is no date fails as in Jet.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class Jet
        Private Const IsoFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private Const Mismatch As String = "Data type mismatch in criteria expression."
        ''' <summary>Day 0 of Jet's dates: a time written alone falls on it.</summary>
        Private Shared ReadOnly DayZero As New Date(1899, 12, 30)

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetDateFunction))
            SqliteFunction.RegisterFunction(GetType(JetNumberFunction))
        End Sub

        Friend Shared Function Open(file As String) As SqliteConnection
            Dim db As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .FailIfMissing = True}.ConnectionString)
            db.Open()
            Return db
        End Function

        ''' <summary>Before a statement writes to a table, makes the table's Date/Time and number columns
        ''' turn what is written into them into a date or a number, or fail as in Jet (once for each
        ''' table and open connection).</summary>
        Friend Shared Sub KeepTypes(connection As OleDbConnection, sql As String)
            Dim target = Regex.Match(sql, "^\s*(?:INSERT\s+INTO|UPDATE)\s+\[?(\w+)", RegexOptions.IgnoreCase)
            If Not target.Success OrElse Not connection.Kept.Add(target.Groups(1).Value) Then Exit Sub
            Dim table = target.Groups(1).Value
            ' Each column with the function that makes its values.
            Dim columns As New List(Of String())
            Using query As New SqliteCommand("SELECT name, upper(type) FROM pragma_table_info(@table) WHERE pk = 0 AND upper(type) IN ('DATETIME', 'INTEGER', 'CURRENCY', 'DOUBLE')", connection.Db)
                query.Parameters.AddWithValue("@table", table)
                Using reader = query.ExecuteReader()
                    Do While reader.Read()
                        columns.Add({"[" & reader.GetString(0) & "]", If(reader.GetString(1) = "DATETIME", "JetDate", "JetNumber")})
                    Loop
                End Using
            End Using
            If columns.Count = 0 Then Exit Sub
            Dim body = " BEGIN SELECT RAISE(ABORT, '" & Mismatch & "') WHERE " &
                String.Join(" OR ", columns.Select(Function(c) "(new." & c(0) & " IS NOT NULL AND " & c(1) & "(new." & c(0) & ") IS NULL)")) &
                "; UPDATE [" & table & "] SET " & String.Join(", ", columns.Select(Function(c) c(0) & " = " & c(1) & "(" & c(0) & ")")) &
                " WHERE rowid = new.rowid; END;"
            Using create As New SqliteCommand("PRAGMA temp_store = MEMORY;" &
                                              "CREATE TEMP TRIGGER [JetInsert" & table & "] AFTER INSERT ON main.[" & table & "]" & body &
                                              "CREATE TEMP TRIGGER [JetUpdate" & table & "] AFTER UPDATE OF " & String.Join(", ", columns.Select(Function(c) c(0))) & " ON main.[" & table & "]" & body, connection.Db)
                create.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>The SQLite form of a Jet statement; count is the number of ? parameters in it,
        ''' which become @p0, @p1 ... in their order.</summary>
        Friend Shared Function Translate(sql As String, ByRef count As Integer) As String
            ' Literals are set aside first, so that nothing below touches their text.
            Dim literals As New List(Of String)
            Dim texts As New List(Of String)
            Dim keep = Function(text As String, literal As String) As String
                           texts.Add(text)
                           literals.Add(literal)
                           Return ChrW(1) & (literals.Count - 1) & ChrW(2)
                       End Function
            Dim code As New StringBuilder
            Dim i = 0
            Do While i < sql.Length
                Dim c = sql(i)
                If c = "'"c OrElse c = """"c OrElse c = "#"c Then
                    ' 'text' or "text" (a doubled quote inside stands for one), or #date#.
                    Dim text As New StringBuilder
                    Dim j = i + 1
                    Do While j < sql.Length
                        If sql(j) = c Then
                            If c <> "#"c AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                                text.Append(c)
                                j += 2
                                Continue Do
                            End If
                            Exit Do
                        End If
                        text.Append(sql(j))
                        j += 1
                    Loop
                    ' Jet reads #..# month first, whatever the culture.
                    code.Append(keep(text.ToString(), Quote(If(c = "#"c, Iso(ParseDate(text.ToString(), CultureInfo.InvariantCulture)), text.ToString()))))
                    i = j + 1
                Else
                    code.Append(c)
                    i += 1
                End If
            Loop
            Dim s = code.ToString()
            s = Regex.Replace(s, "\bDELETE\s+\*\s*FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bFROM\s*\(\s*(\w+)\s*\)", "FROM $1", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "\bNow\s*\(\s*\)", Function(m) keep("", Quote(Iso(Date.Now))), RegexOptions.IgnoreCase)
            ' Format(text, 'dd/mm/yy') reads the text as a date and gives it back as text in that
            ' pattern (m is the month), which Jet, comparing it with a date, reads as a date again in
            ' the culture (so a two-digit year falls in the culture's century window).
            s = Regex.Replace(s, "\bFormat\s*\(\s*\x01(\d+)\x02\s*,\s*\x01(\d+)\x02\s*\)",
                              Function(m)
                                  Dim culture = CultureInfo.CurrentCulture
                                  Dim shown = ParseDate(texts(CInt(m.Groups(1).Value)), culture).ToString(texts(CInt(m.Groups(2).Value)).Replace("m", "M"), culture)
                                  Return keep("", Quote(Iso(ParseDate(shown, culture))))
                              End Function, RegexOptions.IgnoreCase)
            ' Unquoted, 30/12/1899 is a division (about 0.0013), which Jet compares with a date as the
            ' date of that number.
            s = Regex.Replace(s, "(?<![\w.\x01])(\d{1,2})/(\d{1,2})/(\d{4})(?![\w.])",
                              Function(m) keep("", Quote(Iso(Date.FromOADate(CDbl(m.Groups(1).Value) / CDbl(m.Groups(2).Value) / CDbl(m.Groups(3).Value))))))
            ' Jet removes duplicates by sorting, so DISTINCT gives its rows in order.
            Dim distinct = Regex.Match(s, "^\s*SELECT\s+DISTINCT\s+(.+?)\s+FROM\b", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If distinct.Success AndAlso Not Regex.IsMatch(s, "\bORDER\s+BY\b", RegexOptions.IgnoreCase) Then
                s = s.TrimEnd().TrimEnd(";"c) & " ORDER BY " & String.Join(", ", Enumerable.Range(1, distinct.Groups(1).Value.Split(","c).Length))
            End If
            Dim n = 0
            s = Regex.Replace(s, "\?", Function(m)
                                           n += 1
                                           Return "@p" & (n - 1)
                                       End Function)
            count = n
            Return Regex.Replace(s, "\x01(\d+)\x02", Function(m) literals(CInt(m.Groups(1).Value)))
        End Function

        ''' <summary>The value to bind for a parameter; dates go in as ISO text.</summary>
        Friend Shared Function ParameterValue(parameter As OleDbParameter, index As Integer) As Object
            Dim value = parameter.Value
            If value Is Nothing Then Throw New InvalidOperationException("Parameter ?_" & (index + 1) & " has no default value.")
            If TypeOf value Is Date Then Return Iso(CDate(value))
            If parameter.Type.Equals(OleDbType.Date) AndAlso TypeOf value Is String Then Return Iso(ParseDate(CStr(value), CultureInfo.CurrentCulture))
            Return value
        End Function

        ''' <summary>What a Date/Time column stores for a value written into it (JetDate in SQL):
        ''' Null for Null and for anything that is no date.</summary>
        Friend Shared Function DateValue(value As Object) As Object
            Dim d As Date
            If TypeOf value Is String Then
                If TryParseDate(CStr(value), CultureInfo.CurrentCulture, d) Then Return Iso(d)
            ElseIf TypeOf value Is Long OrElse TypeOf value Is Double Then
                Return Iso(Date.FromOADate(CDbl(value)))
            End If
            Return DBNull.Value
        End Function

        ''' <summary>What a number column stores for a value written into it (JetNumber in SQL): text
        ''' is read as a number in the current culture, as Jet reads it; Null for Null and for text
        ''' that is no number.</summary>
        Friend Shared Function NumberValue(value As Object) As Object
            Dim d As Decimal
            If Not TypeOf value Is String Then Return value
            If Decimal.TryParse(CStr(value), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return CDbl(d)
            Return DBNull.Value
        End Function

        Private Shared Function ParseDate(text As String, culture As CultureInfo) As Date
            Dim d As Date
            If Not TryParseDate(text, culture, d) Then Throw New InvalidCastException(Mismatch)
            Return d
        End Function

        ''' <summary>Jet reads a date in the culture's order, and in month-first order where that
        ''' fails; a time alone falls on day 0.</summary>
        Private Shared Function TryParseDate(text As String, culture As CultureInfo, ByRef d As Date) As Boolean
            Const styles = DateTimeStyles.AllowWhiteSpaces Or DateTimeStyles.NoCurrentDateDefault
            If Not (Date.TryParseExact(text, IsoFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
                    Date.TryParse(text, culture, styles, d) OrElse
                    Date.TryParse(text, CultureInfo.InvariantCulture, styles, d)) Then Return False
            If d.Date = Date.MinValue Then d = DayZero.Add(d.TimeOfDay)
            Return True
        End Function

        Private Shared Function Iso(d As Date) As String
            Return d.ToString(IsoFormat, CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Quote(text As String) As String
            Return "'" & text.Replace("'", "''") & "'"
        End Function
    End Class

    <SqliteFunction(Name:="JetNumber", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetNumberFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Return Jet.NumberValue(args(0))
        End Function
    End Class

    <SqliteFunction(Name:="JetDate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Return Jet.DateValue(args(0))
        End Function
    End Class

End Namespace
