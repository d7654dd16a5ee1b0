Imports System.IO
Imports WEDDINGPLANNERS

''' <summary>
''' Fresh databases for each test, where the program's start looks for them: WPControl.Mdb and
''' WPBaseData.mdb in the program's folder, My.Application.Info.DirectoryPath. (xunit runs a shadow
''' copy of the assemblies, so that is not the tests' output folder.) The build leaves the databases
''' as made from src/Data/*.sql in Data/ of the output folder; Fresh() copies them from there. Query
''' and Execute read and write a database file through the program's own OleDb stand-in, with ?
''' parameters.
''' </summary>
Public Module TestDb

    ''' <summary>The program's folder, as the start sets gsAppPath.</summary>
    Public ReadOnly Folder As String = WEDDINGPLANNERS.My.MyProject.Application.Info.DirectoryPath

    ''' <summary>The databases as the build made them, beside the program in the output folder.</summary>
    Private ReadOnly Made As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(frmMainMenu).Assembly.CodeBase).LocalPath), "Data")

    ''' <summary>Both databases as the build made them, no client databases, and the globals the
    ''' start sets for them (gsAppPath, gsCtrlDBFile, gsBaseDBFile); gsDBFile is cleared.</summary>
    Public Sub Fresh()
        For Each f In Directory.GetFiles(Folder)
            If Path.GetExtension(f).ToLowerInvariant() = ".mdb" Then File.Delete(f)
        Next
        For Each name In {"WPControl.Mdb", "WPBaseData.mdb"}
            File.Copy(Path.Combine(Made, name), Path.Combine(Folder, name))
        Next
        gsAppPath = Folder
        gsCtrlDBFile = gsAppPath & "\WPControl.Mdb"
        gsBaseDBFile = gsAppPath & "\WPBaseData.mdb"
        gsDBFile = Nothing
    End Sub

    ''' <summary>
    ''' A client with its own database, made as the clients screen makes one (frmClients.SaveClient.vb): a
    ''' ClientDBs row in the control database, a copy of the base database named
    ''' "bride &amp; groom.mdb" in gsAppPath, its Details row and the wedding date's countdown
    ''' entry. Sets gsDBFile to that file, and gsBride and gsGroom; returns the client's DBID.
    ''' </summary>
    Public Function NewClient(bride As String, groom As String, Optional weddingDate As Date? = Nothing) As Integer
        Dim name = bride & " & " & groom & ".mdb"
        Dim wedDat = If(weddingDate.HasValue, Strings.Left(CStr(weddingDate.Value), 10), "01/01/1980")
        Execute(gsCtrlDBFile, "INSERT INTO ClientDBs (DBName, DBDesc, Bride, Groom, WedDat, Address, CliPcd, Tel, Tel2, Mob, Email, TotalBudget, Active, CliNotes, CliShoNam, CliWeb, CliFax, OriDat, CamCod, CliSta, ConSenDat, ConSigDat, DBCreated) " &
                "VALUES (?, ?, ?, ?, ?, '', '', '', '', '', '', 0, 'Y', '', ?, '', '', ?, '', 'Live', '01/01/1980', '01/01/1980', 'Y')",
                name, bride & " & " & groom, bride, groom, wedDat, bride & " & " & groom, Strings.Left(CStr(Today), 10))
        Dim dbid = CInt(Query(gsCtrlDBFile, "SELECT * FROM ClientDBs ORDER BY DBID DESC").Rows(0)("DBID"))
        File.Copy(Path.Combine(Folder, "WPBaseData.mdb"), Path.Combine(Folder, name))
        gsDBFile = gsAppPath & "\" & name
        If weddingDate.HasValue Then
            Execute(gsDBFile, "INSERT INTO Details (Bride, Groom, WedDat) VALUES (?, ?, ?)", bride, groom, CStr(weddingDate.Value))
        Else
            Execute(gsDBFile, "INSERT INTO Details (Bride, Groom) VALUES (?, ?)", bride, groom)
        End If
        TalleTroDecs.UpdateCountDownCalendar(If(weddingDate.HasValue, wedDat, ""), "AUTO", "Details.WedDat", "", 0)
        gsBride = bride
        gsGroom = groom
        Return dbid
    End Function

    ''' <summary>The rows a SELECT gives, as the program's screens get them.</summary>
    Public Function Query(file As String, sql As String, ParamArray values() As Object) As DataTable
        Dim adapter As Object = Activator.CreateInstance(OleDb("OleDbDataAdapter"), sql, Jet(file))
        For Each v In values
            adapter.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim table As New DataTable
        adapter.Fill(table)
        Return table
    End Function

    ''' <summary>Runs an INSERT, UPDATE or DELETE.</summary>
    Public Sub Execute(file As String, sql As String, ParamArray values() As Object)
        Dim connection As Object = Activator.CreateInstance(OleDb("OleDbConnection"), Jet(file))
        Dim command As Object = Activator.CreateInstance(OleDb("OleDbCommand"), sql, connection)
        For Each v In values
            command.Parameters.AddWithValue("?", v)
        Next
        connection.Open()
        Try
            command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Sub

    ''' <summary>The program's OleDb stand-in; here its names would clash with System.Data's.</summary>
    Private Function OleDb(name As String) As Type
        Return GetType(frmMainMenu).Assembly.GetType("System.Data.OleDb." & name, True)
    End Function

    Private Function Jet(file As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file & ";Jet OLEDB:Database Password=;"
    End Function

End Module
