Imports WEDDINGPLANNERS

''' <summary>The countdown calendar, opened from the client menu on a wedding of 16/06/2029.</summary>
Public Class CountdownCalendarTests

    ''' <summary>Two entries of the planner's own besides the wedding date: one done, one not.</summary>
    Private Shared Sub TwoEntries()
        ' Both rows leave CCAutoUser and CCAutoSource blank, unlike the wedding-date row, which
        ' the save test expects to carry "AUTO". CCComFlg "N" marks the invitations as not done
        ' and "Y" marks the band as done. The two dates, 05/12/2028 and 10/01/2029, both fall
        ' before the wedding on 16/06/2029.
        TestDb.Execute(gsDBFile, "INSERT INTO CountdownCalendar (CCDate, CCAutoUser, CCAutoSource, CCText, CCInclude, CCComFlg, CCNotes) VALUES (?, '', '', ?, 'Y', ?, '')", New Date(2028, 12, 5), "Send the invitations", "N")
        TestDb.Execute(gsDBFile, "INSERT INTO CountdownCalendar (CCDate, CCAutoUser, CCAutoSource, CCText, CCInclude, CCComFlg, CCNotes) VALUES (?, '', '', ?, 'Y', ?, '')", New Date(2029, 1, 10), "Book the band", "Y")
    End Sub

    ''' <summary>
    ''' Reads the task text from column 4 of each grid row, top to bottom, and skips the empty
    ''' add-row at the foot of the grid.
    ''' </summary>
    Private Shared Function Tasks(calendar As frmCountdownCalendar) As String()
        Return calendar.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells(4).Value)).ToArray()
    End Function

    <Fact>
    Public Sub OpeningShowsTheEntriesOfAllTimeOrTheChosenDatesWithOrWithoutTheCompletedOnes()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        ' With no filter set, the three lines appear in date order: December 2028, then January
        ' 2029, then June 2029.
        Assert.Equal({"Send the invitations", "Book the band", "Wedding Date"}, Tasks(calendar))

        ' Ticking chkIncomplete drops only "Book the band", the row with CCComFlg "Y". The
        ' wedding-date row stays, so it is not flagged as complete.
        calendar.chkIncomplete.Checked = True
        Assert.Equal({"Send the invitations", "Wedding Date"}, Tasks(calendar))

        calendar.chkIncomplete.Checked = False
        ' A January 2029 window catches only 10/01/2029. The invitations (December 2028) and the
        ' wedding (June 2029) fall outside it.
        calendar.optSelMon.Checked = True
        calendar.datFromDat.Value = New Date(2029, 1, 1)
        calendar.datToDat.Value = New Date(2029, 1, 31)
        Assert.Equal({"Book the band"}, Tasks(calendar))
        ' Moving the end of the window to January 2030 brings 16/06/2029 inside it, so the wedding
        ' line returns.
        calendar.datToDat.Value = New Date(2030, 1, 31)
        Assert.Equal({"Book the band", "Wedding Date"}, Tasks(calendar))
    End Sub

    <Fact>
    Public Sub AnEditedEntryIsSavedAndADeletedLineIsGone()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        ' Each editing test here clicks btnUpdate before it types into the grid.
        ClientScreens.ClickAt(calendar.btnUpdate)
        ' Column 8 of row 0 holds the notes for "Send the invitations". The query below reads them
        ' back from CCNotes.
        ClientScreens.Type(calendar.DataGridView1, 0, 8, "All 120 guests")
        ' btnDeleteLine acts on the current cell's row. Row 1 is "Book the band", so that line is
        ' removed.
        calendar.DataGridView1.CurrentCell = calendar.DataGridView1.Rows(1).Cells(4)
        ClientScreens.ClickAt(calendar.btnDeleteLine)
        Assert.Equal({"Send the invitations", "Wedding Date"}, Tasks(calendar))
        ClientScreens.ClickAt(calendar.btnSaver)

        Assert.True(Ui.Said("Data saved successfully"))
        ' Only rows with CCInclude 'Y' are read back, so the deleted line must be gone or no
        ' longer included. The wedding date has no notes, so its expected value ends in a bare
        ' "|".
        Dim rows = TestDb.Query(gsDBFile, "SELECT CCText, CCNotes FROM CountdownCalendar WHERE CCInclude = 'Y' ORDER BY CCDate").Rows
        Assert.Equal({"Send the invitations|All 120 guests", "Wedding Date|"}, rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1)).ToArray())
        Assert.Equal({"Send the invitations", "Wedding Date"}, Tasks(calendar))
    End Sub

    <Fact>
    Public Sub AddedEditedAndDeletedLinesAreSavedAsTheGridShowsThem()
        ' This test goes through the real session and the client menu, so the calendar is the
        ' form's default instance. TwoEntries runs after the client is opened and before the menu
        ' click.
        Session.OpenClient(ClientScreens.Wedding)
        TwoEntries()
        Session.Click(Session.Menu.lblCount)
        Dim calendar = WEDDINGPLANNERS.My.MyProject.Forms.frmCountdownCalendar
        Dim grid = calendar.DataGridView1
        ClientScreens.ClickAt(calendar.btnUpdate)
        ' Typing a date into the add-row creates a new line. The following call uses NewRowIndex -
        ' 1 to reach that just-created line and give it a task.
        ClientScreens.Type(grid, grid.NewRowIndex, 1, "20/02/2029")
        ClientScreens.Type(grid, grid.NewRowIndex - 1, 4, "Cake tasting")
        ClientScreens.Type(grid, grid.NewRowIndex, 1, "01/03/2029")
        ClientScreens.Type(grid, grid.NewRowIndex - 1, 4, "Dress fitting")
        ' After the two additions, row 2 is still the wedding-date line, which moves here from
        ' 16/06/2029 to 23/06/2029.
        ClientScreens.Type(grid, 2, 1, "23/06/2029")
        grid.CurrentCell = grid.Rows(1).Cells(4)
        ClientScreens.ClickAt(calendar.btnDeleteLine)
        ClientScreens.ClickAt(calendar.btnSaver)

        Assert.True(Ui.Said("Data saved successfully"))
        Dim rows = TestDb.Query(gsDBFile, "SELECT CCDate, CCText, CCAutoUser FROM CountdownCalendar WHERE CCInclude = 'Y' ORDER BY CCDate").Rows
        ' Strings.Left keeps the first ten characters of the stored date, its dd/MM/yyyy part. The
        ' new lines sort between the invitations and the wedding, and the moved wedding row keeps
        ' CCAutoUser "AUTO".
        Assert.Equal({"05/12/2028|Send the invitations|", "20/02/2029|Cake tasting|", "01/03/2029|Dress fitting|", "23/06/2029|Wedding Date|AUTO"},
                     rows.Cast(Of DataRow)().Select(Function(r) Strings.Left(CStr(r(0)), 10) & "|" & r(1) & "|" & r(2)).ToArray())
        Ui.Click(calendar.btnMainMenu)
        ' Reopening from the menu shows that the saved lines come back in date order, not in the
        ' order they were typed.
        Session.Click(Session.Menu.lblCount)
        calendar = WEDDINGPLANNERS.My.MyProject.Forms.frmCountdownCalendar
        Assert.Equal({"Send the invitations", "Cake tasting", "Dress fitting", "Wedding Date"}, Tasks(calendar))
        Ui.Click(calendar.btnPrintMonth)
        Assert.Contains("calmonth.rpt", ToDo.Previews().Single())
    End Sub

    <Fact>
    Public Sub ALineWithoutADateOrWithoutATaskIsLeftOutAndTheOthersKept()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        Dim grid = calendar.DataGridView1
        ClientScreens.ClickAt(calendar.btnUpdate)
        ' The first new line gets only a task. The date then goes into a further add-row, so it
        ' forms a second line with a date but no task.
        ClientScreens.Type(grid, grid.NewRowIndex, 4, "Cake tasting")
        ClientScreens.Type(grid, grid.NewRowIndex, 1, "01/03/2029")
        ClientScreens.ClickAt(calendar.btnSaver)

        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Equal({"Send the invitations", "Book the band", "Wedding Date"}, Tasks(calendar))
        ' Both half-filled lines are left out. Three included rows remain: the two entries and the
        ' wedding date.
        Assert.Equal(3, TestDb.Query(gsDBFile, "SELECT * FROM CountdownCalendar WHERE CCInclude = 'Y'").Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintGivesTheShownDatesOrAllTime()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        ' The first print uses the default all-time view. Its formula takes every date after
        ' 01/01/2000, as the assertions below check.
        Ui.Click(calendar.btnPrintMonth)
        calendar.optSelMon.Checked = True
        calendar.chkIncomplete.Checked = True
        ' The second print uses the chosen dates with incomplete lines only. Its formula starts at
        ' datFromDat's text and adds CCComFlg = 'N'.
        Ui.Click(calendar.btnPrintMonth)

        Dim shown = ToDo.Previews()
        Assert.Equal(2, shown.Count)
        Assert.All(shown, Sub(s) Assert.Contains("Report: " & gsReportPath & "\calmonth.rpt", s))
        Assert.All(shown, Sub(s) Assert.Contains("Database: " & gsDBFile, s))
        ' Assert.Single proves that each formula appears in exactly one of the two previews, so
        ' each print used its own selection.
        Assert.Single(shown, Function(s) s.Contains("{CountdownCalendar.CCDate} > cdate(""01/01/2000"")"))
        Assert.Single(shown, Function(s) s.Contains("{CountdownCalendar.CCDate} >= cdate(""" & calendar.datFromDat.Text & """)") AndAlso s.Contains("{CountdownCalendar.CCComFlg} = 'N'"))
    End Sub

End Class
