Imports WEDDINGPLANNERS

''' <summary>The countdown calendar, opened from the client menu on a wedding of 16/06/2029.</summary>
Public Class CountdownCalendarTests

    ''' <summary>Two entries of the planner's own besides the wedding date: one done, one not.</summary>
    Private Shared Sub TwoEntries()
        TestDb.Execute(gsDBFile, "INSERT INTO CountdownCalendar (CCDate, CCAutoUser, CCAutoSource, CCText, CCInclude, CCComFlg, CCNotes) VALUES (?, '', '', ?, 'Y', ?, '')", New Date(2028, 12, 5), "Send the invitations", "N")
        TestDb.Execute(gsDBFile, "INSERT INTO CountdownCalendar (CCDate, CCAutoUser, CCAutoSource, CCText, CCInclude, CCComFlg, CCNotes) VALUES (?, '', '', ?, 'Y', ?, '')", New Date(2029, 1, 10), "Book the band", "Y")
    End Sub

    Private Shared Function Tasks(calendar As frmCountdownCalendar) As String()
        Return calendar.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells(4).Value)).ToArray()
    End Function

    <Fact>
    Public Sub OpeningShowsTheEntriesOfAllTimeOrTheChosenDatesWithOrWithoutTheCompletedOnes()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        Assert.Equal({"Send the invitations", "Book the band", "Wedding Date"}, Tasks(calendar))

        calendar.chkIncomplete.Checked = True
        Assert.Equal({"Send the invitations", "Wedding Date"}, Tasks(calendar))

        calendar.chkIncomplete.Checked = False
        calendar.optSelMon.Checked = True
        calendar.datFromDat.Value = New Date(2029, 1, 1)
        calendar.datToDat.Value = New Date(2029, 1, 31)
        Assert.Equal({"Book the band"}, Tasks(calendar))
    End Sub

    <Fact>
    Public Sub AnEditedEntryIsSavedAndADeletedLineIsGone()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        ClientScreens.ClickAt(calendar.btnUpdate)
        ClientScreens.Type(calendar.DataGridView1, 0, 8, "All 120 guests")
        calendar.DataGridView1.CurrentCell = calendar.DataGridView1.Rows(1).Cells(4)
        ClientScreens.ClickAt(calendar.btnDeleteLine)
        Assert.Equal({"Send the invitations", "Wedding Date"}, Tasks(calendar))
        ClientScreens.ClickAt(calendar.btnSaver)

        Assert.True(Ui.Said("Data saved successfully"))
        Dim rows = TestDb.Query(gsDBFile, "SELECT CCText, CCNotes FROM CountdownCalendar WHERE CCInclude = 'Y' ORDER BY CCDate").Rows
        Assert.Equal({"Send the invitations|All 120 guests", "Wedding Date|"}, rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & r(1)).ToArray())
        Assert.Equal({"Send the invitations", "Wedding Date"}, Tasks(calendar))
    End Sub

    <Fact>
    Public Sub PrintGivesTheShownDatesOrAllTime()
        Dim calendar = ClientScreens.Open(Of frmCountdownCalendar)(AddressOf TwoEntries)
        Ui.Click(calendar.btnPrintMonth)
        calendar.optSelMon.Checked = True
        calendar.chkIncomplete.Checked = True
        Ui.Click(calendar.btnPrintMonth)

        Dim shown = ToDo.Previews()
        Assert.Equal(2, shown.Count)
        Assert.All(shown, Sub(s) Assert.Contains("Report: " & gsReportPath & "\calmonth.rpt", s))
        Assert.All(shown, Sub(s) Assert.Contains("Database: " & gsDBFile, s))
        Assert.Single(shown, Function(s) s.Contains("{CountdownCalendar.CCDate} > cdate(""01/01/2000"")"))
        Assert.Single(shown, Function(s) s.Contains("{CountdownCalendar.CCDate} >= cdate(""" & calendar.datFromDat.Text & """)") AndAlso s.Contains("{CountdownCalendar.CCComFlg} = 'N'"))
    End Sub

End Class
