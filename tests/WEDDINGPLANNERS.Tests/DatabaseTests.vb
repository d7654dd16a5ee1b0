Imports WEDDINGPLANNERS

''' <summary>The program's own code on copies of the shipped control and base databases.</summary>
Public Class DatabaseTests

    <Fact>
    Public Sub CountdownDateGoesOnTheSeededRowOfItsKeyAndABlankDateTakesItOff()
        ' Each step runs on fresh database copies holding one new client.
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")

        ' The date is passed as dd/MM/yyyy text and lands as 20 December 2099. One row per key
        ' both before and after the call shows that the seeded row is updated and no second row is
        ' added. The row is set to included and not complete.
        TalleTroDecs.UpdateCountDownCalendar("20/12/2099", "AUTO", "Cake.ConDat", "", 0)
        Dim rows = TestDb.Query(gsDBFile, "SELECT * FROM CountdownCalendar WHERE CCAutoSource = ?", "Cake.ConDat").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal(New Date(2099, 12, 20), rows(0)("CCDate"))
        Assert.Equal("Y", rows(0)("CCInclude"))
        Assert.Equal("N", rows(0)("CCComFlg"))

        ' A blank date keeps the row but sets CCInclude to "N", so the calendar queries that
        ' filter on 'Y' no longer see it.
        TalleTroDecs.UpdateCountDownCalendar("", "AUTO", "Cake.ConDat", "", 0)
        rows = TestDb.Query(gsDBFile, "SELECT * FROM CountdownCalendar WHERE CCAutoSource = ?", "Cake.ConDat").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("N", rows(0)("CCInclude"))
    End Sub

    <Theory>
    <InlineData("Client")>
    <InlineData("Company")>
    Public Sub DontShowAgainTurnsOffTheReminderInTheDatabaseOfTheReportType(reportType As String)
        ToDo.CloseForms() 'a screen left by an earlier test, once activated, would set gsReportType itself
        Ui.Reset()
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        ' The same reminder goes into both databases, so the test can show that only the database
        ' matching gsReportType changes.
        For Each file In {gsDBFile, gsCtrlDBFile}
            TestDb.Execute(file, "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, 'Y')", Today, "Ring the florist")
        Next
        gsReportType = reportType
        ' glReminderID is taken from the client database's row.
        glReminderID = TestDb.Query(gsDBFile, "SELECT ID FROM Remind").Rows(0)("ID")

        Session.DontShowAgain = True 'Session's answerer, once an earlier test started it, may click OK first
        Dim popUp As New frmDingDong
        popUp.Show()
        ' Pumping lets the shown pop-up finish loading before its checkbox is set.
        Ui.Pump()
        popUp.chkDontShow.Checked = True
        Ui.Click(popUp.btnOK)

        ' A "Client" report type maps to gsDBFile and a "Company" type maps to gsCtrlDBFile. The
        ' other file must keep Start "Y".
        Dim chosen = If(reportType = "Client", gsDBFile, gsCtrlDBFile)
        Dim other = If(reportType = "Client", gsCtrlDBFile, gsDBFile)
        Assert.Equal("N", TestDb.Query(chosen, "SELECT Start FROM Remind").Rows(0)("Start"))
        Assert.Equal("Y", TestDb.Query(other, "SELECT Start FROM Remind").Rows(0)("Start"))
    End Sub

    <Fact>
    Public Sub DatesSavedByAToDoScreenSortAndFilterByDateInTheCountdownCalendar()
        Ui.Reset()
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        ' One supplier is enough to give cboSupplier an item at index 0.
        TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, CatID) VALUES (?, ?)", "Sugar Bakery", 14)
        ' Clearing the default instances makes the next access create new forms, which load
        ' against the fresh database.
        WEDDINGPLANNERS.My.MyProject.Forms.frmCake = Nothing
        WEDDINGPLANNERS.My.MyProject.Forms.frmCountdownCalendar = Nothing

        ' Delivery on 05/01/2029 comes after the consultation on 20/12/2028, though its text sorts first.
        ' (Dates before 2030: the calendar passes the end of its range with a two-digit year.)
        Dim cake = WEDDINGPLANNERS.My.MyProject.Forms.frmCake
        cake.Show()
        Ui.Pump()
        Ui.Click(cake.btnUpdate)
        cake.cboSupplier.SelectedIndex = 0
        cake.chkConDat.Checked = True
        cake.datConDat.Value = New Date(2028, 12, 20)
        cake.chkDelDat.Checked = True
        cake.datDelDat.Value = New Date(2029, 1, 5)
        Ui.Click(cake.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))

        Dim calendar = WEDDINGPLANNERS.My.MyProject.Forms.frmCountdownCalendar
        calendar.Show()
        Ui.Pump()
        ' The all-time view lists the consultation key before the delivery key, which follows
        ' their dates.
        calendar.optAllTim.Checked = True
        Assert.Equal({"Cake.ConDat", "Cake.DelDat"}, Sources(calendar))

        calendar.optSelMon.Checked = True
        ' A December 2028 window keeps the 20/12/2028 consultation and drops the 05/01/2029
        ' delivery.
        calendar.datFromDat.Value = New Date(2028, 12, 1)
        calendar.datToDat.Value = New Date(2028, 12, 31)
        Assert.Equal({"Cake.ConDat"}, Sources(calendar))

        ' The default instances are cleared again so that later tests do not reuse these forms.
        WEDDINGPLANNERS.My.MyProject.Forms.frmCake = Nothing
        WEDDINGPLANNERS.My.MyProject.Forms.frmCountdownCalendar = Nothing
    End Sub

    ''' <summary>The countdown keys of the calendar's grid lines, top to bottom.</summary>
    Private Shared Function Sources(calendar As frmCountdownCalendar) As String()
        ' Column 3 of each grid line holds the countdown key, such as "Cake.ConDat". The add-row
        ' is skipped.
        Return calendar.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells(3).Value)).ToArray()
    End Function

End Class
