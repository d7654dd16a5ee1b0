Imports WEDDINGPLANNERS

''' <summary>The client's checklists, opened from the client menu.</summary>
Public Class ChecklistTests

    ''' <summary>
    ''' Seeds three tasks of the client checklist "Our list", each marked N (not complete), with
    ''' PlanDat bound as a Date value.
    ''' </summary>
    Private Shared Sub OurList()
        For Each line In {({"Book the venue", "12 months"}), ({"Order the cake", "3 months"}), ({"Collect the dress", "1 week"})}
            TestDb.Execute(gsDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime, PlanDat, PlanCom) VALUES (?, ?, ?, ?, 'N')", "Our list", line(0), line(1), New Date(1980, 1, 1))
        Next
    End Sub

    ''' <summary>
    ''' Rows with an empty task are skipped and the rest are sorted by task, each as
    ''' PlanNam|PlanTask|PlanTime|PlanCom. A null PlanCom shows as empty.
    ''' </summary>
    Private Shared Function Lines() As String()
        Return TestDb.Query(gsDBFile, "SELECT * FROM Checklist WHERE PlanTask <> '' ORDER BY PlanTask").Rows.Cast(Of DataRow)().
            Select(Function(r) r("PlanNam").ToString() & "|" & r("PlanTask").ToString() & "|" & r("PlanTime").ToString() & "|" & r("PlanCom").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub ACompanyChecklistIsImportedIntoANewChecklist()
        ' The company checklist "Standard" is seeded in the control database, and the client has
        ' no checklist yet.
        Dim checklist = ClientScreens.Open(Of frmChecklist)(
            Sub()
                TestDb.Execute(gsCtrlDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime) VALUES (?, ?, ?)", "Standard", "Book the venue", "12 months")
                TestDb.Execute(gsCtrlDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime) VALUES (?, ?, ?)", "Standard", "Order the cake", "3 months")
            End Sub)
        Ui.Click(checklist.btnAdd)
        checklist.txtReminder.Text = "Our list"
        Ui.Click(checklist.btnSavePlan)
        ' The newly saved "Our list" is the first entry offered, and is chosen before editing.
        checklist.cboPlan.SelectedIndex = 0
        ClientScreens.ClickAt(checklist.btnUpdate)
        Ui.Click(checklist.btnImport)
        checklist.cboImpChk.SelectedIndex = 0
        Ui.Click(checklist.btnImpChkk)

        Assert.True(checklist.pnlDayPlanner.Visible)
        ' The new row and lines without a task are skipped. The tasks are sorted so that grid
        ' order does not matter.
        Assert.Equal({"Book the venue", "Order the cake"}, checklist.DataGridView1.Rows.Cast(Of DataGridViewRow)().
            Where(Function(r) Not r.IsNewRow AndAlso Not IsDBNull(r.Cells(1).Value)).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(t) t).ToArray())
        ClientScreens.ClickAt(checklist.btnSaver)
        ' Imported lines are saved under the new checklist's name, with their times and PlanCom N.
        Assert.Equal({"Our list|Book the venue|12 months|N", "Our list|Order the cake|3 months|N"}, Lines())
    End Sub

    <Fact>
    Public Sub LinesAreAddedEditedDeletedMarkedCompleteAndSaved()
        Dim checklist = ClientScreens.Open(Of frmChecklist)(AddressOf OurList)
        checklist.cboPlan.SelectedIndex = 0
        ClientScreens.ClickAt(checklist.btnUpdate)
        Dim grid = checklist.DataGridView1
        ' Each task is looked up afresh, as line indices shift once a line is deleted.
        Dim row = Function(task As String) grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = task).Index
        ClientScreens.Type(grid, row("Book the venue"), 1, "Book the church")
        ' btnDeleteLine removes the line that holds the current cell.
        grid.CurrentCell = grid.Rows(row("Collect the dress")).Cells(1)
        ClientScreens.ClickAt(checklist.btnDeleteLine)
        ' Double-clicking column 4 marks the task complete, saved as Y.
        ClientScreens.DoubleClickCell(grid, row("Order the cake"), 4)
        ClientScreens.Type(grid, grid.NewRowIndex, 1, "Buy the rings")
        ' Typing in the new row starts a line and leaves the current cell on it, so the time goes
        ' onto that same line.
        ClientScreens.Type(grid, grid.CurrentCell.RowIndex, 2, "2 months")
        ClientScreens.ClickAt(checklist.btnSaver)

        Assert.True(Ui.Said("Data saved successfully"))
        ' The added line has an empty PlanCom because nothing set it, and the deleted task is
        ' gone.
        Assert.Equal({"Our list|Book the church|12 months|N", "Our list|Buy the rings|2 months|", "Our list|Order the cake|3 months|Y"}, Lines())
    End Sub

    <Fact>
    Public Sub PrintSavesAndPreviewsTheChosenChecklist()
        Dim checklist = ClientScreens.Open(Of frmChecklist)(AddressOf OurList)
        checklist.cboPlan.SelectedIndex = 0
        ClientScreens.ClickAt(checklist.btnUpdate)
        ClientScreens.Type(checklist.DataGridView1, 0, 1, "Book the church")
        ' btnBack cancels the edit, so the renamed task must not reach the database.
        ClientScreens.ClickAt(checklist.btnBack)    'Cancel
        Ui.Click(checklist.btnPrint)

        Dim shown = ToDo.Previews().Single()
        Assert.Contains("Report: " & gsReportPath & "\checklist.rpt", shown)
        Assert.Contains("Selection formula: {Checklist.PlanNam} = ""Our list""", shown)
        Assert.Contains("Database: " & gsDBFile, shown)
        ' All three original tasks are unchanged, so the cancelled rename was discarded before
        ' printing.
        Assert.Equal({"Book the venue", "Collect the dress", "Order the cake"}, Lines().Select(Function(l) l.Split("|"c)(1)))
    End Sub

End Class
