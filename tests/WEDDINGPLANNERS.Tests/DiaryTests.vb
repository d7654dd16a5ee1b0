Imports WEDDINGPLANNERS

''' <summary>The planner's diary (frmDiary, control database), opened from the company menu.</summary>
Public Class DiaryTests

    Private Shared Function Open(Optional prepare As Action = Nothing) As frmDiary
        Return Company.Open(Of frmDiary)(Function(m) m.btnDry, prepare)
    End Function

    Private Shared Sub Entry(dat As Date, name As String, task As String)
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Diary (DryDat, DryNam, DryTask, DryNotes) VALUES (?, ?, ?, '')", dat, name, task)
    End Sub

    Private Shared Function Tasks(f As frmDiary) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(3).Value)).ToArray()
    End Function

    Private Shared Function Rows() As String()
        Return TestDb.Query(gsCtrlDBFile, "SELECT DryDat, DryNam, DryTask, DryNotes FROM Diary ORDER BY DryID").Rows.Cast(Of DataRow)().
            Select(Function(r) CDate(r(0)).ToString("dd/MM/yyyy") & "|" & String.Join("|", r.ItemArray.Skip(1))).ToArray()
    End Function

    <Fact>
    Public Sub EntriesAreAddedForTheCompanyAndAClientEditedAndDeleted()
        Dim f = Open(Sub() TestDb.NewClient("Anna", "Ben"))
        Assert.Equal({"Company", "Anna & Ben"}, f.cboDryNam.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
        Ui.Click(f.btnAdd)
        Assert.True(f.pnlRemMnt.Visible)
        f.datDryDat.Value = New Date(2030, 5, 2)
        Company.Choose(f.cboDryNam, "Company")
        f.txtDryTask.Text = "Wedding fair"
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Ui.Click(f.btnAdd)
        f.datDryDat.Value = New Date(2030, 4, 20)
        Company.Choose(f.cboDryNam, "Anna & Ben")
        f.txtDryTask.Text = "Venue visit"
        f.txtDryNotes.Text = "Bring the deposit"
        Ui.Click(f.btnSave)
        Assert.Equal({"02/05/2030|Company|Wedding fair|", "20/04/2030|Anna & Ben|Venue visit|Bring the deposit"}, Rows())
        Assert.True(f.pnlReminders.Visible)
        Assert.Equal({"Venue visit", "Wedding fair"}, Tasks(f))

        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(1)
        Ui.Click(f.btnEdi)
        Assert.Equal("Company", f.cboDryNam.Text)
        Assert.Equal("Wedding fair", f.txtDryTask.Text)
        f.txtDryTask.Text = "Wedding fair at the Hall"
        Ui.Click(f.btnSave)
        Assert.Equal({"02/05/2030|Company|Wedding fair at the Hall|", "20/04/2030|Anna & Ben|Venue visit|Bring the deposit"}, Rows())

        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(1)
        Ui.Click(f.btnDel)
        Assert.True(Ui.Said("Are you sure you wish to delete this Diary Entry?"))
        Assert.Equal({"02/05/2030|Company|Wedding fair at the Hall|"}, Rows())
        Assert.Equal({"Wedding fair at the Hall"}, Tasks(f))
    End Sub

    <Fact>
    Public Sub TheListShowsTheChosenPeriodAndPrintsIt()
        Dim f = Open(Sub()
                         Entry(Today.AddDays(-3), "Company", "Past")
                         Entry(Today.AddDays(2), "Company", "Soon")
                         Entry(New Date(2040, 6, 1), "Company", "Later")
                     End Sub)
        Assert.Equal({"Past", "Soon", "Later"}, Tasks(f))
        f.optTodayOn.Checked = True
        Assert.Equal({"Soon", "Later"}, Tasks(f))
        f.optDatBet.Checked = True
        f.datFromDat.Value = Today.AddDays(-5)
        f.datToDat.Value = Today.AddDays(5)
        Assert.Equal({"Past", "Soon"}, Tasks(f))
        Ui.Click(f.btnPrintMonth)
        Assert.EndsWith("diaryent.rpt" & vbNewLine & "Selection formula: {Diary.DryDat} >= cdate(""" & f.datFromDat.Text & """) and {Diary.DryDat} <= cdate(""" & f.datToDat.Text & """)" & vbNewLine & "Database: " & gsCtrlDBFile,
                        Assert.Single(ToDo.Previews()))

        Ui.Click(f.btnReports)
        Assert.True(f.pnlReminderReports.Visible)
        Ui.Click(f.btnPrint)
        f.radWeek2.Checked = True
        Ui.Click(f.btnPrint)
        Assert.Equal({"diaryent.rpt", "diary.rpt", "diary2.rpt"}, ToDo.Previews().Select(Function(p) IO.Path.GetFileName(p.Split(CChar(vbCr))(0))))
    End Sub

    <Fact>
    Public Sub AnEntrysReminderPopsUpFromTheCompanyMenuWhenDue()
        Dim f = Open()
        Ui.Click(f.btnAdd)
        Company.Choose(f.cboDryNam, "Company")
        f.txtDryTask.Text = "Ring the florist"
        f.chkCreRem.Checked = True
        Ui.Click(f.btnSave)
        Dim remind = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Remind").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"Company - Ring the florist", "Y"}, {remind("Txt"), remind("Start")})
        Assert.Equal(Today, CDate(remind("Dat")))

        Ui.Click(f.btnMainMenu)
        Ui.Click(Session.Menu.btnBack5)
        Assert.Empty(Session.Reminders)
        Ui.Click(Session.Menu.Button2)
        Assert.Equal({"Company - Ring the florist"}, Session.Reminders)
        Assert.True(Session.Menu.pnlCpyMenu.Visible)
    End Sub

End Class
