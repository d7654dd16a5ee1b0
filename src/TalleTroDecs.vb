' Holds the program's shared global state (database and report paths, the current wedding's
' couple, date and seating counts, selected reminder, supplier and category IDs, the user's
' contact details) and three helpers. UpdateCountDownCalendar writes to the CountdownCalendar
' table of the Jet database named by gsDBFile, so that path must be set before it is called.
' DateFormat turns the machine's short-date pattern into a format string, and CsvField quotes one
' value for a CSV line.
Imports System.Data.OleDb

Module TalleTroDecs

    Public gsDBFile As String
    Public gsCtrlDBFile As String
    Public gsReportPath As String
    Public gsHelpFile As String
    Public gsReportFile As String
    Public gsFormula As String
    Public gsPassword As String
    ''' <summary>
    ''' Starts as "Client" until other code sets a different report type.
    ''' </summary>
    Public gsReportType As String = "Client"
    Public gbReturnToMenu As Boolean = True
    Public gsBaseDBFile As String
    Public gsAppPath As String
    Public gbDemoMode As Boolean = False

    'DECLARATIONS
    Public glDBID As Long
    Public gsBride As String
    Public gsGroom As String
    Public gsWeddingDate As String
    Public glDaysLeft As String
    Public glTables As Integer
    Public glSeats As Integer
    Public glReminderID As Long
    Public gsReminderTxt As String
    Public gsReminderDueDate As String
    Public gbRemindersDone As Boolean
    Public gbClientsExist As Boolean
    Public gbAddClient As Boolean
    Public glSupID As Long
    Public glCatID As Long
    Public gFrmReturnTo As System.Windows.Forms.Form
    Public gsYourName As String
    Public gsYourTel As String
    Public gsYourMob As String
    Public gsYourEmail As String
    Public gsYourWeb As String
    Public gbFormLoading As Boolean

    'MODULE FUNCTIONS
    Public Sub UpdateCountDownCalendar(ByVal wksCCDate As String, ByVal wksCCAutoUser As String, ByVal wksCCAutoSource As String, ByVal wksCCText As String, ByVal wklCCCatID As Long)
        ' The category ID picks the path: a nonzero ID replaces that category's row for the
        ' source, while zero updates every row already holding the source.
        Dim r As OleDbCommand
        Dim wdbsCountDown As Object
        Dim wcmd1 As New OleDbCommand
        ' The connection is opened and closed around each command, so nothing stays open between
        ' the two statements.
        wdbsCountDown = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
                                            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim wsSQL As String
        Dim wdCCDate As Date
        Dim wdCCIncludeFlg As String
        Dim wdCCComFlg As String
        Dim wdToday As Date

        'get date and def flags
        If wksCCDate <> "" Then
            wdCCDate = CDate(wksCCDate)
            wdCCIncludeFlg = "Y"
            If CDate(wdCCDate) <= CDate(Today.ToString) Then
                wdCCComFlg = "Y"
            Else
                wdCCComFlg = "N"
            End If
        Else
            wdCCDate = Nothing
            wdCCIncludeFlg = "N"
            wdCCComFlg = "N"
        End If

        If wklCCCatID <> 0 Then
            'just created a screen event/detail - include it in the countdown calendar
            On Error Resume Next
            ' Deleting first keeps one row per category and source when the same event is saved
            ' again.
            wsSQL = "DELETE * FROM CountdownCalendar " & _
                    "WHERE CCCatID = " & wklCCCatID & _
                    " AND CCAutoSource = ?"
            r = New OleDbCommand(wsSQL, wdbsCountDown)
            wdbsCountDown.Open()
            wcmd1 = New OleDbCommand(wsSQL, wdbsCountDown)
            ' OleDb parameters bind by position, so they must be added in the order of the ?
            ' marks; a Nothing source is sent as an empty string.
            wcmd1.Parameters.AddWithValue("?", If(wksCCAutoSource, ""))
            wcmd1.ExecuteNonQuery()
            wdbsCountDown.Close()
            ' With no date the delete still runs but nothing is inserted, so the event leaves the
            ' calendar.
            If wdCCIncludeFlg = "Y" Then
                wsSQL = "INSERT INTO CountdownCalendar(CCDate, CCAutoUser, CCAutoSource, CCText, CCInclude, " & _
                    "CCCatID, CCComFlg) "
                ' The date is written as text in the current culture's format; the user column is
                ' fixed to 'AUTO' and the include flag to 'Y'.
                wsSQL = wsSQL & " VALUES('" & wdCCDate & "','AUTO', ?, ?,'Y'," & wklCCCatID & ",""" & wdCCComFlg & """)"
                r = New OleDbCommand(wsSQL, wdbsCountDown)
                wdbsCountDown.Open()
                wcmd1 = New OleDbCommand(wsSQL, wdbsCountDown)
                wcmd1.Parameters.AddWithValue("?", If(wksCCAutoSource, ""))
                wcmd1.Parameters.AddWithValue("?", If(wksCCText, ""))
                wcmd1.ExecuteNonQuery()
                wdbsCountDown.Close()
            End If
        Else
            'just updating an existing event/detail - search for the relevant record & update it
            wsSQL = "UPDATE CountdownCalendar SET CCDate = '" & wdCCDate & _
                                        "', CCInclude = """ & wdCCIncludeFlg & _
                                        """, CCComFlg = """ & wdCCComFlg & _
                                        """ WHERE CCAutoSource = ?"
            r = New OleDbCommand(wsSQL, wdbsCountDown)
            wdbsCountDown.Open()
            wcmd1 = New OleDbCommand(wsSQL, wdbsCountDown)
            wcmd1.Parameters.AddWithValue("?", If(wksCCAutoSource, ""))
            wcmd1.ExecuteNonQuery()
            wdbsCountDown.Close()
        End If

    End Sub


    Public Function DateFormat() As String
        'really horrible way of identifying the local date format that's been set up in Regional Settings of Control Panel
        Dim wsDtFor As String
        Dim wsDefDtFor As String
        ' January 2, 2003 gives distinct digits for year, month and day. A "02/01/2003" result
        ' becomes "02/01/YYYY", then "02/MM/YYYY", then "dd/MM/YYYY". Longer tokens are replaced
        ' first so "2003" is not split by the "2" replacement.
        wsDefDtFor = Format(DateSerial(2003, 1, 2), "Short Date")
        wsDtFor = Replace(wsDefDtFor, "2003", "YYYY")
        wsDtFor = Replace(wsDtFor, "03", "YY")
        wsDtFor = Replace(wsDtFor, "01", "MM")
        wsDtFor = Replace(wsDtFor, "1", "M")
        wsDtFor = Replace(wsDtFor, "02", "dd")
        wsDtFor = Replace(wsDtFor, "2", "d")
        ' Cultures whose short date spells out the month get MMMM or MMM in its place.
        wsDtFor = Replace(wsDtFor, MonthName(1), "MMMM")
        wsDtFor = Replace(wsDtFor, MonthName(1, True), "MMM")
        DateFormat = wsDtFor
    End Function

    ''' <summary>
    ''' For example a"b,c becomes "a""b,c". A Nothing value throws on Contains rather than returning
    ''' an empty field.
    ''' </summary>
    Public Function CsvField(ByVal sValue As String) As String
        ' A field holding a comma, a quote or a line break is quoted, with its quotes doubled.
        If sValue.Contains(",") OrElse sValue.Contains("""") OrElse sValue.Contains(vbCr) OrElse sValue.Contains(vbLf) Then
            Return """" & sValue.Replace("""", """""") & """"
        End If
        Return sValue
    End Function
End Module
