Imports System.IO
Imports WEDDINGPLANNERS

''' <summary>The main menu's jobs, from the program's start on fresh databases.</summary>
Public Class MainMenuTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test and disposes it afterwards, so every
    ''' test ends with all forms closed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Session.CloseAll()
    End Sub

    ''' <summary>
    ''' Only the start of the refusal is compared, using StartsWith.
    ''' </summary>
    Private Const Refused As String = "The entered Activation Key is incorrect"

    <Fact>
    Public Sub StartOnFreshDatabasesShowsTheActivationPanelOfTheDefaultMenu()
        Dim f = Session.Start()
        ' Start returns the default instance of frmMainMenu.
        Assert.Same(f, WEDDINGPLANNERS.My.MyProject.Forms.frmMainMenu)
        Assert.Equal(TestDb.Folder & "\WPControl.Mdb", gsCtrlDBFile)
        Assert.True(f.pnlActivation.Visible)
        ' Index 0 of Controls is the front of the z-order, so the activation panel is on top.
        Assert.Same(f.pnlActivation, f.Controls(0))
    End Sub

    ''' <summary>
    ''' Each row fills the serial and the five key boxes. The empty serial and the malformed serials
    ''' get their own messages, and every other row gets the common refusal.
    ''' </summary>
    <Theory>
    <InlineData("", "", "", "", "", "", "The enter your Serial Number")>
    <InlineData("3C-12", "", "", "", "", "", "Please enter a valid Serial Number")>
    <InlineData("AB-1234", "", "", "", "", "", "Please enter a valid Serial Number")>
    <InlineData("3C-1234", "ABCD4", "", "", "", "", Refused)>
    <InlineData("3C-1234", "Yxxx5", "", "", "", "", Refused)>
    <InlineData("3C-1234", "Yxxx4", "xABCx", "", "", "", Refused)>
    <InlineData("3C-1234", "Yxxx4", "xB4Fx", "xxxxx", "", "", Refused)>
    <InlineData("3C-1234", "Yxxx4", "xB4Fx", "x3xYx", "", "", Refused)>
    <InlineData("3C-1234", "Yxxx4", "xB4Fx", "x3xXx", "xxx", "", Refused)>
    <InlineData("3C-1234", "Yxxx4", "xB4Fx", "x3xXx", "xxxxx", "xxxxx", Refused)>
    Public Sub ActivateRefusesEachKeyTheChecksRefuseWithItsMessage(serial As String, k1 As String, k2 As String, k3 As String, k4 As String, k5 As String, message As String)
        Dim f = Session.Start()
        f.txtSerial.Text = serial
        f.txtAct1.Text = k1 : f.txtAct2.Text = k2 : f.txtAct3.Text = k3 : f.txtAct4.Text = k4 : f.txtAct5.Text = k5
        Ui.Click(f.btnActivate)
        ' Each refused key gives exactly one message.
        Assert.Equal(1, Ui.Messages.Count)
        Assert.StartsWith(message, Ui.Messages(0))
        Assert.True(f.pnlActivation.Visible)
        ' No row is written to SupActNotes, and the activation panel stays up.
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM SupActNotes").Rows.Count)
    End Sub

    <Fact>
    Public Sub SkipCountsEachStartAndAfterTheFifthTheProgramMustBeActivated()
        For i = 1 To 5
            ' Only the first start uses fresh databases, so the attempt count carries over from
            ' one start to the next.
            Session.Start(fresh:=(i = 1))
            Session.Skip()
            Dim row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM SupActNotes").Rows.Cast(Of DataRow).Single()
            ' The count climbs with each start: after the fifth the row reads N, 5, Y.
            Assert.Equal({"N", CStr(i), If(i = 5, "Y", "N")}, {row("ActFlg"), CStr(row("ActAtt")), row("ActExp")})
            Assert.True(Session.Menu.pnlYourDetails.Visible)
        Next
        ' A sixth start can no longer be skipped, and activation is required.
        Dim f = Session.Start(fresh:=False)
        Session.Skip()
        Assert.True(Ui.Said("must be activated now"))
        Assert.True(f.pnlActivation.Visible)
        Assert.False(f.pnlYourDetails.Visible)
    End Sub

    <Fact>
    Public Sub YourDetailsNeedANameAndMatchingPasswordsAndAreSaved()
        Dim f = Session.Start()
        Session.Skip()
        Assert.True(f.pnlYourDetails.Visible)
        Ui.Click(f.btnSaveYourDetails)
        ' The name holds an apostrophe, and the two passwords differ.
        f.txtYouNam.Text = "Kate's Weddings" : f.txtYouTel.Text = "0123" : f.txtPwd.Text = "a" : f.txtPwd2.Text = "b"
        Ui.Click(f.btnSaveYourDetails)
        ' Skip(1) passes over the earliest message, so the ones compared are the refusals of the
        ' second save.
        Assert.Equal({"Please enter your name/company name", "The re-enter password does not match the entry password"}, Ui.Messages.Skip(1))
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM YourDetails").Rows.Count)
        f.txtPwd2.Text = "a"
        Ui.Click(f.btnSaveYourDetails)
        Dim row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM YourDetails").Rows(0)
        ' The apostrophe survives the save, and the password is stored as typed.
        Assert.Equal({"Kate's Weddings", "0123", "a"}, {row("YourName"), row("YourTel"), row("YourPwd")})
        Assert.True(f.pnlSelectDB.Visible)
    End Sub

    <Fact>
    Public Sub CompanyDetailsShowTheSavedDetailsAndSaveChangesThatAClientOpenedThenGets()
        Session.SignIn()
        TestDb.NewClient("Ann", "Bob", Today.AddDays(30))
        Dim f = Session.Start(fresh:=False)
        Session.Skip()
        ' As the company reminders test shows, this button leads to the company menu.
        Ui.Click(f.Button2)
        Session.Click(f.btnCpyDet)
        Assert.True(f.pnlYourDetails.Visible)
        ' The saved password is filled into both password boxes.
        Assert.Equal({Session.YourName, Session.YourPwd, Session.YourPwd}, {f.txtYouNam.Text, f.txtPwd.Text, f.txtPwd2.Text})
        f.txtYouNam.Text = "New Name" : f.txtPwd.Text = "new" : f.txtPwd2.Text = "new"
        Ui.Click(f.btnSaveYourDetails)
        Dim row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM YourDetails").Rows(0)
        Assert.Equal({"New Name", "new"}, {row("YourName"), row("YourPwd")})
        ' Opening the client copies the changed details into the client's own database.
        Session.DoubleClickClient(0)
        row = TestDb.Query(gsDBFile, "SELECT * FROM YourDetails").Rows(0)
        Assert.Equal({"New Name", "new"}, {row("YourName"), row("YourPwd")})
    End Sub

    <Fact>
    Public Sub PasswordGateRefusesAWrongPassword()
        'The gate comes up at an activated start; a trial skips to the client list, so it is put up here as Load does.
        Dim f = Session.SignIn()
        Session.Start(fresh:=False)
        f = Session.Skip()
        ' The gate compares against gsPassword, so it is loaded here as Load would load it.
        gsPassword = TestDb.Query(gsCtrlDBFile, "SELECT YourPwd FROM YourDetails").Rows(0)(0)
        f.pnlPassword.Visible = True
        f.pnlPassword.BringToFront()
        f.txtPassword.Text = "wrong"
        Ui.Click(f.btnNextPassword)
        Assert.True(Ui.Said("The entered password is incorrect"))
        Assert.True(f.pnlPassword.Visible)
        f.txtPassword.Text = Session.YourPwd
        Ui.Click(f.btnNextPassword)
        ' The right password hides the gate.
        Assert.False(f.pnlPassword.Visible)
    End Sub

    <Theory>
    <InlineData("optAll", "Ann & Bob|Cat & Dan")>
    <InlineData("optActive", "Ann & Bob")>
    <InlineData("optInactive", "Cat & Dan")>
    Public Sub ClientListShowsAllActiveOrInactiveClients(opt As String, clients As String)
        Session.SignIn()
        TestDb.NewClient("Ann", "Bob", Today.AddDays(30))
        TestDb.NewClient("Cat", "Dan", Today.AddDays(60))
        ' The second client is marked inactive, so each filter shows a different list.
        TestDb.Execute(gsCtrlDBFile, "UPDATE ClientDBs SET Active = 'N' WHERE Bride = 'Cat'")
        Dim f = Session.Start(fresh:=False)
        Session.Skip()
        If opt <> "optAll" Then Session.Click(f.optActive)
        Session.Click(CType(f.pnlSelectDB.Controls(opt), RadioButton))
        ' Column 2 holds the couple's names; the rows are joined with '|' for a single comparison.
        Assert.Equal(clients, String.Join("|", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value)))
    End Sub

    <Fact>
    Public Sub OpeningAClientShowsItsDueRemindersAndTheDaysToGo()
        Session.SignIn()
        TestDb.NewClient("Ann", "Bob", Today.AddDays(100))
        ' Only the reminder already due is shown; the later one is not.
        TestDb.Execute(gsDBFile, "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, 'Y')", Today.AddDays(-1), "Ring the florist")
        TestDb.Execute(gsDBFile, "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, 'Y')", Today.AddDays(5), "Not yet")
        Dim f = Session.Start(fresh:=False)
        Session.Skip()
        Session.DoubleClickClient(0)
        Assert.Equal({"Ring the florist"}, Session.Reminders)
        Assert.True(f.pnlMain.Visible)
        ' The label shows the number of days left until the wedding.
        Assert.Equal("100", f.lblDays.Text)
        Assert.Equal(Session.YourName & vbCrLf & vbCrLf & "Wedding of Ann and Bob", f.lblBrideGroom.Text)
    End Sub

    <Fact>
    Public Sub AClientWithNoWeddingDateOpensWithDateNotSet()
        Session.SignIn()
        TestDb.NewClient("Ann", "Bob")
        Dim f = Session.Start(fresh:=False)
        Session.Skip()
        Session.DoubleClickClient(0)
        Assert.True(f.pnlMain.Visible)
        Assert.False(f.pnlSelectDB.Visible)
        Assert.Equal("Date not set", f.lblDays.Text)
    End Sub

    <Theory>
    <InlineData("lblBudPlan", "frmBudgetPlanner")>
    <InlineData("lblSupp", "frmSuppliers")>
    <InlineData("lblToDo", "frmToDoList")>
    <InlineData("lblCount", "frmCountdownCalendar")>
    <InlineData("lblCosts", "frmCosts")>
    <InlineData("lblGuest", "frmGuests")>
    <InlineData("lblDay", "frmDayPlanner")>
    <InlineData("lblRemind", "frmReminders")>
    <InlineData("lblChecklist", "frmChecklist")>
    Public Sub EachClientMenuEntryOpensItsScreenAndItsMainMenuReturns(entry As String, screen As String)
        Dim f = Session.OpenClient()
        ' Each entry is looked up by name among the main panel's controls.
        Session.Click(f.pnlMain.Controls(entry))
        ReturnsToTheMenuFrom(screen)
        Assert.True(f.pnlMain.Visible)
    End Sub

    <Fact>
    Public Sub ClientDetailsShowTheClientAndBackReturnsToTheClientMenu()
        Dim f = Session.OpenClient(New Date(2031, 6, 14))
        Session.Click(f.lblWedDet)
        Assert.True(f.pnlCongrats.Visible)
        Assert.Equal({"Ann", "Bob", "14/06/2031"}, {f.lblBride.Text, f.lblGroom.Text, f.lblWedDat.Text})
        Ui.Click(f.btnBack2)
        Assert.True(f.pnlMain.Visible)
        Assert.False(f.pnlCongrats.Visible)
    End Sub

    <Fact>
    Public Sub ClientNotesAreSavedAndPrinted()
        Dim f = Session.OpenClient()
        Ui.Click(f.btnNot)
        Assert.True(f.pnlClientNotes.Visible)
        f.txtNotes.Text = "Allergic to lilies"
        Ui.Click(f.btnSaveNotes)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Equal("Allergic to lilies", TestDb.Query(gsDBFile, "SELECT CliNotes FROM Details").Rows(0)(0))
        f.txtNotes.Text = "Allergic to roses"
        Ui.Click(f.btnPrintClientNotes)
        ' Print saves the current notes first, so the new text replaces the old one before the
        ' report opens.
        Assert.Equal("Allergic to roses", TestDb.Query(gsDBFile, "SELECT CliNotes FROM Details").Rows(0)(0))
        Assert.Single(Application.OpenForms.OfType(Of frmPreview)())
        Assert.Equal("clinotes.rpt", gsReportFile)
        Ui.Click(f.btnBack3)
        Assert.True(f.pnlMain.Visible)
    End Sub

    <Fact>
    Public Sub AttachedFilesAreSelectedSavedViewedAndDeleted()
        Dim doc = Path.Combine(TestDb.Folder, "menu.txt")
        File.WriteAllText(doc, "canapes")
        Dim f = Session.OpenClient()
        Ui.Click(f.btnAttFil)
        Assert.True(f.pnlAttach.Visible)
        Session.Pick(doc)
        Ui.Click(f.btnSelectFile)
        Assert.Equal(doc, f.txtFilePath.Text)
        f.txtDocDes.Text = "Menu"
        Ui.Click(f.btnSaveDoc)
        Assert.Equal(doc & "|Menu", String.Join("|", TestDb.Query(gsDBFile, "SELECT FilePath, DocDes FROM ClientFiles").Rows(0).ItemArray))
        f.txtFilePath.Text = "" : f.txtDocDes.Text = ""
        f.grdDocs.CurrentCell = f.grdDocs.Rows(0).Cells(1)
        ' Clicking a row fills the path and the description from that document.
        Session.Raise(f.grdDocs, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal({doc, "Menu"}, {f.txtFilePath.Text, f.txtDocDes.Text})
        Ui.Click(f.btnViewDoc)
        Assert.Contains(doc, Session.Opened())
        Ui.Click(f.btnDeleteDoc)
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM ClientFiles").Rows.Count)
        ' Deleting the last document hides the grid.
        Assert.False(f.grdDocs.Visible)
    End Sub

    <Fact>
    Public Sub CompanyDatabaseShowsDueCompanyRemindersThenTheCompanyMenu()
        Dim f = Session.SignIn()
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, 'Y')", Now.AddHours(-1), "Pay the VAT")
        ' A reminder with Start set to 'N' is not shown even when it is due.
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, 'N')", Now.AddHours(-1), "Done with")
        Ui.Click(f.Button2)
        Assert.Equal({"Pay the VAT"}, Session.Reminders)
        Assert.True(f.pnlCpyMenu.Visible)
        Ui.Click(f.btnBack5)
        Assert.True(f.pnlSelectDB.Visible)
    End Sub

    <Theory>
    <InlineData("btnCli", "frmClients")>
    <InlineData("btnFin", "frmFinances")>
    <InlineData("btnSupEst", "frmSupplierDirectory")>
    <InlineData("btnChk", "frmChecklistCompany")>
    <InlineData("btnDry", "frmDiary")>
    <InlineData("btnRem", "frmRemindersCompany")>
    <InlineData("btnCamMnt", "frmCamMnt")>
    Public Sub EachCompanyMenuEntryOpensItsScreenAndItsMainMenuReturns(entry As String, screen As String)
        Dim f = Session.OpenCompany()
        Session.Click(f.pnlCpyMenu.Controls(entry))
        ReturnsToTheMenuFrom(screen)
        Assert.True(f.pnlCpyMenu.Visible)
    End Sub

    <Fact>
    Public Sub BackupListsTheClientsAndCopiesEveryDatabaseToTheChosenFolder()
        Session.SignIn()
        TestDb.NewClient("Ann", "Bob", Today.AddDays(30))
        Dim f = Session.Start(fresh:=False)
        Session.Skip()
        Ui.Click(f.Button2)
        Session.Click(f.btnBac)
        Assert.True(f.pnlBackup.Visible)
        Assert.Equal("Ann & Bob", f.grdBackup.Rows(0).Cells(2).Value)
        Dim folder = NewFolder()
        Session.Pick(folder)
        Ui.Click(f.btnBackPath)
        Assert.Equal(folder, f.txtBackPath.Text)
        Ui.Click(f.btnBackup)
        Assert.True(Ui.Said("Backup completed successfully."))
        For Each name In {"Ann & Bob.mdb", "WPControl.Mdb", "WPBaseData.mdb"}
            ' The client's database is named after the couple and lives in the program's folder;
            ' the two company databases come from their own paths.
            Dim source = If(name = "WPControl.Mdb", gsCtrlDBFile, If(name = "WPBaseData.mdb", gsBaseDBFile, gsAppPath & "\" & name))
            ' The program's paths use backslashes, which are turned into '/' so that the file is
            ' found where '/' is the separator. Each copy must match its source byte for byte.
            Assert.True(File.ReadAllBytes(source.Replace("\", "/")).SequenceEqual(File.ReadAllBytes(Path.Combine(folder, name))), name & " is not a copy of " & source)
        Next
    End Sub

    <Fact>
    Public Sub BackupWithNoClientsStillCopiesTheCompanyDatabases()
        Dim f = Session.OpenCompany()
        Session.Click(f.btnBac)
        Dim folder = NewFolder()
        f.txtBackPath.Text = folder
        Ui.Click(f.btnBackup)
        ' With no clients, exactly the two company databases are copied, compared after sorting by
        ' name.
        Assert.Equal({"WPBaseData.mdb", "WPControl.Mdb"}, Directory.GetFiles(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub HelpOpensTheTopicOfTheVisiblePanel()
        Dim f = Session.OpenCompany()
        Session.Click(f.picBoxHELP)
        Assert.Contains(gsHelpFile & "::/topic files\menucompanymenu.htm", Session.Opened())
    End Sub

    Private Function NewFolder() As String
        Dim folder = Path.Combine(TestDb.Folder, "backup")
        ' An older backup folder is removed with everything in it, so only this test's copies are
        ' counted.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Private Sub ReturnsToTheMenuFrom(screen As String)
        ' Exactly one visible open form must have the screen's type name.
        Dim shown = Application.OpenForms.Cast(Of Form).Single(Function(x) x.Visible AndAlso x.GetType().Name = screen)
        Assert.False(Session.Menu.Visible)
        ' Sorting on Text <> "Main Menu" puts Main Menu buttons first, since False sorts before
        ' True. Back is used only when the screen has no Main Menu button.
        Ui.Click(Session.Visible(Of Button)(shown).OrderBy(Function(b) b.Text <> "Main Menu").First(Function(b) b.Text = "Main Menu" OrElse b.Text = "Back"))
        Assert.True(Session.Menu.Visible)
    End Sub

End Class
