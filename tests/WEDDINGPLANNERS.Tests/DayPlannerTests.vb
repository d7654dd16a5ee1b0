Imports WEDDINGPLANNERS

''' <summary>The day planner, opened from the client menu.</summary>
Public Class DayPlannerTests

    ''' <summary>
    ''' One plan line with the name, time and task that the print test selects on.
    ''' </summary>
    Private Shared Sub OnePlan()
        TestDb.Execute(gsDBFile, "INSERT INTO Plan (PlanNam, PlanTime, PlanTask) VALUES (?, ?, ?)", "Wedding day", "10:00", "Hair and makeup")
    End Sub

    ''' <summary>
    ''' Each saved plan line is returned as name|time|task. The lines are ordered by PlanTime as
    ''' text, so "10:00" sorts before "14:00" and "14:00" before "19:00".
    ''' </summary>
    Private Shared Function Lines() As String()
        Return TestDb.Query(gsDBFile, "SELECT * FROM Plan ORDER BY PlanTime").Rows.Cast(Of DataRow)().
            Select(Function(r) r("PlanNam").ToString() & "|" & r("PlanTime").ToString() & "|" & r("PlanTask").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub APlanIsAddedChosenAndItsLinesEditedAndSaved()
        Dim planner = ClientScreens.Open(Of frmDayPlanner)()
        ' Adding a plan takes its name from txtReminder. Once btnSavePlan is clicked, the plan
        ' appears in cboPlan, and choosing it loads its (empty) lines.
        Ui.Click(planner.btnAdd)
        planner.txtReminder.Text = "Wedding day"
        Ui.Click(planner.btnSavePlan)
        planner.cboPlan.SelectedIndex = 0

        ClientScreens.ClickAt(planner.btnUpdate)
        ' Only the time and task columns are typed in. The saved lines still carry "Wedding day",
        ' so the plan name comes from the chosen plan.
        ClientScreens.Type(planner.DataGridView1, 0, 1, "10:00")
        ClientScreens.Type(planner.DataGridView1, 0, 2, "Hair and makeup")
        ClientScreens.Type(planner.DataGridView1, 1, 1, "14:00")
        ClientScreens.Type(planner.DataGridView1, 1, 2, "Ceremony")
        ClientScreens.ClickAt(planner.btnSaver)

        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Equal({"Wedding day|10:00|Hair and makeup", "Wedding day|14:00|Ceremony"}, Lines())
    End Sub

    <Fact>
    Public Sub ADeletedLineAndADeletedPlanAreGone()
        Dim planner = ClientScreens.Open(Of frmDayPlanner)(
            Sub()
                OnePlan()
                TestDb.Execute(gsDBFile, "INSERT INTO Plan (PlanNam, PlanTime, PlanTask) VALUES (?, ?, ?)", "Wedding day", "14:00", "Ceremony")
                TestDb.Execute(gsDBFile, "INSERT INTO Plan (PlanNam, PlanTime, PlanTask) VALUES (?, ?, ?)", "Wedding day", "19:00", "First dance")
            End Sub)
        planner.cboPlan.SelectedIndex = 0
        ClientScreens.ClickAt(planner.btnUpdate)
        ' Row 1 is the 14:00 "Ceremony" line. The expected result keeps the 10:00 and 19:00 lines.
        planner.DataGridView1.CurrentCell = planner.DataGridView1.Rows(1).Cells(1)
        ClientScreens.ClickAt(planner.btnDeleteLine)
        ClientScreens.ClickAt(planner.btnSaver)
        Assert.Equal({"Wedding day|10:00|Hair and makeup", "Wedding day|19:00|First dance"}, Lines())

        planner.cboPlan.SelectedIndex = 0
        ' btnDelete removes the whole chosen plan: no Plan rows remain, and cboPlan is left empty.
        Ui.Click(planner.btnDelete)
        Assert.Empty(Lines())
        Assert.Equal(0, planner.cboPlan.Items.Count)
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheChosenPlan()
        Dim planner = ClientScreens.Open(Of frmDayPlanner)(AddressOf OnePlan)
        planner.cboPlan.SelectedIndex = 0
        Ui.Click(planner.btnPrint)

        Dim shown = ToDo.Previews().Single()
        Assert.Contains("Report: " & gsReportPath & "\day.rpt", shown)
        ' The report is restricted to the chosen plan by its name.
        Assert.Contains("Selection formula: {Plan.PlanNam} = ""Wedding day""", shown)
        Assert.Contains("Database: " & gsDBFile, shown)
    End Sub

End Class
