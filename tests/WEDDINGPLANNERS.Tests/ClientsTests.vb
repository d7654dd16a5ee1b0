Imports System.IO
Imports WEDDINGPLANNERS

''' <summary>The clients screen's jobs, on fresh databases, through the program's own code.</summary>
Public Class ClientsTests

    ''' <summary>A client row as the clients screen writes one, without its own database.</summary>
    Private Shared Sub AddRow(bride As String, groom As String, status As String, active As String)
        ' Binds the six ? placeholders in the order of the arguments: description, bride, groom,
        ' Active flag, short name and status. The description and the short name are both the
        ' bride and groom joined with " & ". DBCreated is 'N', so the row has no database of its
        ' own, which the create-later test depends on. The fixed address, postcode, email and
        ' website are what the export, email, website, map and clipboard tests expect to see.
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO ClientDBs (DBDesc, Bride, Groom, WedDat, Address, CliPcd, Tel, Tel2, Mob, Email, TotalBudget, Active, CliNotes, CliShoNam, CliWeb, CliFax, OriDat, CamCod, CliSta, ConSenDat, ConSigDat, DBCreated) " &
                       "VALUES (?, ?, ?, '01/01/1980', '1 High St', 'AB1 2CD', '', '', '', 'x@example.org', 0, ?, '', ?, 'www.example.org', '', '01/01/1980', '', ?, '01/01/1980', '01/01/1980', 'N')",
                       bride & " & " & groom, bride, groom, active, bride & " & " & groom, status)
    End Sub

    Private Shared Function Client(dbid As Integer) As DataRow
        ' Takes the first row for that DBID. When no row matches, Rows(0) throws
        ' IndexOutOfRangeException, so a save that wrote nothing fails here instead of at an
        ' assertion.
        Return TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientDBs WHERE DBID = ?", dbid).Rows(0)
    End Function

    ''' <summary>Signed in from the program's start, the company menu's Clients.</summary>
    Private Shared Function Open() As frmClients
        ' Reaches the clients screen through the company menu's button, so the program's own
        ' handler opens it.
        Session.Click(Session.Menu.btnCli)
        ' Reads the My.Forms default instance of frmClients. The assertions that follow hold only
        ' if the click showed that same instance.
        Return WEDDINGPLANNERS.My.MyProject.Forms.frmClients
    End Function

    ''' <summary>What the one open preview shows; it is closed.</summary>
    Private Shared Function Previewed() As String
        ' Single throws unless exactly one preview is open, so each print step must open one and
        ' every earlier preview must already be disposed.
        Dim preview = Application.OpenForms.OfType(Of frmPreview)().Single()
        ' The viewer's first child control carries the text the tests search: the report file
        ' name, the selection formula and the database path.
        Dim shown = preview.CrystalReportViewer1.Controls(0).Text
        ' Disposing removes the preview from Application.OpenForms, so the next call again finds
        ' just one.
        preview.Dispose()
        Return shown
    End Function

    ''' <summary>How much the desktop's opener (stubs/bin/xdg-open) has logged so far.</summary>
    Private Shared Function OpenerLog() As String
        ' Gives an empty string before the opener has written anything, so Opened can compare
        ' lengths from zero.
        Return If(File.Exists("opener.log"), File.ReadAllText("opener.log"), "")
    End Function

    ''' <summary>The request the opener logs after the given log; it runs on its own, so wait a little.</summary>
    Private Shared Function Opened(before As String) As String
        ' Polls up to 100 times at 50 ms, about five seconds in all, until the log has grown past
        ' the snapshot.
        For i = 1 To 100
            If OpenerLog().Length > before.Length Then Exit For
            Threading.Thread.Sleep(50)
        Next
        ' One more pause lets the rest of the entry be written after its first bytes are seen. If
        ' the log never grew, the result is an empty string and the caller's assertion fails.
        Threading.Thread.Sleep(50)
        ' Substring drops everything logged before the snapshot and Trim removes the line break,
        ' leaving just the new request.
        Return OpenerLog().Substring(before.Length).Trim()
    End Function

    <Fact>
    Public Sub ListFiltersAllActiveAndProspectsWithTotals()
        Session.OpenCompany()
        ' Three rows: two active Live clients and one inactive Prospect, which gives the totals 3,
        ' 2 and 1.
        AddRow("Anna", "Ben", "Live", "Y")
        AddRow("Cara", "Dan", "Live", "Y")
        AddRow("Eve", "Finn", "Prospect", "N")
        Dim f = Open()
        Assert.True(f.pnlClients.Visible)
        Assert.Equal(3, f.DataGridView1.RowCount)
        Assert.Equal("Total Clients: 3", f.lblActive.Text)
        Assert.Equal("Total Live: 2", f.lblClients.Text)
        Assert.Equal("Total Prospects: 1", f.lblProspects.Text)
        ' Setting Checked runs the form's filter handler at once, so the grid is reloaded before
        ' the next assertion and only the prospect row remains.
        f.optProspects.Checked = True
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal("Eve & Finn", f.DataGridView1.Rows(0).Cells(0).Value)
        ' Active shows the two rows whose Active is Y.
        f.optActive.Checked = True
        Assert.Equal(2, f.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub AddRefusesNoNameAndCreatesTheCouplesDatabase()
        Session.OpenCompany()
        Dim f = Open()
        ' Saving straight after Add, with no bride's name, must warn and write no ClientDBs row.
        Ui.Click(f.btnAdd)
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Please enter the Brides name"))
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientDBs").Rows.Count)

        f.txtBride.Text = "Anna"
        f.txtGroom.Text = "Ben"
        f.datWedding.Value = New Date(2031, 6, 14)
        f.datWedding.Checked = True
        f.chkActive.Checked = True
        f.cboStatus.Text = "Live"
        Ui.Click(f.btnSave) 'Yes to keep the names, Yes to create the database
        ' miDBID is the form's field for the client being saved; after the add it holds the new
        ' row's ID.
        Dim row = Client(f.miDBID)
        Assert.Equal("Anna & Ben", row("DBDesc"))
        ' The database file name is the description with .mdb added.
        Assert.Equal("Anna & Ben.mdb", row("DBName"))
        Assert.Equal("Y", row("DBCreated"))
        Assert.Equal("Live", row("CliSta"))
        Assert.True(File.Exists(Path.Combine(TestDb.Folder, "Anna & Ben.mdb")))
        ' gsDBFile now points at the new couple's database, whose Details row carries the names
        ' and wedding date typed on the form.
        Dim details = TestDb.Query(gsDBFile, "SELECT * FROM Details").Rows
        Assert.Equal("Ben", details(0)("Groom"))
        Assert.Equal(New Date(2031, 6, 14), details(0)("WedDat"))
        Assert.True(f.pnlClients.Visible)
        Assert.Equal(1, f.DataGridView1.RowCount)

        ' Goes back to the company menu, then back to the client list, where the new couple is the
        ' first row; double-clicking that row opens the client.
        Ui.Click(f.btnMainMenu)
        Session.Click(Session.Menu.btnBack5)
        Assert.Equal("Anna & Ben", Session.Menu.DataGridView1.Rows(0).Cells(2).Value)
        Session.DoubleClickClient(0)
        Assert.True(Session.Menu.pnlMain.Visible)
        ' gsDBFile is held with backslashes. Turning them into forward slashes lets
        ' Path.GetFullPath resolve it on a system whose separator is /, so it can be compared with
        ' the test folder's path.
        Assert.Equal(Path.Combine(TestDb.Folder, "Anna & Ben.mdb"), Path.GetFullPath(gsDBFile.Replace("\", "/")))
    End Sub

    <Fact>
    Public Sub EditSavesTheChangeAndKeepsTheRest()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim f = Open()
        ' Edit opens the maintenance panel with the bride's name locked, and only the phone field
        ' is changed.
        Ui.Click(f.btnEdi)
        Assert.True(f.pnlSupMnt.Visible)
        Assert.False(f.txtBride.Enabled)
        f.txtSupTel.Text = "01234 567890"
        Ui.Click(f.btnSave)
        ' The first row added to the fresh control database is DBID 1. The asserts check the one
        ' changed field and three fields that the save must leave as AddRow wrote them.
        Dim row = Client(1)
        Assert.Equal("01234 567890", row("Tel"))
        Assert.Equal("Y", row("Active"))
        Assert.Equal("Live", row("CliSta"))
        Assert.Equal("1 High St", row("Address"))
    End Sub

    <Fact>
    Public Sub CreateDatabaseLaterForAClientWithoutOne()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim f = Open()
        Ui.Click(f.btnEdi)
        ' The create button shows only because AddRow left DBCreated as N.
        Assert.True(f.btnCreateDB.Visible)
        Ui.Click(f.btnCreateDB)
        Assert.True(Ui.Said("Database created successfully."))
        ' Once the database exists the button is hidden, and the Save that follows records
        ' DBCreated Y and the file name.
        Assert.False(f.btnCreateDB.Visible)
        Ui.Click(f.btnSave)
        Dim row = Client(1)
        Assert.Equal("Y", row("DBCreated"))
        Assert.Equal("Anna & Ben.mdb", row("DBName"))
        Assert.True(File.Exists(Path.Combine(TestDb.Folder, "Anna & Ben.mdb")))
        ' The new database's Details row takes the bride's name from the client record.
        Assert.Equal("Anna", TestDb.Query(gsDBFile, "SELECT * FROM Details").Rows(0)("Bride"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheClientAndItsDatabase()
        Session.OpenCompany()
        ' Unlike AddRow, NewClient makes a client with its own database file, so the delete has a
        ' file to remove.
        TestDb.NewClient("Anna", "Ben")
        AddRow("Cara", "Dan", "Live", "Y")
        Dim f = Open()
        ' Selecting the first grid row makes it the current row that Delete acts on.
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
        Assert.Equal("Anna & Ben", f.DataGridView1.CurrentRow.Cells(0).Value)
        Ui.Click(f.btnDel) 'Yes, and Yes again for its database
        ' The database file is gone, and only the other client's row remains, in the table and in
        ' the grid.
        Assert.False(File.Exists(Path.Combine(TestDb.Folder, "Anna & Ben.mdb")))
        Dim rows = TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientDBs").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("Cara & Dan", rows(0)("DBDesc"))
        Assert.Equal(1, f.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub PrintClientDetailsPreviewsThatClient()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim f = Open()
        Ui.Click(f.btnEdi)
        ' The print button on the maintenance panel previews the client-details report against the
        ' control database, filtered to DBID 1, and leaves the list panel showing.
        Ui.Click(f.btnPrintSup)
        Dim shown = Previewed()
        Assert.Contains("clidetails.rpt", shown)
        Assert.Contains("Selection formula: {ClientDBs.DBID} = 1", shown)
        Assert.Contains("Database: " & gsCtrlDBFile, shown)
        Assert.True(f.pnlClients.Visible)
    End Sub

    <Theory>
    <InlineData("radCli", "cliallcli.rpt")>
    <InlineData("radActCli", "cliactcli.rpt")>
    <InlineData("radAllPro", "cliallpro.rpt")>
    <InlineData("radUns", "cliuns.rpt")>
    <InlineData("radTot", "clitot.rpt")>
    <InlineData("radUnp", "cliunp.rpt")>
    <InlineData("radOve", "cliove.rpt")>
    <InlineData("radLea", "clilea.rpt")>
    <InlineData("radGen", "cligen.rpt")>
    Public Sub EachClientReportPrints(radio As String, report As String)
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        ' One invoice of 500 and one expense of 120 for DBID 1, so the reports that total money
        ' have rows to read.
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Invoices (DBID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat) VALUES (1, '01/03/2031', 500, 'Deposit', '01/04/2031', '01/01/1980')")
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Expenses (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (1, '02/03/2031', 120, 'Flowers')")
        Dim f = Open()
        Ui.Click(f.btnReports)
        Assert.True(f.pnlClientReports.Visible)
        ' The radio buttons are found by name in the reports panel's Controls; the one that is
        ' checked decides which report file btnPrint previews.
        CType(f.pnlClientReports.Controls(radio), RadioButton).Checked = True
        Ui.Click(f.btnPrint)
        Dim shown = Previewed()
        Assert.Contains(report, shown)
        ' The totals report first fills TempFinPrint. Under ORDER BY InvExpTyp DESC the Invoice
        ' row comes first, and the expense is stored negated, so 120 becomes -120.
        If radio = "radTot" Then
            Dim temp = TestDb.Query(gsCtrlDBFile, "SELECT * FROM TempFinPrint ORDER BY InvExpTyp DESC").Rows
            Assert.Equal(2, temp.Count)
            Assert.Equal("Invoice", temp(0)("InvExpTyp"))
            Assert.Equal(-120.0, CDbl(temp(1)("InvExpVal")))
        End If
        Ui.Click(f.btnBack)
        Assert.True(f.pnlClients.Visible)
    End Sub

    <Fact>
    Public Sub InvoicesAndExpensesAddChangeDeleteSaveTotalAndPrint()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        ' Each string supplies the middle of the VALUES list, quotes included: date, value and
        ' note. The second invoice's note is empty. The totals are 500 + 250 = 750 invoiced, less
        ' the 120 expense, which gives 630.
        For Each line In {"01/03/2031', 500, 'Deposit", "01/05/2031', 250, '"}
            TestDb.Execute(gsCtrlDBFile, "INSERT INTO Invoices (DBID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat) VALUES (1, '" & line & "', '01/01/1980', '01/01/1980')")
        Next
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Expenses (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (1, '02/03/2031', 120, 'Flowers')")
        Dim f = Open()
        Ui.Click(f.btnCliFin)
        Assert.True(f.pnlExpInv.Visible)
        Assert.Equal("Anna & Ben", f.lblCliNam.Text)
        Assert.Equal(2, f.grdInv.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal("Total Invoices Value: 750.00", f.lblTotInv.Text)
        Assert.Equal("Profit/Loss: 630.00", f.lblProLos.Text)

        ' Update makes both grids editable.
        Ui.Click(f.btnUpdate)
        ' The expense becomes 150, and the second invoice gets a note.
        ClientScreens.Type(f.grdExp, 0, 2, "150")
        ClientScreens.Type(f.grdInv, 1, 3, "Balance")
        ' Typing into the new-row slot creates a row. CurrentCell then stays on that row, so the
        ' next Type fills in its value on the same line. The expense grid gets a line the same
        ' way.
        ClientScreens.Type(f.grdInv, f.grdInv.NewRowIndex, 1, "01/06/2031")
        ClientScreens.Type(f.grdInv, f.grdInv.CurrentCell.RowIndex, 2, "100")
        ClientScreens.Type(f.grdExp, f.grdExp.NewRowIndex, 1, "03/03/2031")
        ClientScreens.Type(f.grdExp, f.grdExp.CurrentCell.RowIndex, 2, "30")
        ' Invoice row 0, the 500 deposit, is selected and the grid is given focus through
        ' OnGotFocus before Delete Line. The results below show the deposit is the line removed.
        f.grdInv.CurrentCell = f.grdInv.Rows(0).Cells(1)
        ClientScreens.Raise(f.grdInv, "OnGotFocus", EventArgs.Empty)
        Ui.Click(f.btnDeleteLine)
        Ui.Click(f.btnSaveInvExp)
        ' Left are 250 with its new note and the added 100 with no note. The expenses are 150 and
        ' 30, so profit is 250 + 100 - (150 + 30) = 170.
        Dim invoices = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Invoices WHERE DBID = 1 ORDER BY InvExpDat").Rows
        Assert.Equal({"01/05/2031|250|Balance", "01/06/2031|100|"}, invoices.Cast(Of DataRow)().Select(Function(r) r("InvExpDat") & "|" & r("InvExpVal") & "|" & r("InvExpNot")))
        Dim expenses = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Expenses WHERE DBID = 1 ORDER BY InvExpDat").Rows
        Assert.Equal({150D, 30D}, expenses.Cast(Of DataRow)().Select(Function(r) CDec(r("InvExpVal"))))
        Assert.Equal("Profit/Loss: 170.00", f.lblProLos.Text)

        ' Each print previews its own report, and Previewed closes it again.
        Ui.Click(f.btnPrtInv)
        Assert.Contains("cliinv.rpt", Previewed())
        Ui.Click(f.btnPrtExp)
        Assert.Contains("cliexp.rpt", Previewed())

        'left in the middle of an update for the attached files, and opened again
        Ui.Click(f.btnUpdate)
        ' Attached Files is opened while the update is still in progress, then left with its Back
        ' button.
        Ui.Click(f.btnAttFil2)
        Ui.Click(f.btnBack4)
        ' Opening the finances panel again must show Back and both print buttons, even though the
        ' update was never saved.
        Ui.Click(f.btnCliFin)
        Assert.True(f.btnBack1.Visible AndAlso f.btnPrtInv.Visible AndAlso f.btnPrtExp.Visible)
        Ui.Click(f.btnBack1)
        Assert.True(f.pnlClients.Visible)
    End Sub

    <Fact>
    Public Sub TimesheetLinesAreAddedSavedAndPrinted()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Timesheet (DBID, TimDat, NosHours, TimNot, TimNam) VALUES (1, '03/03/2031', 2, 'Venue visit', 'Jo')")
        Dim f = Open()
        Ui.Click(f.btnTimesheet)
        Assert.True(f.pnlTimesheet.Visible)
        ' The timesheet grid stays disabled until Update is clicked.
        Assert.False(f.grdTimesheet.Enabled)
        Ui.Click(f.btnUpdateTimesheet)
        ' Row 0's hours become 2.5. The new line gets a date, 1 hour and a note but no name, and
        ' the name is stored empty.
        ClientScreens.Type(f.grdTimesheet, 0, 2, "2.5")
        ClientScreens.Type(f.grdTimesheet, f.grdTimesheet.NewRowIndex, 1, "04/03/2031")
        ClientScreens.Type(f.grdTimesheet, f.grdTimesheet.CurrentCell.RowIndex, 2, "1")
        ClientScreens.Type(f.grdTimesheet, f.grdTimesheet.CurrentCell.RowIndex, 3, "Tasting")
        Ui.Click(f.btnSaveTimesheet)
        Dim rows = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Timesheet WHERE DBID = 1 ORDER BY TimDat").Rows
        ' TimDat is read back as a date and formatted day-first, so the string comparison does not
        ' depend on the machine's date format.
        Assert.Equal({"03/03/2031|2.5|Venue visit|Jo", "04/03/2031|1|Tasting|"}, rows.Cast(Of DataRow)().Select(Function(r) CDate(r("TimDat")).ToString("dd/MM/yyyy") & "|" & r("NosHours") & "|" & r("TimNot") & "|" & r("TimNam")))
        Ui.Click(f.btnPrintTimesheet)
        Dim shown = Previewed()
        Assert.Contains("clitime.rpt", shown)
        Assert.Contains("{ClientDBs.DBID} = 1", shown)
        Ui.Click(f.btnBack3)
        Assert.True(f.pnlClients.Visible)
    End Sub

    <Fact>
    Public Sub AttachedFileSelectSaveViewAndDelete()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim doc = Path.Combine(TestDb.Folder, "contract.txt")
        File.WriteAllText(doc, "signed")
        Dim f = Open()
        Ui.Click(f.btnAttFil)
        Assert.True(f.pnlAttach.Visible)
        ' Session.Pick sets the path the next file dialog returns, so Select File fills
        ' txtFilePath with it.
        Session.Pick(doc)
        Ui.Click(f.btnSelectFile)
        Assert.Equal(doc, f.txtFilePath.Text)
        f.txtDocDes.Text = "Contract"
        ' Saving stores one ClientFiles row for DBID 1 and lists it in the grid.
        Ui.Click(f.btnSaveDoc)
        Dim rows = TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientFiles WHERE DBID = 1").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("Contract", rows(0)("DocDes"))
        Assert.Equal(1, f.grdDocs.RowCount)

        ' The path box is cleared so that clicking the saved row has to fill it in again from the
        ' grid.
        f.txtFilePath.Text = ""
        f.grdDocs.CurrentCell = f.grdDocs.Rows(0).Cells(1)
        ClientScreens.Raise(f.grdDocs, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal(doc, f.txtFilePath.Text)
        Dim before = OpenerLog()
        ' View hands the stored path to the desktop opener, and the logged request ends with that
        ' path.
        Ui.Click(f.btnViewDoc)
        Assert.EndsWith(doc, Opened(before))
        ' Delete removes the only stored file row.
        Ui.Click(f.btnDeleteDoc)
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientFiles").Rows.Count)
        Ui.Click(f.btnBack4)
        Assert.True(f.pnlClients.Visible)
    End Sub

    <Fact>
    Public Sub ExportWritesTheClientsToAFile()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim file = Path.Combine(TestDb.Folder, "clients.csv")
        Dim f = Open()
        Ui.Click(f.btnExp)
        Assert.True(f.pnlExport.Visible)
        ' ChooseFile sets the name the save dialog gives back, so the export writes into the test
        ' folder.
        ToDo.ChooseFile(f.SaveFileDialog1, file)
        Ui.Click(f.btnExport)
        Dim lines = IO.File.ReadAllLines(file)
        ' The first line is a header. The address holds a comma, so it is written in quotes, while
        ' fields without one are not.
        Assert.StartsWith("Name, Bride, Groom, Address", lines(0))
        Assert.StartsWith("Anna & Ben,Anna,Ben,""1 High St"",AB1 2CD,", lines(1))
        Assert.True(Ui.Said("created successfully"))
        Ui.Click(f.btnBack5)
        Assert.True(f.pnlClients.Visible)
    End Sub

    <Fact>
    Public Sub EmailWebsiteClipboardAndPostcodeSearch()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim f = Open()
        Dim before = OpenerLog()
        ' Each button hands a request to the desktop opener: the email as a mailto link, the
        ' website as stored, and a map search whose postcode has its space encoded as %20.
        Ui.Click(f.btnEmail)
        Assert.EndsWith("mailto:x@example.org", Opened(before))
        before = OpenerLog()
        Ui.Click(f.btnWebsite)
        Assert.EndsWith("www.example.org", Opened(before))
        before = OpenerLog()
        Ui.Click(f.btnGoogleMap)
        Assert.Contains("q=AB1%202CD&", Opened(before))
        ' Copy puts the name, address and postcode on the clipboard, one per line, with CR LF
        ' breaks.
        Ui.Click(f.btnCopy)
        Assert.Equal("Anna & Ben" & vbCrLf & "1 High St" & vbCrLf & "AB1 2CD", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub BackMainMenuAndHelp()
        Session.OpenCompany()
        Dim f = Open()
        Dim before = OpenerLog()
        ' The help picture opens the help file at its topic through the opener.
        Session.Click(f.picBoxHELP)
        Assert.Contains(gsHelpFile & "::/topic files", Opened(before))
        ' Button1 closes the clients screen for good and shows the menu again.
        Ui.Click(f.Button1)
        Assert.True(f.IsDisposed)
        Assert.True(Session.Menu.Visible)
        ' Opening again works because My.Forms creates a fresh default instance once the old one
        ' is disposed. Main Menu on the add panel also disposes the screen and returns to the
        ' company menu panel.
        f = Open()
        Ui.Click(f.btnAdd)
        Ui.Click(f.btnMainMenu3)
        Assert.True(f.IsDisposed)
        Assert.True(Session.Menu.pnlCpyMenu.Visible)
    End Sub

    <Fact>
    Public Sub AClientWhoseIdIsPast32767OpensForEditing()
        Session.OpenCompany()
        AddRow("Anna", "Ben", "Live", "Y")
        ' 40000 is above 32767, the largest Short, so opening for edit is checked with an ID that
        ' does not fit in 16 bits.
        TestDb.Execute(gsCtrlDBFile, "UPDATE ClientDBs SET DBID = 40000")
        Dim f = Open()
        Ui.Click(f.btnEdi)
        Assert.True(f.pnlSupMnt.Visible)
        Assert.Equal("Anna", f.txtBride.Text)
    End Sub

    <Fact>
    Public Sub ExportQuotesANameHoldingAComma()
        Session.OpenCompany()
        ' The bride's name holds a comma, so the name and the description built from it must be
        ' quoted in the CSV, while the groom is not.
        AddRow("Smith, Anna", "Ben", "Live", "Y")
        Dim file = Path.Combine(TestDb.Folder, "clients.csv")
        Dim f = Open()
        Ui.Click(f.btnExp)
        ToDo.ChooseFile(f.SaveFileDialog1, file)
        Ui.Click(f.btnExport)
        Assert.StartsWith("""Smith, Anna & Ben"",""Smith, Anna"",Ben,""1 High St"",AB1 2CD,", IO.File.ReadAllLines(file)(1))
    End Sub

End Class
