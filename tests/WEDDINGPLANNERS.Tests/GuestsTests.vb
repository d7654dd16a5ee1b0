Imports System.IO
Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>The guest list and seating plan of a client's wedding (frmGuests), on a fresh client database.</summary>
Public Class GuestsTests

    ''' <summary>
    ''' One 'N' for each of the sixteen Y/N flag columns, from Adult to DietVegan, in the INSERT
    ''' below, so a seeded guest starts with every flag off until AddGuest's flags set some of them.
    ''' </summary>
    Private Const AllNo As String = "'N','N','N','N','N','N','N','N','N','N','N','N','N','N','N','N'"

    ''' <summary>A guest as the program's own Add would store one; flags are given as name=value pairs.</summary>
    Private Shared Function AddGuest(name As String, ParamArray flags() As String) As Integer
        ' The name is the second value and the mail address is built from the lower-cased name,
        ' which is the address the double-click test expects. GstKey starts as 'F'; the add test
        ' expects 'F V' once a female guest is made vegetarian.
        TestDb.Execute(gsDBFile, "INSERT INTO Guests (Title, GstNam, GstAdd, Tel, Mob, Mail, Friend, Gen, Head, AltTel, GstRole, DietOth, GstKey, " &
                       "Adult, Child, Baby, Accom, Invite, RSVP, Attending, AttHen, AttStag, AttReh, AttRehDin, AttCer, AttBrek, AttRec, DietVeg, DietVegan) " &
                       "VALUES ('', ?, '', '', '', ?, 'Bride', 'Female', '', '', '', '', 'F', " & AllNo & ")", name, LCase(name) & "@example.com")
        ' Sorting GuestID in descending order and taking the first row gives the guest just
        ' inserted. This holds as long as each new guest gets a higher GuestID than every guest
        ' already stored.
        Dim id = CInt(TestDb.Query(gsDBFile, "SELECT GuestID FROM Guests ORDER BY GuestID DESC").Rows(0)("GuestID"))
        ' The flags are applied in the order given, and each one looks the guest up by the id read
        ' above. A "GuestID=..." flag therefore has to come last, as it does in the
        ' seating-reports test.
        For Each f In flags
            ' Only the text between the first and second '=' is used as the value, so a value that
            ' contains '=' would be cut short.
            Dim kv = f.Split("="c)
            ' The column name goes into the SQL text itself, while the value and the id are passed
            ' as parameters.
            TestDb.Execute(gsDBFile, "UPDATE Guests SET " & kv(0) & " = ? WHERE GuestID = ?", kv(1), id)
        Next
        ' This is the id the guest was first stored with, even when a GuestID flag has renumbered
        ' it since.
        Return id
    End Function

    ''' <summary>From the program's start, a client's menu, then Guests; seed fills the client's database first.</summary>
    Private Shared Function OpenGuests(Optional seed As Action = Nothing) As frmGuests
        ' The seed runs after the client's database is open and before the Guests screen loads.
        ' That order is what lets the screen's first listing and totals include the seeded rows.
        Session.OpenClient(New Date(2031, 6, 14))
        If seed IsNot Nothing Then seed()
        Session.Click(Session.Menu.lblGuest)
        ' The menu click opens the default instance of frmGuests, so that instance is the one
        ' returned.
        Return WEDDINGPLANNERS.My.MyProject.Forms.frmGuests
    End Function

    ''' <summary>Raises a control's protected On... event as the user's action would.</summary>
    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        ' The protected On... method is found by reflection and invoked with the given arguments.
        ' Pumping the message loop afterwards lets any follow-up work from the handlers finish
        ' before the test checks the result.
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        Ui.Pump()
    End Sub

    ''' <summary>
    ''' Matches on column 1, the name column. With duplicate names the last match stays selected;
    ''' with no match the current cell is left as it was.
    ''' </summary>
    Private Shared Sub SelectGuest(f As frmGuests, name As String)
        For Each r As DataGridViewRow In f.DataGridView1.Rows
            If CStr(r.Cells(1).Value) = name Then f.DataGridView1.CurrentCell = r.Cells(1)
        Next
    End Sub

    ''' <summary>
    ''' A name with no stored guest makes Rows(0) throw, so the test fails at this point.
    ''' </summary>
    Private Shared Function Guest(name As String) As DataRow
        Return TestDb.Query(gsDBFile, "SELECT * FROM Guests WHERE GstNam = ?", name).Rows(0)
    End Function

    <Fact>
    Public Sub TheListShowsEveryGuestAndTheTotals()
        ' The seed stores three guests: an attending adult who was invited and has replied, an
        ' attending child who was invited but has not replied, and a baby who was neither invited
        ' nor is attending.
        Dim f = OpenGuests(Sub()
                               AddGuest("Carol", "Adult=Y", "Attending=Y", "AttCer=Y", "AttBrek=Y", "Invite=Y", "RSVP=Y")
                               AddGuest("Dan", "Child=Y", "Attending=Y", "AttRec=Y", "Invite=Y")
                               AddGuest("Eve", "Baby=Y")
                           End Sub)
        Assert.True(f.pnlGuests.Visible)
        Assert.Contains("Wedding of Ann and Bob" & vbNewLine & "on 14/06/2031", f.lblBrideGroom.Text)
        Assert.Equal(3, f.DataGridView1.RowCount)
        Assert.Equal("Name*", f.DataGridView1.Columns(1).HeaderText)
        ' The invited total is 3, although only two guests have Invite=Y, so this label counts
        ' every listed guest.
        Assert.Equal("Total Invited Guests: 3", f.lblTotalInvited.Text)
        ' Only one guest is invited without a reply, so the pending count is 1.
        Assert.Equal("RSVP's Pending: 1", f.lblRSVPsPending.Text)
        Assert.Equal("Total Adults: 1", f.lblAdults.Text)
        Assert.Equal("Total Children: 1", f.lblChildren.Text)
        ' The baby is not attending and the total is 0, so the adult, child and baby totals count
        ' attending guests only.
        Assert.Equal("Total Babies: 0", f.lblBabies.Text)
        Assert.Equal("Attending Ceremony: 1", f.lblCeremony.Text)
        Assert.Equal("Attending Wedding Breakfast: 1", f.lblBreakfast.Text)
        Assert.Equal("Attending Reception: 1", f.lblReception.Text)
    End Sub

    <Fact>
    Public Sub AGuestIsAddedAndEdited()
        Dim f = OpenGuests()
        Ui.Click(f.btnAdd)
        Assert.True(f.pnlGuestMnt.Visible)
        f.txtNam.Text = "Carol"
        f.cboGender.Text = "Female"
        f.cboVeget.Text = "Y"
        f.cboInv.Text = "Y"
        f.cboBrek.Text = "Y"
        f.chkHeadofFamily.Checked = True
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Dim g = Guest("Carol")
        ' The key combines gender and diet: female gives 'F', and vegetarian adds ' V'.
        Assert.Equal("F V", g("GstKey"))
        ' Attending was never set by the test; it becomes Y here because breakfast is Y.
        Assert.Equal("Y", g("Attending"))
        ' Adult was never chosen either, yet the guest is saved as an adult, since neither child
        ' nor baby was set.
        Assert.Equal("Y", g("Adult"))
        ' Ticking head of family stores the guest's own name as Head.
        Assert.Equal("Carol", g("Head"))
        Assert.Equal("Total Invited Guests: 1", f.lblTotalInvited.Text)

        Ui.Click(f.btnAdd)
        f.txtNam.Text = "Dan"
        ' The first guest must already be offered in cboHead for the second guest to take them as
        ' head.
        f.cboHead.Text = "Carol"
        Ui.Click(f.btnSave)
        Assert.Equal("Carol", Guest("Dan")("Head"))

        SelectGuest(f, "Carol")
        Ui.Click(f.btnEdi)
        ' Edit reloads the saved flags into the boxes, so the vegetarian choice shows again.
        Assert.Equal("Y", f.cboVeget.Text)
        f.txtMob.Text = "07700 900123"
        f.cboBrek.Text = "N"
        Ui.Click(f.btnSave)
        g = Guest("Carol")
        Assert.Equal("07700 900123", g("Mob"))
        ' Attending is worked out again on every save. With breakfast set back to N and no other
        ' event marked, it drops to N.
        Assert.Equal("N", g("Attending"))
    End Sub

    <Theory>
    <InlineData("cboChild", "cboBaby", "A guest cannot be a child AND a baby")>
    <InlineData("cboVeget", "cboVegan", "A guest cannot be a vegetarian AND a vegan")>
    <InlineData("cboRSVP", "", "A guest cannot have RSVP'd until they have been invited")>
    Public Sub SavingAGuestRefusesWhatCannotBe(yes1 As String, yes2 As String, message As String)
        Dim f = OpenGuests()
        Ui.Click(f.btnAdd)
        f.txtNam.Text = "Carol"
        ' Each combo is looked up by name among the panel's direct children. An empty second name
        ' is skipped, which leaves the RSVP row with only RSVP set to Y.
        For Each c In {yes1, yes2}
            If c <> "" Then CType(f.pnlGuestMnt.Controls(c), ComboBox).Text = "Y"
        Next
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said(message))
        ' A refused save must store no row at all.
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM Guests").Rows.Count)
    End Sub

    <Fact>
    Public Sub AGuestIsDeletedWithTheirNotes()
        ' Declared outside the seed so that the lambda can return the new guest's id into it.
        Dim carol As Integer
        Dim f = OpenGuests(Sub()
                               carol = AddGuest("Carol")
                               AddGuest("Dan")
                               TestDb.Execute(gsDBFile, "INSERT INTO GuestNotes (GuestID, Notes) VALUES (?, 'Needs a lift')", carol)
                           End Sub)
        SelectGuest(f, "Carol")
        Ui.Click(f.btnDel)
        ' Delete asks for confirmation first; in this test the delete then goes ahead.
        Assert.True(Ui.Said("Are you sure you wish to continue?"))
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal("Dan", TestDb.Query(gsDBFile, "SELECT GstNam FROM Guests").Rows(0)(0))
        ' Deleting the guest also removes that guest's GuestNotes row.
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM GuestNotes").Rows.Count)
    End Sub

    <Fact>
    Public Sub GuestNotesAreSavedAndPrinted()
        Dim dan As Integer
        Dim f = OpenGuests(Sub()
                               AddGuest("Carol")
                               dan = AddGuest("Dan")
                           End Sub)
        SelectGuest(f, "Dan")
        Ui.Click(f.btnNot)
        Assert.True(f.pnlGuestNotes.Visible)
        ' The notes panel is headed with the selected guest's name.
        Assert.Equal("Dan", f.lblGuestNam.Text)
        f.txtNotes.Text = "Vegetarian, sits near the door"
        Ui.Click(f.btnSaveNotes)
        Assert.Equal("Vegetarian, sits near the door", TestDb.Query(gsDBFile, "SELECT Notes FROM GuestNotes WHERE GuestID = ?", dan).Rows(0)(0))

        Ui.Click(f.btnPrintNotes)
        Assert.Equal("guestnotes.rpt", gsReportFile)
        ' The report selects the guest by numeric id, so the number is not quoted.
        Assert.Equal("{Guests.GuestID} = " & dan, gsFormula)
        Assert.NotEmpty(Application.OpenForms.OfType(Of frmPreview)())
    End Sub

    ''' <summary>Lines the desktop's opener (stubs/bin/xdg-open) has logged so far.</summary>
    Private Shared Function OpenerLines() As Integer
        ' The log is read from the current directory; a missing file counts as zero lines.
        Return If(System.IO.File.Exists("opener.log"), System.IO.File.ReadAllLines("opener.log").Length, 0)
    End Function

    ''' <summary>The one request the opener logs after the given count of lines; it runs on its own, so wait a little.</summary>
    Private Shared Function Opened(since As Integer) As String
        ' The opener runs separately, so the log is polled up to 100 times at 50 ms, about five
        ' seconds in all.
        For i = 1 To 100
            If OpenerLines() > since Then Exit For
            Threading.Thread.Sleep(50)
        Next
        ' Assert.Single fails if the wait ended with no new line or with more than one.
        Return Assert.Single(System.IO.File.ReadAllLines("opener.log").Skip(since))
    End Function

    <Fact>
    Public Sub DoubleClickingAGuestsEmailStartsAMessage()
        Dim f = OpenGuests(Sub() AddGuest("Carol"))
        Dim before = OpenerLines()
        ' Double-clicking column 4 of row 0, the first guest's mail cell.
        Raise(f.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(4, 0))
        ' The logged line ends with a space and the mailto address built from the stored mail.
        Assert.EndsWith(" mailto:carol@example.com", Opened(before))
    End Sub

    <Fact>
    Public Sub GuestNamesAndAddressesAreExportedToTheChosenFile()
        Dim f = OpenGuests(Sub()
                               AddGuest("Carol", "GstAdd=1 High St, Leeds")
                               ' A comma in a name, quotes in an address and a comma in the diet
                               ' text exercise the CSV quoting.
                               AddGuest("Smith, Dan", "GstAdd=The ""Old"" Mill", "DietOth=No nuts, no dairy")
                           End Sub)
        ' A new file name for each run, inside the test folder, removed again in Finally.
        Dim file = Path.Combine(TestDb.Folder, "guests-" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            Ui.Click(f.btnExp)
            Assert.True(f.pnlExport.Visible)
            f.radExpNam.Checked = True
            ' Export writes to the file chosen through SaveFileDialog1, so the path is chosen
            ' before the click.
            ToDo.ChooseFile(f.SaveFileDialog1, file)
            Ui.Click(f.btnExport)
            Assert.True(Ui.Said("created successfully"))
            ' The title column is empty, so each data line starts with a comma. Any field holding
            ' a comma or a quote is wrapped in quotes with its inner quotes doubled, so The "Old"
            ' Mill becomes "The ""Old"" Mill".
            Assert.Equal({"Title, Name, Address", ",Carol,""1 High St, Leeds""", ",""Smith, Dan"",""The """"Old"""" Mill"""}, System.IO.File.ReadAllLines(file))

            ' The file is removed first so that the next read sees only the all-columns export.
            System.IO.File.Delete(file)
            f.radExpAll.Checked = True
            ToDo.ChooseFile(f.SaveFileDialog1, file)
            Ui.Click(f.btnExport)
            ' In the all-columns export, line index 2 (the second guest) ends with the quoted diet
            ' text followed by the guest key.
            Assert.EndsWith(",""No nuts, no dairy"",F", System.IO.File.ReadAllLines(file)(2))
        Finally
            System.IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub AGuestReportIsPrinted()
        Dim f = OpenGuests(Sub() AddGuest("Carol"))
        Ui.Click(f.btnReports)
        Assert.True(f.pnlGuestReports.Visible)
        ' The guests report is the option already chosen when the reports panel opens.
        Assert.True(f.radGuests.Checked)
        f.radRSVP.Checked = True
        Ui.Click(f.btnPrint)
        Assert.Equal("rsvp.rpt", gsReportFile)
        ' Invited and not yet replied: the same rule as the pending count on the list.
        Assert.Equal("{Guests.Invite} = 'Y' AND {Guests.RSVP} <> 'Y'", gsFormula)
        Assert.Single(Application.OpenForms.OfType(Of frmPreview)())
    End Sub

    <Fact>
    Public Sub TablesAreSetUpAndNonNumbersRefused()
        Dim f = OpenGuests(Sub() AddGuest("Carol", "Attending=Y", "AttBrek=Y"))
        Ui.Click(f.btnSeatingPlan)
        Assert.True(f.pnlTableSetup.Visible)
        f.txtNosTab.Text = "six"
        ' The maximum is typed once and kept for the retry after the refusal.
        f.txtMaxTab.Text = "8"
        Ui.Click(f.btnNext)
        Assert.True(Ui.Said("The number of tables must be numeric."))
        ' A non-numeric table count stores nothing.
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM TabSetup").Rows.Count)

        f.txtNosTab.Text = "6"
        Ui.Click(f.btnNext)
        Dim row = TestDb.Query(gsDBFile, "SELECT * FROM TabSetup").Rows(0)
        ' Both values are converted to Long so the check holds whatever integer type the database
        ' returns.
        Assert.Equal(6L, CLng(row("TabNum")))
        Assert.Equal(8L, CLng(row("MaxGuest")))
        Assert.True(f.pnlSeatingPlan.Visible)
        Assert.Equal("Number of tables: 6", f.lblNosTables.Text)
        Assert.Equal("Maximum guests per table: 8", f.lblGuestsPerTable.Text)
        ' The plan lists the one guest attending the breakfast.
        Assert.Equal(1, f.grdSeatingPlan.RowCount)
        Assert.Equal("Unseated guests: 1", f.lblUnseatedGuests.Text)
    End Sub

    <Fact>
    Public Sub GuestsAreGivenTablesWithTotalsAndSaved()
        Dim f = OpenGuests(Sub()
                               ' Three tables with at most one guest each, so putting two guests
                               ' on one table goes over the limit.
                               TestDb.Execute(gsDBFile, "INSERT INTO TabSetup (TabNum, MaxGuest) VALUES (3, 1)")
                               AddGuest("Carol", "Attending=Y", "AttBrek=Y", "GstRole=Usher")
                               AddGuest("Dan", "Attending=Y", "AttBrek=Y")
                               AddGuest("Eve", "Attending=Y", "AttBrek=Y")
                               ' This guest attends only the reception, so the seating grid has 3
                               ' rows for 4 guests.
                               AddGuest("Fred", "Attending=Y", "AttRec=Y")
                           End Sub)
        Ui.Click(f.btnSeatingPlan)
        Assert.True(f.pnlSeatingPlan.Visible)
        Dim grid = f.grdSeatingPlan
        Assert.Equal(3, grid.RowCount)
        Assert.Equal("Table no.", grid.Columns(6).HeaderText)
        grid.Rows(0).Cells(6).Value = "1"
        grid.Rows(1).Cells(6).Value = "1"
        grid.Rows(2).Cells(6).Value = "Top Table"
        Ui.Pump()
        ' Two guests on table 1 against a maximum of 1 gives a count of 2, shown in red.
        Assert.Equal("Guests at table 1: 2", f.lblTbl1.Text)
        Assert.Equal(Drawing.Color.Red, f.lblTbl1.ForeColor)
        Assert.Equal("Top table guests: 1", f.lblTopTbl.Text)
        ' With only three tables, the fourth table's label stays empty.
        Assert.Equal("", f.lblTbl4.Text)

        Ui.Click(f.btnSaveSeatingPlan)
        Assert.True(Ui.Said("Data saved successfully"))
        ' Table numbers are stored as text, and 'Top Table' is stored as typed.
        Assert.Equal("1", Guest("Carol")("TblNo"))
        Assert.Equal("Top Table", Guest("Eve")("TblNo"))
        ' Saving the plan returns to the guest list.
        Assert.True(f.pnlGuests.Visible)
    End Sub

    <Fact>
    Public Sub ATableNumberTooHighIsClearedAndTheRolesStay()
        Dim f = OpenGuests(Sub()
                               TestDb.Execute(gsDBFile, "INSERT INTO TabSetup (TabNum, MaxGuest) VALUES (3, 8)")
                               AddGuest("Carol", "Attending=Y", "AttBrek=Y", "GstRole=Father of the bride")
                           End Sub)
        Ui.Click(f.btnSeatingPlan)
        ' 4 is beyond the three tables that were set up, so the entry is cleared.
        ClientScreens.Type(f.grdSeatingPlan, 0, 6, "4")
        Assert.Equal("", CStr(f.grdSeatingPlan.Rows(0).Cells(6).Value))
        Ui.Click(f.btnBack4)
        ' Leaving the plan keeps each guest's role in column 5 of the guest list.
        Assert.Equal("Father of the bride", CStr(f.DataGridView1.Rows(0).Cells(5).Value))
    End Sub

    <Fact>
    Public Sub ATableNumberThatIsNotAWholeNumberFromOneIsRefused()
        Dim f = OpenGuests(Sub()
                               TestDb.Execute(gsDBFile, "INSERT INTO TabSetup (TabNum, MaxGuest) VALUES (3, 8)")
                               AddGuest("Carol", "Attending=Y", "AttBrek=Y")
                               AddGuest("Dan", "Attending=Y", "AttBrek=Y")
                           End Sub)
        Ui.Click(f.btnSeatingPlan)
        ClientScreens.Type(f.grdSeatingPlan, 0, 6, "2.5")
        'clearing a non-number recounts the tables, past the fraction
        ClientScreens.Type(f.grdSeatingPlan, 1, 6, "two")
        ' The guest whose entry was cleared is unseated; the one with 2.5 is not counted as
        ' unseated.
        Assert.Equal("Unseated guests: 1", f.lblUnseatedGuests.Text)
        ' 2.5 and 0 are each refused on save. The range in the message comes from the three tables
        ' that were set up.
        For Each entry In {"2.5", "0"}
            ClientScreens.Type(f.grdSeatingPlan, 0, 6, entry)
            ' Old messages are cleared so that Said sees only this save's messages.
            Ui.Messages.Clear()
            Ui.Click(f.btnSaveSeatingPlan)
            Assert.True(Ui.Said("Table number must be either 'Top Table' or between 1 and 3."))
        Next
        ' Convert.ToString turns a null table number into an empty string, so an empty result
        ' means neither guest had a table saved.
        Assert.Equal("", Convert.ToString(Guest("Carol")("TblNo")) & Convert.ToString(Guest("Dan")("TblNo")))
    End Sub

    <Fact>
    Public Sub SeatingNotesAreSavedAndSeatingReportsPrinted()
        Dim f = OpenGuests(Sub()
                               TestDb.Execute(gsDBFile, "INSERT INTO TabSetup (TabNum, MaxGuest) VALUES (3, 8)")
                               ' TblNo comes before GuestID because the flags find the guest by
                               ' its first id.
                               AddGuest("Carol", "Attending=Y", "AttBrek=Y", "TblNo=2", "GuestID=40000")
                               AddGuest("Dan", "Attending=Y", "AttBrek=Y", "TblNo=1", "GuestID=40001")
                           End Sub)
        Ui.Click(f.btnSeatingPlan)
        Ui.Click(f.btnSeatReports)
        Assert.True(f.pnlSeatingPlanReports.Visible)
        ' The table list stays disabled until printing by table is chosen.
        Assert.False(f.cboTable.Enabled)
        Ui.Click(f.btnPrintSeatPlan)
        Assert.Equal("seat.rpt", gsReportFile)
        f.radTable.Checked = True
        Assert.True(f.cboTable.Enabled)
        ' Index 1 is table 2, and the formula compares TblNo as quoted text.
        f.cboTable.SelectedIndex = 1
        Ui.Click(f.btnPrintSeatPlan)
        Assert.Equal("table.rpt", gsReportFile)
        Assert.Equal("{Guests.TblNo} = ""2""", gsFormula)
        ' Returns from the reports panel to the seating plan.
        Ui.Click(f.btnBack9)

        Ui.Click(f.btnSeatNotes)
        Assert.True(f.pnlSeatingPlanNotes.Visible)
        f.txtSeatPlanNotes.Text = "Keep the aunts apart"
        Ui.Click(f.btnSaveSeatNotes)
        Assert.Equal("Keep the aunts apart", TestDb.Query(gsDBFile, "SELECT Notes FROM SeatNotes").Rows(0)(0))
        ' Saving the notes returns to the plan, and reopening the notes panel shows the saved
        ' text.
        Assert.True(f.pnlSeatingPlan.Visible)
        Ui.Click(f.btnSeatNotes)
        Assert.Equal("Keep the aunts apart", f.txtSeatPlanNotes.Text)
        Ui.Click(f.btnPrintSeatNotes)
        Assert.Equal("seatnotes.rpt", gsReportFile)
        ' The seating notes report uses no selection formula.
        Assert.Equal("", gsFormula)
        ' One preview for each print in this test: the seat plan, one table and the notes.
        Assert.Equal(3, Application.OpenForms.OfType(Of frmPreview)().Count())
    End Sub

    <Fact>
    Public Sub BackHelpAndMainMenu()
        Dim f = OpenGuests(Sub() AddGuest("Carol"))
        Ui.Click(f.btnAdd)
        Ui.Click(f.btnBack2)
        Assert.True(f.pnlGuests.Visible)
        Assert.False(f.pnlGuestMnt.Visible)
        Dim before = OpenerLines()
        Session.Click(f.picBoxHELP)
        ' The help call names the help file, '::/' and the guests topic inside it.
        Assert.EndsWith(gsHelpFile & "::/topic files\guests.htm", Opened(before))

        Ui.Click(f.btnMainMenu)
        ' Main Menu closes and disposes the Guests form and shows the menu's main panel again.
        Assert.True(f.IsDisposed)
        Assert.True(Session.Menu.pnlMain.Visible)
        Assert.True(Session.Menu.Visible)
    End Sub

End Class
