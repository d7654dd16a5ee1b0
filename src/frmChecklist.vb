Public Class frmChecklist
    ''' <summary>
    ''' This stays True while cboPlan is being rebound, because setting DataSource and SelectedIndex
    ''' raise SelectedValueChanged. The handler calls DisplayData only when this is False.
    ''' </summary>
    Public mbLoading As Boolean = True
    Public mMode As String

    Private Sub frmChecklist_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbNewLine & "Wedding of " & gsBride & " and " & gsGroom
        'Flashes (text) Bride and Groom's Names at the top of the form.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
            'This code will flash "Bride and Groom's Names" at the screen when the customer's name has
            'been populated at the Login screen.

        Else
            ' The date and days-to-go figure are added only when gsWeddingDate is not empty.
            lblBrideGroom.Text = lblBrideGroom.Text & vbNewLine & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
            'This code will flash "Bride and Groom's Names" and the controller's date when the controller's date
            'has been populated at the Daysetting screen.

        End If
    End Sub

    Private Sub frmChecklist_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'When you exit out of this form, this code will be run.

        Dim iRepJob As Integer

        'This code displays a message giving the user the option of ending
        'the application or not. It also gives a title to the message box.
        iRepJob = MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbNewLine & "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If iRepJob = DialogResult.No Then
            ' Cancelling keeps the form open. On Yes, End stops the whole application at once.
            e.Cancel = True
            'This code closes the form if user answers that they do want to close the form.
        ElseIf iRepJob = DialogResult.Yes Then
            End
        End If
    End Sub
    Private Sub frmChecklist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim ssql As String

        Dim sConStr As String
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ' A checklist has no table of its own; it is the set of Checklist rows sharing a PlanNam,
        ' so DISTINCT gives one entry per checklist.
        ssql = "SELECT distinct PlanNam FROM Checklist;"
        DataAdapter = New OleDb.OleDbDataAdapter(ssql, sConStr)

        Dim DataTable As New DataTable
        DataAdapter.Fill(DataTable)
        ' Populates the Plan Name combo box with data from table Checklist.

        cboPlan.DataSource = DataTable
        ' Combo box named cboPlan is bound to the table Checklist.

        cboPlan.DisplayMember = "PlanNam"
        ' Checklist name is the column displayed in the combo box of cboPlan.

        cboPlan.ValueMember = "PlanNam"
        ' Checklist name is the column phrase selected in the combo box of cboPlan.      

        cboPlan.SelectedIndex = -1
        ' No value is selected in the combo box of cboPlan when the form loads.

        'Repeat of the above five items so that everything is set up for importing checklists
        Dim DataAdapter1 As OleDb.OleDbDataAdapter
        Dim ssql1 As String

        Dim sConStr1 As String
        ' Same query against gsCtrlDBFile rather than gsDBFile. Imports read from this file and
        ' write into gsDBFile.
        sConStr1 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ssql1 = "SELECT distinct PlanNam FROM Checklist;"
        DataAdapter1 = New OleDb.OleDbDataAdapter(ssql1, sConStr1)

        Dim DataTable1 As New DataTable
        DataAdapter1.Fill(DataTable1)

        cboImpChk.DataSource = DataTable1

        cboImpChk.DisplayMember = "PlanNam"

        cboImpChk.ValueMember = "PlanNam"

        cboImpChk.SelectedIndex = -1

        ' Cleared only after both combo boxes are bound and set to no selection, so the binding
        ' does not load a checklist into the grid.
        mbLoading = False

        ' Only the form's direct children are visited, which here are all panels. Labels and
        ' buttons inside those panels keep their designer colours.
        BackColor = Color.FromArgb(255, 240, 245)
        Dim oControl As Control
        For Each oControl In Controls
            If TypeOf oControl Is Label Then oControl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf oControl Is Panel Then oControl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf oControl Is Button Then oControl.BackColor = Color.FromArgb(194, 194, 194)
        Next

    End Sub

    Private Sub DisplayData()

        'This extracts the data of the selected Checklist from the Checklist table and populates
        'the grid.

        DataGridView1.Columns.Clear()

        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim ssql As String
        Dim sConStr As String
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ' The column order of this SELECT fixes the grid indices used throughout the form: 0 name,
        ' 1 task, 2 time, 3 date, 4 complete. The Cells and ColumnIndex checks in sbSaveData and
        ' in the grid events rely on it.
        ssql = "SELECT PlanNam, PlanTask, PlanTime, PlanDat, PlanCom FROM Checklist WHERE PlanNam = ? ORDER BY PlanTime"
        DataAdapter = New OleDb.OleDbDataAdapter(ssql, sConStr)
        DataAdapter.SelectCommand.Parameters.AddWithValue("?", cboPlan.Text)
        Dim DataTable As New DataTable
        mMode = ""

        DataAdapter.Fill(DataTable)
        ' Populates the grid.

        If DataTable.Rows.Count <> 0 Then
            ' Column setup runs only when rows came back. With none, the grid has no columns after
            ' the Clear above, and Columns(n) would not exist.
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            'The above code stops the grid autosizing the columns.
            DataGridView1.DataSource = DataTable
            'This code populates the grid with the data extracted by DataAdaptor.
            DataGridView1.Columns(0).HeaderText = "PlanNam"
            DataGridView1.Columns(1).HeaderText = "Task"
            DataGridView1.Columns(2).HeaderText = "Time before the wedding date"
            DataGridView1.Columns(3).HeaderText = "Date"
            DataGridView1.Columns(4).HeaderText = "Complete"

            ' The above code gives the column heading names.

            DataGridView1.Columns(1).Width = 443
            DataGridView1.Columns(2).Width = 210
            DataGridView1.Columns(3).Width = 120
            DataGridView1.Columns(4).Width = 120
            ' The above code set the width of the column.

            DataGridView1.Columns(0).ReadOnly = True
            ' PlanNam is hidden; sbSaveData takes the name from cboPlan rather than from this
            ' column.
            DataGridView1.Columns(0).Visible = False
            ' Make this column read only and invisible.
            DataGridView1.Columns(1).ReadOnly = False
            'The above code makes this column NOT read only.
            DataGridView1.Columns(2).ReadOnly = False
            'The above code makes this column NOT read only.
            DataGridView1.Columns(3).ReadOnly = False
            'The above code makes this column NOT read only.
            DataGridView1.Columns(4).ReadOnly = True
            'The above code makes this column read only.
        End If
        ' The grid becomes editable only after Update is pressed.
        DataGridView1.ReadOnly = True
        'The above code makes the DataGridView read only.
        DataGridView1.Font = New Font("Arial", 10)
    End Sub
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click

        'Closes this form and shows the Main Menu when the Main Menu button is clicked.
        'Code ensures that the Main Menu opens at the same location as this one.

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mMode = "ADD"

        txtReminder.Text = ""

        pnlPlanMnt.Visible = True
        ' Displays the panel named pnlPlanMnt.

        pnlPlanMnt.BringToFront()
        ' Panel named pnlPlanMnt is brought to the front.

        pnlDayPlanner.Visible = False
        ' Hide the panel named pnlDayPlanner.

    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        mMode = ""

        pnlDayPlanner.Visible = True
        ' Displays the panel named pnlDayPlanner.

        pnlDayPlanner.BringToFront()
        ' Panel named pnlDayPlanner is brought to the front.

        pnlPlanMnt.Visible = False
        ' Hide the panel named pnlPlanMnt.

    End Sub

    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        'Closes this form and shows the Main Menu when the Main Menu button is clicked.
        'Code ensures that the Main Menu opens at the same location as this one.

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picBoxHELP.Click
        'This is the code that loads a the form's Help file in HTML format
        If pnlPlanMnt.Visible = True Then
            'When this is executed it goes to the topic called clicheckadd in the .hmtl
            ' table of contents.
            HelpProvider1.HelpNamespace = gsHelpFile
            ' The topic follows the first visible panel, checked in this order.
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clicheckadd.htm")
        ElseIf pnlImpChk.Visible = True Then
            'When this is executed it goes to the topic called clicheckimp.hmtl in the 
            'table of contents.
            HelpProvider1.HelpNamespace = gsHelpFile
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clicheckimp.htm")
        ElseIf pnlDayPlanner.Visible = True Then
            'When this is executed it goes to the topic called clicheck.hmtl in the table of contents.
            HelpProvider1.HelpNamespace = gsHelpFile
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clicheck.htm")
        End If


    End Sub


    Private Sub cboPlan_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlan.SelectedValueChanged
        ' Skips the events raised while the combo box is being rebound.
        If mbLoading = False Then
            DisplayData()
            'Calls the sub DisplayData which displays data relating to the selection made in cboPlan.
        End If
    End Sub

    Private Sub btnSavePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePlan.Click

        'This is the code controls the saving of an ADDD record into the Checklist table.
        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim ssql As String

        Dim command As OleDb.OleDbCommand
        Dim Command1 As New OleDb.OleDbCommand
        Dim objConn As Object
        objConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")
        ' The new checklist is stored as a single row with only PlanNam set, which is enough for
        ' it to appear in the DISTINCT list.
        ssql = "INSERT INTO Checklist (PlanNam) VALUES (?);"

        command = New OleDb.OleDbCommand(ssql, objConn)
        ' objConn is declared Object, so open and Close are late-bound calls.
        objConn.open()
        'This order is given to open the database called in the variable objConn (connection string).

        Command1 = New OleDb.OleDbCommand(ssql, objConn)
        ' OLE DB parameters are positional. The "?" name is ignored, so the order of the
        ' AddWithValue calls must match the placeholders.
        Command1.Parameters.AddWithValue("?", txtReminder.Text)
        Command1.ExecuteNonQuery()
        objConn.Close()
        'This closes the connection that was opened above.

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        'A message appears to let the user know that the database was saved.

        mMode = ""
        pnlDayPlanner.Visible = True
        ' Displays the panel named pnlDayPlanner.

        pnlDayPlanner.BringToFront()
        ' Panel named pnlDayPlanner is brought to the front.

        pnlPlanMnt.Visible = False
        ' Hide the panel named pnlPlanMnt.

        mbLoading = True
        ' When the screen has finished loading, mbloading is changed from True to False.

        Dim sConStr As String
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ssql = "SELECT distinct PlanNam FROM Checklist;"
        DataAdapter = New OleDb.OleDbDataAdapter(ssql, sConStr)

        Dim DataTable As New DataTable
        DataAdapter.Fill(DataTable)
        ' Populates the Plan Name combo box with data from table Checklist.

        cboPlan.DataSource = DataTable
        ' Combo box named cboPlan is bound to the table Checklist.

        cboPlan.DisplayMember = "PlanNam"
        ' Checklist name is the column displayed in the combo box of cboPlan.

        cboPlan.ValueMember = "PlanNam"
        ' Plan Name is the column phrase selected in the combo box of cboPlan.

        cboPlan.SelectedIndex = -1
        ' No value is selected in the combo box of cboPlan when the form loads.

        DataGridView1.Columns.Clear()
        ' Set back only after the combo box is rebound and cleared, as in Load.
        mbLoading = False
        mMode = ""
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'This is the code controls the deleting of an existing record from the Checklist table.
        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim ssql As String
        Dim iRepJob As Integer
        ' Text is "" while SelectedIndex is -1.
        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Checklist first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If
        'This code displays a message giving the user the option of deleting
        'the Checklist selected or not. It also gives a title to the message box.
        iRepJob = MessageBox.Show("Are you sure you wish to delete this Checklist?" & vbNewLine & "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If iRepJob = DialogResult.No Then
            Exit Sub
        End If

        Dim command As OleDb.OleDbCommand
        Dim Command1 As New OleDb.OleDbCommand
        Dim objConn As Object
        objConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")
        'This opens the connection to the relevant database.
        ssql = "DELETE * FROM Checklist WHERE PlanNam = ?"
        'This deletes all records of the selected Checklist.
        command = New OleDb.OleDbCommand(ssql, objConn)
        'This order is given to open the database called in the variable objConn (connection string).

        objConn.open()

        Command1 = New OleDb.OleDbCommand(ssql, objConn)
        Command1.Parameters.AddWithValue("?", cboPlan.Text)
        Command1.ExecuteNonQuery()
        objConn.Close()

        ' Set before rebinding cboPlan so the SelectedValueChanged events it raises do not call
        ' DisplayData.
        mbLoading = True


        Dim sConStr As String
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ssql = "SELECT distinct PlanNam FROM Checklist;"
        DataAdapter = New OleDb.OleDbDataAdapter(ssql, sConStr)

        Dim DataTable As New DataTable
        DataAdapter.Fill(DataTable)
        ' Populates the Plan Name combo box with data from table Checklist.

        cboPlan.DataSource = DataTable
        ' Combo box named cboPlan is bound to the table Checklist.

        cboPlan.DisplayMember = "PlanNam"
        ' Checklist name is the column displayed in the combo box of cboPlan.

        cboPlan.ValueMember = "PlanNam"
        ' Checklist name is the column phrase selected in the combo box of cboPlan.      

        cboPlan.SelectedIndex = -1
        ' No value is selected in the combo box of cboPlan when the form loads.

        DataGridView1.Columns.Clear()
        mbLoading = False
        mMode = ""


    End Sub
    ''' <summary>
    ''' Replaces the whole checklist with what the grid holds. All its rows are deleted first, then
    ''' each grid row is inserted again. It ends by rebinding cboPlan with no selection and clearing
    ''' the grid, so any caller that needs cboPlan.Text must read it before calling.
    ''' </summary>
    Sub sbSaveData()

        'This subroutine is called when the user saves the grid and when the print button is clicked.
        'New records are inserted and deleted others according to data in the gird.

        Dim command As OleDb.OleDbCommand
        Dim Command1 As New OleDb.OleDbCommand
        Dim objConn As Object

        objConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")
        'This opens the connection to the relevant database.

        Dim ssql As String
        ' The delete and each insert open and close their own connection, with no transaction
        ' around them. Between this delete and the end of the loop, the grid holds the only copy
        ' of this checklist's rows.
        ssql = "DELETE * FROM Checklist WHERE PlanNam = ?"
        'This deletes all records of the selected Checklist.

        command = New OleDb.OleDbCommand(ssql, objConn)
        'This order is given to open the database called in the variable objConn (connection string).

        objConn.Open()

        Command1 = New OleDb.OleDbCommand(ssql, objConn)
        Command1.Parameters.AddWithValue("?", cboPlan.Text)
        Command1.ExecuteNonQuery()
        objConn.Close()

        'This code sorts the grid by the first column, in ascending order.
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' Row index kept alongside the For Each. Rows are read through DataGridView1.Rows(iDate)
        ' rather than Row, so it must go up by exactly one per pass.
        Dim iDate As Decimal
        iDate = 0

        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim Row As DataGridViewRow
        For Each Row In DataGridView1.Rows

            Dim xSQL As String
            Dim xPlanNam As String
            Dim xPlanTask As String
            Dim xPlanTime As String
            Dim xPlanDat As String
            Dim xPlanCom As String

            'The checklist name is moved into the variable.
            xPlanNam = cboPlan.Text
            ' Rows whose task is DBNull are skipped, including the name-only row written when a
            ' checklist is added. The grid's blank new-entry row holds Nothing, which VB compares
            ' equal to "", so the time and task check below skips it too.
            If Convert.IsDBNull(DataGridView1.Rows(Convert.ToInt32(iDate)).Cells(1).Value) = False Then
                xPlanTime = Convert.ToString(DataGridView1.Rows(Convert.ToInt32(iDate)).Cells(2).Value)
                'This puts the value of the planned time from the grid into the variable.
                xPlanTask = DataGridView1.Rows(Convert.ToInt32(iDate)).Cells(1).Value
                'This puts the value of the planned task from the grid into the variable.
                xPlanDat = Convert.ToString(DataGridView1.Rows(Convert.ToInt32(iDate)).Cells(3).Value)
                'This puts the value of the planned date from the grid into the variable. 

                If xPlanDat = "" Then
                    ' A blank date is stored as this placeholder; CellFormatting shows it as blank
                    ' again.
                    xPlanDat = "01/01/1980"
                End If

                xPlanCom = Convert.ToString(DataGridView1.Rows(Convert.ToInt32(iDate)).Cells(4).Value)
                'This puts the value of the complete field from the grid into the variable.
                If Not xPlanTime = "" And Not xPlanTask = "" Then
                    'This line uses the above variable in ANOTHER piece of SQL.
                    ssql = "INSERT INTO Checklist (PlanNam, PlanTime, PlanTask, PlanDat, PlanCom) VALUES (?,?,?,?,?)"
                    'This inserts the planned name, time, task, date, and complete fields into the database.
                    command = New OleDb.OleDbCommand(ssql, objConn)
                    'This order is given to open the database called in the variable objConn (connection string).

                    objConn.open()

                    Command1 = New OleDb.OleDbCommand(ssql, objConn)
                    ' Added in the same order as the column list: name, time, task, date,
                    ' complete.
                    Command1.Parameters.AddWithValue("?", xPlanNam)
                    Command1.Parameters.AddWithValue("?", xPlanTime)
                    Command1.Parameters.AddWithValue("?", xPlanTask)
                    Command1.Parameters.AddWithValue("?", xPlanDat)
                    ' A Nothing Complete value is written as an empty string, which the
                    ' double-click toggle leaves unchanged.
                    Command1.Parameters.AddWithValue("?", If(xPlanCom, ""))
                    Command1.ExecuteNonQuery()
                    objConn.Close()
                End If
            End If
            iDate = iDate + 1
            'Every time the system goes around this section of code, it adds 1 to the variable iDate.
        Next
        ' Set before rebinding cboPlan so the SelectedValueChanged events it raises do not call
        ' DisplayData.
        mbLoading = True


        Dim sConStr As String
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ssql = "SELECT distinct PlanNam FROM Checklist;"
        DataAdapter = New OleDb.OleDbDataAdapter(ssql, sConStr)

        Dim DataTable As New DataTable
        DataAdapter.Fill(DataTable)
        ' Populates the Plan Name combo box with data from table Checklist.

        cboPlan.DataSource = DataTable
        ' Combo box named cboPlan is bound to the table Checklist.

        cboPlan.DisplayMember = "PlanNam"
        ' Checklist name is the column displayed in the combo box of cboPlan.

        cboPlan.ValueMember = "PlanNam"
        ' Plan Name is the column phrase selected in the combo box of cboPlan.

        cboPlan.SelectedIndex = -1
        ' No value is selected in the combo box of cboPlan when the form loads.

        DataGridView1.Columns.Clear()
        mbLoading = False
        mMode = ""
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Prints out the selected Checklist.

        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Checklist", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        ' This must be built before sbSaveData is called, because sbSaveData leaves cboPlan with
        ' no selection and its Text empty.
        gsFormula = "{Checklist.PlanNam} = """ & cboPlan.Text & """"


        sbSaveData()
        'Calls the sub SaveData which saves any changes made in the grid.

        gsReportFile = "checklist.rpt"
        Dim f As New frmPreview()
        f.Show()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Checklist first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        btnSaver.Enabled = True
        btnSaver.Visible = True
        btnImport.Enabled = True
        btnImport.Visible = True
        btnUpdate.Visible = False
        btnUpdate.Enabled = False
        DataGridView1.ReadOnly = False
        ' Complete stays read-only while the rest of the grid is editable; it changes only through
        ' the double-click toggle.
        DataGridView1.Columns(4).ReadOnly = True
        btnMainMenu.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False

        btnDeleteLine.Enabled = True
        btnDeleteLine.Visible = True

        btnPrint.Visible = False
        btnBack.Text = "Cancel"
    End Sub

    ''' <summary>
    ''' After sbSaveData no checklist is selected and the grid is empty, so the user picks the
    ''' checklist again to see it.
    ''' </summary>
    Private Sub btnSaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaver.Click
        sbSaveData()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        btnSaver.Enabled = False
        btnSaver.Visible = False
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        DataGridView1.ReadOnly = True
        btnMainMenu.Enabled = True
        btnAdd.Enabled = True
        btnDelete.Enabled = True

        btnDeleteLine.Enabled = False
        btnDeleteLine.Visible = False
        btnPrint.Visible = True

        btnImport.Enabled = False
        btnImport.Visible = False

        btnBack.Text = "Back"
    End Sub

    Private Sub btnDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLine.Click
        ' The grid keeps a blank new-entry row at the end, so a count of 1 means there are no real
        ' lines.
        If DataGridView1.RowCount <= 1 Then
            MessageBox.Show("There are no entries.  Please add an entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim iRepJob As Integer
        iRepJob = MessageBox.Show("Are you sure you wish to delete the current line?", "Confetti and Cake Professional", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        'This code displays a message giving the user the option of deletg a line or not. 
        If iRepJob = DialogResult.No Then
            Exit Sub
        End If
        ' Removes the line from the grid only. The table changes on the next save, which rewrites
        ' the whole checklist from the grid.
        CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
        'This removes the row from the grid!!!

    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        pnlImpChk.BringToFront()
        pnlImpChk.Visible = True
        pnlDayPlanner.Visible = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pnlDayPlanner.BringToFront()
        pnlDayPlanner.Visible = True
        pnlImpChk.Visible = False
    End Sub

    Private Sub btnImpChkk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImpChkk.Click
        If cboImpChk.Text = "" Then
            MessageBox.Show("Please select a Checklist first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        Dim iRepJob As Integer
        iRepJob = MessageBox.Show("Are you sure you wish to import this Checklist?", "Confetti and Cake Professional", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        'This code displays a message giving the user the option of importing
        'the Checklist selected or not. It also gives a title to the message box.
        If iRepJob = DialogResult.No Then
            Exit Sub
        End If

        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim ssql As String


        Dim sConStr As String
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;"
        ssql = "Select * from Checklist WHERE PlanNam = ?"
        DataAdapter = New OleDb.OleDbDataAdapter(ssql, sConStr)
        DataAdapter.SelectCommand.Parameters.AddWithValue("?", cboImpChk.Text)

        Dim DataTable As New DataTable
        DataAdapter.Fill(DataTable)
        If DataTable.Rows.Count = 0 Then
            MessageBox.Show("There are no Checklist entries.  Please add a Checklist first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim Row As DataRow
        For Each Row In DataTable.Rows
            Dim Command1 As New OleDb.OleDbCommand
            Dim objConn As Object
            objConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")


            Dim Command As OleDb.OleDbCommand

            Dim ssl As String
            ' Imported tasks go into the checklist selected in cboPlan, not under the source name,
            ' with Complete set to 'N' and no date. Rows are appended, so importing the same
            ' checklist twice gives each task twice.
            ssl = "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime, PlanCom) VALUES (?,?,?,'N');"
            Command = New OleDb.OleDbCommand(ssl, objConn)
            objConn.open()
            Command1 = New OleDb.OleDbCommand(ssl, objConn)
            ' cboPlan.Text is set here because Import is only reachable in update mode, which
            ' btnUpdate enters only when a checklist is selected.
            Command1.Parameters.AddWithValue("?", cboPlan.Text)
            Command1.Parameters.AddWithValue("?", Row("PlanTask").ToString)
            Command1.Parameters.AddWithValue("?", Row("PlanTime").ToString)
            Command1.ExecuteNonQuery()
            objConn.Close()
        Next

        ' Reloads from the database, so grid edits not yet saved are replaced by the stored rows
        ' plus the imported ones.
        DisplayData()
        'Calls the sub DisplayData which displays data relating to the selection made in cboPlan.
        pnlDayPlanner.BringToFront()
        pnlDayPlanner.Visible = True

        pnlImpChk.Visible = False
        ' DisplayData sets the grid read-only, but the form is still in update mode, so editing is
        ' switched back on.
        DataGridView1.ReadOnly = False

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        'This is run when a cell double click in the grid.
        If DataGridView1.ReadOnly = True Then
            Exit Sub
        End If
        'This is the code that makes the completed field toggle between Y and N each time th field is
        'double clicked.
        If e.ColumnIndex = 4 Then
            'This is the column index setting, the column that the user double-clicks.
            If Convert.IsDBNull(DataGridView1.CurrentRow.Cells(4).Value) = True Then
                'This means, if the cell in the grid is blank.
                DataGridView1.CurrentRow.Cells(4).Value = "N"
                'This sets the cell to N.
            Else
                ' Only Y and N are toggled. Any other text, including an empty string, is left as
                ' it is.
                If DataGridView1.CurrentRow.Cells(4).Value = "Y" Then
                    DataGridView1.CurrentRow.Cells(4).Value = "N"
                    'This sets the cell to N.
                ElseIf DataGridView1.CurrentRow.Cells(4).Value = "N" Then
                    DataGridView1.CurrentRow.Cells(4).Value = "Y"
                    'This sets the cell to Y.
                End If
            End If
        End If
    End Sub
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        'This is run when a cell is formatted in the grid.  A grid is formatted when
        'it loads and when it is refreshed.
        If e.Value Is Nothing Then
            'When the grid is formatted there is no data in the cell.
            Exit Sub
        End If

        'This if statement makes sure no date is shown when there is a null in the date column.
        If e.ColumnIndex = 3 Then
            'Only if the user is in the date column of the grid.
            If Convert.IsDBNull(e.Value) = True Then
                'If the value in the date column is null
                e.Value = ""
                'Make the value blank.
            Else
                ' Matches the placeholder that sbSaveData writes for a blank date, compared on the
                ' first ten characters of the value's text.
                If Strings.Left(e.Value, 10) = "01/01/1980" Then
                    e.Value = ""
                    'If the value in the date columns is 1980 as the year, make the value blank.
                Else
                    e.Value = e.Value
                    'If it's anything else, just display it in the grid.
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The button's text doubles as the mode flag: btnUpdate_Click sets it to "Cancel" while in
    ''' update mode.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If btnBack.Text = "Back" Then
            frmMainMenu.Show()
            frmMainMenu.Top = Me.Top
            frmMainMenu.Left = Me.Left
            frmMainMenu.Width = Me.Width
            frmMainMenu.Height = Me.Height
            Me.Dispose()
        ElseIf btnBack.Text = "Cancel" Then
            ' Reloads the grid, so edits made before Cancel are dropped and Print, which saves the
            ' grid, does not save them; then restores the buttons and read-only state.
            DisplayData()
            btnSaver.Enabled = False
            btnSaver.Visible = False
            btnUpdate.Visible = True
            btnUpdate.Enabled = True
            DataGridView1.ReadOnly = True
            btnMainMenu.Enabled = True
            btnAdd.Enabled = True
            btnDelete.Enabled = True

            btnDeleteLine.Enabled = False
            btnDeleteLine.Visible = False
            btnPrint.Visible = True

            btnImport.Enabled = False
            btnImport.Visible = False

            btnBack.Text = "Back"
        End If
    End Sub
End Class
