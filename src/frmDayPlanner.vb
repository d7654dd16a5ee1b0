' Manages named day plans kept in the Plan table of a Jet database, where each row holds a plan
' name, a time and a task. Load fills cboPlan with the distinct plan names, and picking one runs
' DisplayData, which binds that plan's rows to the grid in time order. A new plan starts as a
' single row holding only its name, inserted from the input panel. Edits are saved by sbSaveData,
' which deletes all of the plan's rows and reinserts each grid row that has both a time and a
' task. The mbLoading flag is raised around every rebind of cboPlan so that the selection handler
' does not query while the list is rebuilt.
Imports System.Data.OleDb 'for the database

Public Class frmDayPlanner

    ''' <summary>
    ''' Starts True so the binding done during Load cannot trigger DisplayData; each rebind sets it
    ''' True and clears it again afterwards.
    ''' </summary>
    Public mbLoading As Boolean = True
    ''' <summary>
    ''' Holds "ADD" while the new-plan panel is open and is reset to "" whenever the form returns to
    ''' the planner view.
    ''' </summary>
    Public mMode As String 'tells the computer whether to edit or add new data after user clicks save

    ''' <summary>
    ''' Rebuilds the heading each time the form gets focus, so values changed in TalleTroDecs
    ''' elsewhere show on return; with a date the label gets three lines: name, "Wedding of A and
    ''' B", then "on date (N days to go)".
    ''' </summary>
    Private Sub frmDayPlanner_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TalleTroDecs.gsReportType = "Client"
        lblBrideGroom.Text = TalleTroDecs.gsYourName & vbCrLf & "Wedding of " & TalleTroDecs.gsBride & " and " & TalleTroDecs.gsGroom
        ' With no wedding date the heading keeps only its first two lines.
        If TalleTroDecs.gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & TalleTroDecs.gsWeddingDate & " (" & TalleTroDecs.glDaysLeft & " days to go)"
        End If
    End Sub
    ''' <summary>
    ''' Answering No cancels the close; Yes runs End, which stops the whole application rather than
    ''' only this form.
    ''' </summary>
    Private Sub frmDayPlanner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", _
            "Confetti and Cake Professional", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            e.Cancel = True
        Else
            End
        End If

    End Sub

    Private Sub frmDayPlanner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'show all data from Plan
        Dim daDatas As OleDbDataAdapter
        Dim lsSQL, lsConnstring As String
        lsConnstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'added security
        ' DISTINCT gives one list entry per plan even though a plan has one row per time slot.
        lsSQL = "SELECT distinct PlanNam FROM Plan;"
        daDatas = New OleDbDataAdapter(lsSQL, lsConnstring)
        Dim dt As New DataTable
        daDatas.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        ' Leaving nothing selected keeps the grid empty until the user chooses a plan.
        cboPlan.SelectedIndex = -1

        ' Cleared only after binding, because the DataSource and SelectedIndex assignments above
        ' raise SelectedValueChanged.
        mbLoading = False

        ' Only direct children of the form are visited, so controls nested inside panels keep
        ' their own colours.
        Me.BackColor = Color.FromArgb(255, 240, 245)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Label Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)

            End If
            If TypeOf ctl Is Panel Then

                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Button Then

                ctl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Columns are cleared first so the previous plan's layout never stays on screen; rows are then
    ''' bound where PlanNam equals cboPlan.Text, sorted by PlanTime.
    ''' </summary>
    Private Sub DisplayData()
        'Displays data in datagrid

        DataGridView1.Columns.Clear()
        Dim daDatas As OleDbDataAdapter
        Dim lsSQL, lsConnstring As String
        lsConnstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        lsSQL = "SELECT * FROM Plan WHERE PlanNam = ? ORDER BY PlanTime"
        daDatas = New OleDbDataAdapter(lsSQL, lsConnstring)
        ' OleDb parameters are positional, so each AddWithValue must follow the order of the ?
        ' marks.
        daDatas.SelectCommand.Parameters.AddWithValue("?", cboPlan.Text)

        Dim dt As New DataTable

        mMode = ""

        daDatas.Fill(dt)
        ' When the plan has no rows the grid is left with no columns at all instead of empty
        ' headings.
        If dt.Rows.Count <> 0 Then


            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            DataGridView1.DataSource = dt


            ' The indexes follow the table's column order returned by SELECT *: PlanNam, time,
            ' task; sbSaveData reads cells 1 and 2 the same way. PlanNam is hidden and read-only
            ' because every shown row carries the selected name.
            DataGridView1.Columns(0).HeaderText = "PlanNam"
            DataGridView1.Columns(1).HeaderText = "Time"
            DataGridView1.Columns(2).HeaderText = "Task"

            DataGridView1.Columns(1).Width = 150
            DataGridView1.Columns(2).Width = 743
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(1).ReadOnly = False
            DataGridView1.Columns(2).ReadOnly = False
        End If
        DataGridView1.Font = New Font("Arial", 10)


    End Sub

    ''' <summary>
    ''' Shows the menu at this form's position and size, then disposes this form, so nothing on it
    ''' is kept.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Dispose()
    End Sub

    ''' <summary>
    ''' Clears the name box and swaps the planner panel for the input panel.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mMode = "ADD" 'gets user ready to add data
        txtReminder.Text = ""

        pnlPlanMnt.Visible = True 'pnlPlanMnt is the panel that contains all input controls
        pnlPlanMnt.BringToFront()

        pnlDayPlanner.Visible = False

    End Sub

    ''' <summary>
    ''' Returns to the planner view without writing anything.
    ''' </summary>
    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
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
        Dispose()
    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = TalleTroDecs.gsHelpFile ' we need to define a help file name
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\day.htm")
    End Sub
    ''' <summary>
    ''' Skips the query while mbLoading is set, so only a user's choice loads the grid.
    ''' </summary>
    Private Sub cboPlan_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPlan.SelectedValueChanged
        If mbLoading = False Then
            DisplayData()
        End If
    End Sub


    ''' <summary>
    ''' Inserts one row with only PlanNam set. For example, saving "Ceremony" adds it to the list;
    ''' selecting it shows one row with blank time and task, and that row is dropped by the next
    ''' sbSaveData because its time is null.
    ''' </summary>
    Private Sub btnSavePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePlan.Click
        'saves the input data to the database
        Dim cmdPlan As New OleDbCommand
        Dim cn As Object

        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim lsSQL As String
        lsSQL = "INSERT INTO Plan (PlanNam) VALUES (?);"
        Dim xcmdPlan As New OleDbCommand(lsSQL, cn)

        cn.Open()
        cmdPlan = New OleDbCommand(lsSQL, cn)
        cmdPlan.Parameters.AddWithValue("?", txtReminder.Text)
        cmdPlan.ExecuteNonQuery()
        cn.Close()


        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        mMode = ""
        pnlDayPlanner.Visible = True
        pnlDayPlanner.BringToFront()

        pnlPlanMnt.Visible = False

        'show all data from Plan
        Dim daDatas As OleDbDataAdapter

        ' The list is requeried so the new name appears, and selection and grid are reset because
        ' no plan is chosen any more.
        mbLoading = True

        Dim lsConnstring As String
        lsConnstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'added security
        lsSQL = "SELECT distinct PlanNam FROM Plan;"
        daDatas = New OleDbDataAdapter(lsSQL, lsConnstring)
        Dim dt As New DataTable
        daDatas.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        cboPlan.SelectedIndex = -1
        DataGridView1.Columns.Clear()

        mbLoading = False
        mMode = ""

    End Sub

    ''' <summary>
    ''' Removes every row for the chosen name, meaning all of its time slots, then rebuilds the list
    ''' as the save does.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a Day Plan first", "Confetti and Cake Professional")
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete this Day Plan?" & vbCrLf & "Any unsaved work will be lost.", _
            "Confetti and Cake Professional", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim cmdPlan As New OleDbCommand
        Dim cn As Object

        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim lsSQL As String
        lsSQL = "DELETE * FROM Plan WHERE PlanNam = ?"
        Dim xcmdPlan As New OleDbCommand(lsSQL, cn)

        cn.Open()
        cmdPlan = New OleDbCommand(lsSQL, cn)
        cmdPlan.Parameters.AddWithValue("?", cboPlan.Text)
        cmdPlan.ExecuteNonQuery()
        cn.Close()

        'show all data from Plan
        Dim daDatas As OleDbDataAdapter

        mbLoading = True

        Dim lsConnstring As String
        lsConnstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'added security
        lsSQL = "SELECT distinct PlanNam FROM Plan;"
        daDatas = New OleDbDataAdapter(lsSQL, lsConnstring)
        Dim dt As New DataTable
        daDatas.Fill(dt)
        cboPlan.DataSource = dt
        cboPlan.DisplayMember = "PlanNam"
        cboPlan.ValueMember = "PlanNam"
        cboPlan.SelectedIndex = -1
        DataGridView1.Columns.Clear()

        mbLoading = False
        mMode = ""

    End Sub
    ''' <summary>
    ''' Saves by replacement: the plan's rows are all deleted, then the grid is walked and
    ''' qualifying rows are inserted. btnSaver and btnPrint both call it, so printing first writes
    ''' what the grid shows. Afterwards the selection and grid are cleared.
    ''' </summary>
    Public Sub sbSaveData()

        Dim cmdPlan As New OleDbCommand
        Dim cn As Object

        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim lsSQL As String
        lsSQL = "DELETE * FROM Plan WHERE PlanNam = ?"
        Dim xcmdPlan As New OleDbCommand(lsSQL, cn)

        cn.Open()
        cmdPlan = New OleDbCommand(lsSQL, cn)
        cmdPlan.Parameters.AddWithValue("?", cboPlan.Text)
        cmdPlan.ExecuteNonQuery()
        cn.Close()
        'saves new data to database

        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' Advances in step with the For Each, because each row is read through DataGridView1.Rows
        ' by this index.
        Dim lnTotal As Decimal = 0 'index of the current grid row

        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim PublicTxt As String
            PublicTxt = cboPlan.Text
            Dim lsTime, lsTask As String
            ' A null time skips the row, and a null task becomes "" so it is skipped too. For
            ' example, "10:00" with "Photos" is inserted as the plan name, "10:00" and "Photos",
            ' while "10:00" with no task is dropped.
            If Convert.IsDBNull(DataGridView1.Rows(lnTotal).Cells(1).Value) = False Then
                lsTime = DataGridView1.Rows(lnTotal).Cells(1).Value
                If Convert.IsDBNull(DataGridView1.Rows(lnTotal).Cells(2).Value) Then
                    lsTask = ""
                Else
                    lsTask = DataGridView1.Rows(lnTotal).Cells(2).Value
                End If
                ' VB string comparison treats Nothing as "", so a row whose cells hold Nothing,
                ' such as an empty new-entry line, is also skipped here.
                If lsTime <> "" And lsTask <> "" Then
                    lsSQL = "INSERT INTO Plan (PlanNam, PlanTime, PlanTask) VALUES (?,?,?)"
                    xcmdPlan = New OleDbCommand(lsSQL, cn)
                    ' The connection is opened and closed once for each inserted row.
                    cn.Open()
                    cmdPlan = New OleDbCommand(lsSQL, cn)
                    cmdPlan.Parameters.AddWithValue("?", PublicTxt)
                    cmdPlan.Parameters.AddWithValue("?", lsTime)
                    cmdPlan.Parameters.AddWithValue("?", lsTask)
                    cmdPlan.ExecuteNonQuery()
                    cn.Close()
                End If
            End If
            lnTotal += 1

        Next
        ' Same rebuild as after adding a plan, keeping the list in step with the rows just
        ' written.
        mbLoading = True
        Dim daDatas As OleDbDataAdapter
        Dim lsConnstring As String

        lsConnstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'added security
        lsSQL = "SELECT distinct PlanNam FROM Plan;"
        daDatas = New OleDbDataAdapter(lsSQL, lsConnstring)
        Dim dt As New DataTable
        daDatas.Fill(dt)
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
            MessageBox.Show("Please select a plan", "Confetti and Cake Professional")
            Exit Sub
        End If


        ' Built before sbSaveData runs, because the save resets cboPlan to no selection. For
        ' example, plan "Reception" gives {Plan.PlanNam} = "Reception".
        TalleTroDecs.gsFormula = "{Plan.PlanNam} = """ & cboPlan.Text & """"

        ' Writes the grid's current contents first so the report reads them; the report file name
        ' is set only after that.
        sbSaveData()
        TalleTroDecs.gsReportFile = "day.rpt"
        Dim frmPrint As New frmPreview()
        frmPrint.Show()

    End Sub


    ''' <summary>
    ''' Enters edit mode: the grid becomes editable and Save and Delete Line appear. Main menu, add,
    ''' delete and print are disabled or hidden so the plan cannot change during editing.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If cboPlan.Text = "" Then
            MessageBox.Show("Please select a plan first", "Confetti and Cake Professional")
            Exit Sub
        End If

        btnSaver.Enabled = True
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


    End Sub

    ''' <summary>
    ''' Saves, then reverses every toggle btnUpdate made; the grid comes back empty because
    ''' sbSaveData resets the selection.
    ''' </summary>
    Private Sub btnSaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaver.Click

        sbSaveData()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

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


    End Sub

    ''' <summary>
    ''' A count of one or less is treated as no entries. The deletion changes only the bound table,
    ''' and the database changes when sbSaveData next rewrites the plan.
    ''' </summary>
    Private Sub btnDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLine.Click
        'deletes the line that the user is on
        If DataGridView1.RowCount <= 1 Then
            MessageBox.Show("There are no entries.  Please add an entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the current line?", _
          "Confetti and Cake Professional", MessageBoxButtons.YesNo, _
          MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
    End Sub

End Class
