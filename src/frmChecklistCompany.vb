' Maintains named checklists stored in a Checklist table in the database at gsCtrlDBFile, where
' each row pairs a plan name with a task and a time. A combo box lists the distinct plan names,
' and picking one loads that plan's rows into the grid through DisplayData; mbLoading keeps a
' rebind of the list from starting that query. Update unlocks the grid, and Save writes it back by
' deleting every row for the plan and re-inserting the grid's complete rows, then rebinds the list
' and clears the grid. A second panel creates a new plan name, and Print passes a selection
' formula and a report file to a preview form through shared globals.
Option Explicit On
Imports System.Data.OleDb

Public Class frmChecklistCompany

    ''' <summary>
    ''' True while the combo's data source is being set, so the SelectedValueChanged handler skips
    ''' DisplayData. It starts True so that the first bind in Load is ignored too.
    ''' </summary>
    Public mbLoading As Boolean = True
    ''' <summary>
    ''' Set to "ADD" when the new-plan panel opens, and reset to empty by every other path in this
    ''' form.
    ''' </summary>
    Public mMode As String

    Private Sub frmChecklistCompany_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gains focus, so the shared report type and header name are set
        ' again even after another form changed them.
        gsReportType = "Company"
        lblBrideGroom.Text = gsYourName
    End Sub

    Private Sub frmChecklistCompany_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close. Any other answer reaches End, which ends the whole
        ' application, not only this form.
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbNewLine & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        End
    End Sub

    Private Sub frmChecklistCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        '  FIND CBO SETUP
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim strSQL As String
        Dim strConn As String

        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' DISTINCT gives one combo entry per plan name, although each plan is stored as many rows.
        strSQL = "SELECT distinct PlanNam FROM Checklist;"
        da = New OleDbDataAdapter(strSQL, strConn)
        dt = New DataTable
        da.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        ' Index -1 leaves nothing selected, so the grid stays empty until the user picks a plan.
        cboPlan.SelectedIndex = -1

        ' Cleared only after binding, so the SelectedValueChanged events raised by setting
        ' DataSource and SelectedIndex above were skipped.
        mbLoading = False

        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Only direct children of the form are recoloured. Controls nested inside panels keep
        ' their designer colours.
        For Each c As Control In Me.Controls
            If TypeOf c Is Label Then
                c.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf c Is Panel Then
                c.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf c Is Button Then
                c.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next
    End Sub

    Private Sub DisplayData()

        ' Clearing the columns drops the previous plan's layout. If the query returns no rows, the
        ' grid is left with no columns.
        DataGridView1.Columns.Clear()
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim strSQL As String
        Dim strConn As String

        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' OLE DB matches ? placeholders by position, so only the order of the added parameters
        ' matters, not their names. Rows come back ordered by the PlanTime value.
        strSQL = "SELECT PlanNam, PlanTask, PlanTime FROM Checklist WHERE PlanNam = ? ORDER BY PlanTime"
        da = New OleDbDataAdapter(strSQL, strConn)
        da.SelectCommand.Parameters.AddWithValue("@PlanNam", cboPlan.Text)
        dt = New DataTable
        mMode = ""
        da.Fill(dt)

        If dt.Rows.Count <> 0 Then
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            DataGridView1.DataSource = dt
            ' Column indexes follow the SELECT order: 0 is the plan name, 1 the task and 2 the
            ' time.
            DataGridView1.Columns(0).HeaderText = "PlanNam"
            DataGridView1.Columns(1).HeaderText = "Task"
            DataGridView1.Columns(2).HeaderText = "Time before the wedding date"
            DataGridView1.Columns(1).Width = 700
            DataGridView1.Columns(2).Width = 190
            DataGridView1.Columns(0).ReadOnly = True
            ' The plan name is hidden because every row holds the selected value. sbSaveData takes
            ' the name from the combo instead of this column.
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(1).ReadOnly = False
            DataGridView1.Columns(2).ReadOnly = False
        End If

        ' The grid-level ReadOnly wins over the per-column settings above, so nothing can be
        ' edited until btnUpdate clears it.
        DataGridView1.ReadOnly = True
        DataGridView1.Font = New System.Drawing.Font("Arial", 10)

    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        ' The main menu takes this form's position and size, so it appears in the same place
        ' before this form is disposed.
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Empties the name box so that each new plan starts blank.
        mMode = "ADD"
        txtReminder.Text = ""
        pnlPlanMnt.Visible = True
        pnlPlanMnt.BringToFront()
        pnlDayPlanner.Visible = False
    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        ' Returns to the planner panel without writing anything.
        mMode = ""
        pnlDayPlanner.Visible = True
        pnlDayPlanner.BringToFront()
        pnlPlanMnt.Visible = False
    End Sub

    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        ' The help topic follows whichever panel is visible. With neither panel visible, no help
        ' opens.
        If pnlPlanMnt.Visible = True Then
            HelpProvider1.HelpNamespace = gsHelpFile
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\comcheckadd.htm")
        ElseIf pnlDayPlanner.Visible Then
            HelpProvider1.HelpNamespace = gsHelpFile
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\comcheck.htm")
        End If
    End Sub

    Private Sub cboPlan_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPlan.SelectedValueChanged
        ' Skipped during a rebind; otherwise every change of selection runs a new query.
        If mbLoading = True Then Exit Sub

        DisplayData()
    End Sub

    Private Sub btnSavePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePlan.Click

        Dim SQLstring As String                 ' Holds the SQL query
        Dim SQLcmd As OleDbCommand = New OleDbCommand   ' Holds the SQLcommand
        Dim MyConnection As Object

        MyConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        ' The new plan is created as a single row holding only its name, so its task and time are
        ' null. The row shows in the grid, but sbSaveData skips rows with null cells.
        SQLstring = "INSERT INTO Checklist (PlanNam) VALUES (?);"
        Dim cmd As OleDbCommand      'Represents a SQL statement to execute against the DB
        cmd = New OleDbCommand(SQLstring, MyConnection)
        MyConnection.Open()

        SQLcmd = New OleDbCommand(SQLstring, MyConnection)
        ' The name is used as typed. An empty box still inserts a row, and an existing name adds
        ' another row that DISTINCT then lists once.
        SQLcmd.Parameters.AddWithValue("@PlanNam", txtReminder.Text)
        ' insert the row into the checklist table
        SQLcmd.ExecuteNonQuery()

        MyConnection.Close()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        mMode = ""
        pnlDayPlanner.Visible = True
        pnlDayPlanner.BringToFront()
        pnlPlanMnt.Visible = False

        ' REFRESH THE LIST
        mbLoading = True
        '  FIND CBO SETUP
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim strSQL As String
        Dim strConn As String

        ' Same rebind as in Load, with mbLoading set so it starts no query. Afterwards nothing is
        ' selected.
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        strSQL = "SELECT distinct PlanNam FROM Checklist;"
        da = New OleDbDataAdapter(strSQL, strConn)
        dt = New DataTable
        da.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        cboPlan.SelectedIndex = -1

        ' The grid is emptied because no plan is selected after the rebind.
        DataGridView1.Columns.Clear()

        mbLoading = False
        mMode = ""
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Checklist first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete this Checklist?" & vbNewLine & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim SQLstring As String                 ' Holds the SQL query
        Dim SQLcmd As OleDbCommand = New OleDbCommand   ' Holds the SQLcommand
        Dim MyConnection As Object

        MyConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        ' Removes every row with the selected name, so the plan also drops out of the combo after
        ' the rebind.
        SQLstring = "DELETE * FROM Checklist WHERE PlanNam = ?"
        Dim cmd As OleDbCommand      'Represents a SQL statement to execute against the DB
        cmd = New OleDbCommand(SQLstring, MyConnection)
        MyConnection.Open()

        SQLcmd = New OleDbCommand(SQLstring, MyConnection)
        SQLcmd.Parameters.AddWithValue("@PlanNam", cboPlan.Text)
        ' delete the checklist rows
        SQLcmd.ExecuteNonQuery()

        MyConnection.Close()

        ' REFRESH THE LIST
        mbLoading = True
        '  FIND CBO SETUP
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim strSQL As String
        Dim strConn As String

        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        strSQL = "SELECT distinct PlanNam FROM Checklist;"
        da = New OleDbDataAdapter(strSQL, strConn)
        dt = New DataTable
        da.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        cboPlan.SelectedIndex = -1

        DataGridView1.Columns.Clear()

        mbLoading = False
        mMode = ""
    End Sub

    ''' <summary>
    ''' Replaces all stored rows for the combo's plan with the grid's current rows. The delete runs
    ''' first, so any grid row that is not written back is lost from the table. For example, a grid
    ''' holding one complete row, one row with a null task and one with an empty time leaves a
    ''' single stored row. If no row qualifies, the plan name disappears from the list.
    ''' </summary>
    Public Sub sbSaveData()
        Dim SQLstring As String                 ' Holds the SQL query
        Dim SQLcmd As OleDbCommand = New OleDbCommand   ' Holds the SQLcommand
        Dim MyConnection As Object
        Dim d As Decimal

        '===================================================================
        ' DELETE EXISTING DATA - THEN INSERT ALL DATA FROM THE GRID *****************
        '===================================================================
        MyConnection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        SQLstring = "DELETE * FROM Checklist WHERE PlanNam = ?"
        Dim cmd As OleDbCommand      'Represents a SQL statement to execute against the DB
        cmd = New OleDbCommand(SQLstring, MyConnection)
        MyConnection.Open()
        SQLcmd = New OleDbCommand(SQLstring, MyConnection)
        SQLcmd.Parameters.AddWithValue("@PlanNam", cboPlan.Text)
        SQLcmd.ExecuteNonQuery()
        MyConnection.Close()

        '*****  MUST SORT TO GET THINGS IN CHRONOLOGICAL ORDER
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        d = 0
        ' The body reads rows through the counter d rather than r. Both advance once per pass, so
        ' they point at the same row.
        For Each r As DataGridViewRow In DataGridView1.Rows
            Dim PlanName As String
            Dim PlanTask As String
            Dim PlanTime As String
            PlanName = cboPlan.Text
            ' Both cells are checked for DBNull before being read as strings. This uses And, not
            ' AndAlso, so both checks always run.
            If Not Convert.IsDBNull(DataGridView1.Rows(Convert.ToInt32(d)).Cells(1).Value) And Not Convert.IsDBNull(DataGridView1.Rows(Convert.ToInt32(d)).Cells(2).Value) Then
                PlanTime = DataGridView1.Rows(Convert.ToInt32(d)).Cells(2).Value
                PlanTask = DataGridView1.Rows(Convert.ToInt32(d)).Cells(1).Value
                ' Rows whose task or time is an empty string are skipped as well.
                If PlanTime <> "" And PlanTask <> "" Then

                    SQLstring = "INSERT INTO Checklist (PlanNam, PlanTime, PlanTask) VALUES (?, ?, ?)"
                    cmd = New OleDbCommand(SQLstring, MyConnection)
                    ' The connection is opened and closed around each separate insert.
                    MyConnection.Open()
                    SQLcmd = New OleDbCommand(SQLstring, MyConnection)
                    SQLcmd.Parameters.AddWithValue("@PlanNam", PlanName)
                    SQLcmd.Parameters.AddWithValue("@PlanTime", PlanTime)
                    SQLcmd.Parameters.AddWithValue("@PlanTask", PlanTask)
                    ' insert the row into the Checklist table
                    SQLcmd.ExecuteNonQuery()
                    MyConnection.Close()
                End If
            End If
            d = d + 1
        Next

        ' REFRESH THE LIST
        mbLoading = True
        '  FIND CBO SETUP
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim strSQL As String
        Dim strConn As String
        ' Same rebind as after adding a plan. Afterwards nothing is selected and the grid is
        ' cleared, so the user must pick the plan again to see the saved rows.
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        strSQL = "SELECT distinct PlanNam FROM Checklist;"
        da = New OleDbDataAdapter(strSQL, strConn)
        dt = New DataTable
        da.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        cboPlan.SelectedIndex = -1

        DataGridView1.Columns.Clear()

        mbLoading = False
        mMode = ""
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Checklist", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        ' Embedded double quotes are doubled so the name stays one string literal in the formula.
        ' For example, a plan named Smith "A" gives {Checklist.PlanNam} = "Smith ""A""".
        gsFormula = "{Checklist.PlanNam} = """ & Replace(cboPlan.Text, """", """""") & """"
        ' Both globals must be set before the preview form is created and shown, which is the
        ' order kept here.
        gsReportFile = "comchecklist.rpt"
        ' A new preview form opens on each click, so several can be open at once.
        Dim myfrmPreview As New frmPreview
        myfrmPreview.Show()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Checklist first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If

        ' LOCK STUFF UP
        btnSaver.Enabled = True
        ' Edit mode makes the grid editable and shows Save and Delete Line. It blocks navigation,
        ' add, delete, print and plan switching, so the grid cannot be rebound while it is being
        ' edited. Back becomes Cancel, and btnBack_Click uses that caption to decide what to do.
        btnSaver.Visible = True
        btnUpdate.Visible = False
        btnUpdate.Enabled = False
        DataGridView1.ReadOnly = False
        btnMainMenu.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnDeleteLine.Enabled = True
        btnDeleteLine.Visible = True
        btnPrint.Visible = False
        cboPlan.Enabled = False
        btnBack.Text = "Cancel"

    End Sub

    Private Sub btnSaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaver.Click
        '=================================
        ' SAVE THE DATA - IN ALL CASES IF THERE IS DATA, FIRST DELETE IT, THEN RE-INSERT ALL DATA
        '=================================
        sbSaveData()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' UNLOCK STUFF
        btnSaver.Enabled = False
        ' Restores exactly the state that btnUpdate changed. The Cancel branch of btnBack_Click
        ' repeats the same list, so the two must be kept in step.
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
        cboPlan.Enabled = True
        btnBack.Text = "Back"
    End Sub

    Private Sub btnDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLine.Click
        ' A row count of 1 or less is treated as having no entries.
        If DataGridView1.RowCount <= 1 Then
            MessageBox.Show("There are no entries.  Please add an entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the current line?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The row is marked deleted in the bound table, so it leaves the grid. The database is
        ' unchanged until Save rewrites the plan.
        CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Acts only in edit mode.
        If DataGridView1.ReadOnly = True Then Exit Sub

        ' Double-clicking a cell in column 4 toggles it between "Y" and "N". A null becomes "N",
        ' and any other value is left as it is.
        If e.ColumnIndex = 4 Then
            If Convert.IsDBNull(DataGridView1.CurrentRow.Cells(4).Value) Then
                DataGridView1.CurrentRow.Cells(4).Value = "N"
            Else
                If DataGridView1.CurrentRow.Cells(4).Value = "Y" Then
                    DataGridView1.CurrentRow.Cells(4).Value = "N"
                ElseIf DataGridView1.CurrentRow.Cells(4).Value = "N" Then
                    DataGridView1.CurrentRow.Cells(4).Value = "Y"
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If e.Value Is Nothing Then Exit Sub
        ' Changes only how column 3 is shown, not its stored value. A null is shown blank, and so
        ' is any value whose first ten characters are "01/01/1980".
        If e.ColumnIndex = 3 Then
            If Convert.IsDBNull(e.Value) Then
                e.Value = ""
                Exit Sub
            End If
            If Strings.Left(e.Value, 10) = "01/01/1980" Then
                e.Value = ""
            Else
                e.Value = e.Value
            End If
        End If
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        ' The button's caption acts as the mode flag: "Back" leaves for the main menu, and
        ' "Cancel" ends edit mode.
        If btnBack.Text = "Back" Then
            frmMainMenu.Show()
            frmMainMenu.Top = Me.Top
            frmMainMenu.Left = Me.Left
            frmMainMenu.Width = Me.Width
            frmMainMenu.Height = Me.Height
            Me.Dispose()
            Exit Sub
        End If

        ' Leaves edit mode without calling sbSaveData, so the grid's edits are not written to the
        ' table.
        If btnBack.Text = "Cancel" Then
            ' UNLOCK STUFF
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
            cboPlan.Enabled = True
            btnBack.Text = "Back"
        End If
    End Sub
End Class
