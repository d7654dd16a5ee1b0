Imports WEDDINGPLANNERS

''' <summary>The company's checklist templates (frmChecklistCompany, control database), opened from the company menu.</summary>
Public Class CompanyChecklistTests
    Inherits CompanyScreenTests

    Private Shared Function Open(Optional prepare As Action = Nothing) As frmChecklistCompany
        ' The optional action runs after sign-in and before the menu entry is clicked, so seeded
        ' rows are already in the control database when the screen loads.
        Return Company.Open(Of frmChecklistCompany)(Function(m) m.btnChk, prepare)
    End Function

    Private Shared Function Lines(db As String) As String()
        ' Sorts by name, then by time as text, and joins each row's three values with |. A null
        ' task or time joins as empty, so a template with no lines reads Summer||.
        Return TestDb.Query(db, "SELECT PlanNam, PlanTask, PlanTime FROM Checklist ORDER BY PlanNam, PlanTime").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>Type a line's task and time into a row of the grid.</summary>
    Private Shared Sub Line(g As DataGridView, row As Integer, task As String, time As String)
        ' Column 1 holds the task and column 2 the time.
        ClientScreens.Type(g, row, 1, task)
        ClientScreens.Type(g, row, 2, time)
    End Sub

    <Fact>
    Public Sub ATemplateIsAddedWithItsLines()
        Dim f = Open()
        ' Add opens the template panel. Saving the name alone stores one Checklist row with no
        ' task or time.
        Ui.Click(f.btnAdd)
        Assert.True(f.pnlPlanMnt.Visible)
        f.txtReminder.Text = "Summer"
        Ui.Click(f.btnSavePlan)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.True(f.pnlDayPlanner.Visible)
        Assert.Equal({"Summer||"}, Lines(gsCtrlDBFile))

        ' Picking the template and clicking Update lets lines be typed, and saving stores each
        ' line as its own row under the template name.
        Company.Choose(f.cboPlan, "Summer")
        Ui.Click(f.btnUpdate)
        Line(f.DataGridView1, 0, "Book the venue", "12 months")
        Line(f.DataGridView1, 1, "Order flowers", "6 months")
        Ui.Messages.Clear()
        Ui.Click(f.btnSaver)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Equal({"Summer|Book the venue|12 months", "Summer|Order flowers|6 months"}, Lines(gsCtrlDBFile))
    End Sub

    <Fact>
    Public Sub LinesAreEditedAndDeletedAndATemplateDeleted()
        Dim f = Open(Sub() TestDb.Execute(gsCtrlDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime) VALUES ('Summer', 'Book the venue', '12 months'), ('Summer', 'Order flowers', '6 months'), ('Winter', 'Buy gloves', '1 month')"))
        Company.Choose(f.cboPlan, "Summer")
        ' Only the picked template's lines are listed; the blank new row is left out.
        Assert.Equal({"Book the venue", "Order flowers"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)))
        Ui.Click(f.btnUpdate)
        Assert.False(f.cboPlan.Enabled)    'no other checklist is picked mid-edit
        ' The second line is changed in place, and the other template's row is untouched.
        Line(f.DataGridView1, 1, "Order the flowers", "5 months")
        Ui.Click(f.btnSaver)
        Assert.True(f.cboPlan.Enabled)
        ' Times sort as text, so 12 months comes before 5 months or 6 months.
        Assert.Equal({"Summer|Book the venue|12 months", "Summer|Order the flowers|5 months", "Winter|Buy gloves|1 month"}, Lines(gsCtrlDBFile))

        Company.Choose(f.cboPlan, "Summer")
        Ui.Click(f.btnUpdate)
        ' The first line is selected and Delete Line asks for confirmation; the removal is checked
        ' after Save.
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(1)
        Ui.Click(f.btnDeleteLine)
        Assert.True(Ui.Said("Are you sure you wish to delete the current line?"))
        Ui.Click(f.btnSaver)
        Assert.Equal({"Summer|Order the flowers|5 months", "Winter|Buy gloves|1 month"}, Lines(gsCtrlDBFile))

        Company.Choose(f.cboPlan, "Summer")
        ' Deleting the template removes every row with its name and drops it from the combo's
        ' list.
        Ui.Click(f.btnDelete)
        Assert.True(Ui.Said("Are you sure you wish to delete this Checklist?"))
        Assert.Equal({"Winter|Buy gloves|1 month"}, Lines(gsCtrlDBFile))
        Assert.Equal({"Winter"}, f.cboPlan.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("PlanNam"))))
    End Sub

    <Fact>
    Public Sub TheClientsChecklistImportsATemplate()
        ' Templates live in the control database, while gsDBFile holds the client's own checklist.
        Session.OpenClient()
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime) VALUES ('Summer', 'Book the venue', '12 months'), ('Summer', 'Order flowers', '6 months'), ('Winter', 'Buy gloves', '1 month')")
        TestDb.Execute(gsDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime) VALUES ('Ours', 'Choose the rings', '9 months')")
        Session.Click(Session.Menu.lblChecklist)
        Dim f = WEDDINGPLANNERS.My.MyProject.Forms.frmChecklist
        Company.Choose(f.cboPlan, "Ours")
        Ui.Click(f.btnUpdate)
        ' Import is offered while the client's list is being updated. The chosen template's lines
        ' are copied under the client's list name, Ours, next to its own line.
        Ui.Click(f.btnImport)
        Assert.True(f.pnlImpChk.Visible)
        Company.Choose(f.cboImpChk, "Summer")
        Ui.Click(f.btnImpChkk)
        Assert.True(Ui.Said("Are you sure you wish to import this Checklist?"))
        ' In text order of time the imported lines come first, 12 months then 6 months, then the
        ' client's 9 months line, and the grid shows the same order.
        Assert.Equal({"Ours|Book the venue|12 months", "Ours|Order flowers|6 months", "Ours|Choose the rings|9 months"}, Lines(gsDBFile))
        Assert.Equal({"Book the venue", "Order flowers", "Choose the rings"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)))
    End Sub

End Class
