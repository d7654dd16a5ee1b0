''' <summary>
''' Lists the rows of the Diary table from the control database in a grid, filtered by three option
''' buttons, and lets the user add, edit and delete entries or open report previews. The form
''' switches between three overlapping panels by setting their visibility and z-order: the list
''' (pnlReminders), the entry form (pnlRemMnt) and the reports panel (pnlReminderReports). The field
''' mMode carries the pending action from the button that opens the entry form to btnSave_Click.
''' Each save or delete ends with DisplayData, which rebuilds the grid from a fresh query so that
''' its hidden first column holds the DryID that edit, update and delete read. The report buttons
''' pass their choice on only through the shared gsReportFile and gsFormula values before they open
''' frmPreview.
''' </summary>
Public Class frmDiary
    ''' <summary>
    ''' Holds "ADD" after btnAdd_Click and "EDIT" after a double-click or btnEdi_Click. It is
    ''' cleared by DisplayData, btnBack2_Click and the end of btnSave_Click, and btnSave_Click
    ''' writes nothing for any other value.
    ''' </summary>
    Public mMode As String

    Private Sub frmDiary_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, not only once, so coming back to this
        ' form always resets the shared report type to "Company".
        gsReportType = "Company"
        ' The label is refreshed from the shared name on every activation, so a change made while
        ' another form was active shows here.
        Me.lblBrideGroom.Text = gsYourName
    End Sub

    Private Sub frmDiary_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    Private Sub frmDiary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'create the combo with the client names

        Dim odaDryNam As OleDb.OleDbDataAdapter
        Dim strConnDryNam As String
        Dim strSQLDryNam As String
        ' This Jet OLE DB connection string to the file named in gsCtrlDBFile is rebuilt the same
        ' way in each method that touches the database.
        strConnDryNam = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' DISTINCT lists each client description once in the combo.
        strSQLDryNam = "SELECT distinct DBDesc FROM ClientDBs;"
        cboDryNam.Items.Clear()
        odaDryNam = New OleDb.OleDbDataAdapter(strSQLDryNam, strConnDryNam)
        Dim datTbDryNam As New DataTable
        odaDryNam.Fill(datTbDryNam)
        ' "Company" is added before the query rows, so it is always the first choice, even when
        ' ClientDBs has no rows.
        cboDryNam.Items.Add("Company")
        If datTbDryNam.Rows.Count <> 0 Then
            Dim drDryNam As DataRow
            For Each drDryNam In datTbDryNam.Rows
                Me.cboDryNam.Items.Add(drDryNam("DBDesc"))
            Next
        End If

        ' The grid is filled at load with whichever filter option is checked at that moment. With
        ' none checked, it falls back to the all-entries query.
        DisplayData()

        Me.BackColor = Color.FromArgb(255, 240, 245)
        Dim ctrlX As Control
        ' Me.Controls holds only the form's direct children, so labels and buttons placed inside
        ' panels keep their designer colours; only the panels themselves are tinted.
        For Each ctrlX In Me.Controls
            If TypeOf ctrlX Is Label Then ctrlX.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctrlX Is Panel Then ctrlX.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctrlX Is Button Then ctrlX.BackColor = Color.FromArgb(194, 194, 194)

        Next
        Me.DataGridView1.Focus()

    End Sub

    Private Sub DisplayData()
        ' Columns are cleared first so that the header texts and widths set below apply to the
        ' columns produced by the new binding.
        Me.DataGridView1.Columns.Clear()
        'display the Diary
        Dim odaNote As OleDb.OleDbDataAdapter
        Dim strConnNote As String
        Dim strSQL As String
        strConnNote = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' This default query is kept when none of the three filter options is checked.
        strSQL = "SELECT * FROM Diary ORDER BY DryDat"

        If optAllTim.Checked Then
            strSQL = "SELECT * FROM Diary ORDER BY DryDat"
        ElseIf optTodayOn.Checked Then
            Dim Reg1ForSearch As String
            ' The backslash makes each slash literal instead of the culture's date separator, and
            ' the month comes first, as Jet reads #...# literals. For example, day 5 of month 3 is
            ' written 03/05 followed by the year.
            Reg1ForSearch = Format(Today, "MM\/dd\/yyyy")
            strSQL = "SELECT * FROM Diary WHERE (((DryDat) >= #" & Reg1ForSearch & "#)) ORDER BY DryDat;"
        ElseIf optDatBet.Checked Then
            Dim Reg1ForSearch As String, Reg2ForSearch As String
            Reg1ForSearch = Strings.Left(datFromDat.Value.ToString, 10)
            If Mid(Reg1ForSearch, 9, 1) = " " Then Reg1ForSearch = Strings.Left(Reg1ForSearch, 8)
            Reg2ForSearch = Strings.Left(datToDat.Value.ToString, 10)
            If Mid(Reg2ForSearch, 9, 1) = " " Then Reg2ForSearch = Strings.Left(Reg2ForSearch, 8)
            ' Between includes both ends. Only the date parts of the pickers' values are formatted
            ' into the literals, so any time of day on the pickers plays no part.
            strSQL = "SELECT * FROM Diary WHERE (((DryDat) Between #" & _
             Format(datFromDat.Value, "MM\/dd\/yyyy") & "# AND #" & _
             Format(datToDat.Value, "MM\/dd\/yyyy") & "#))  ORDER BY DryDat;"

        End If
        odaNote = New OleDb.OleDbDataAdapter(strSQL, strConnNote)
        Dim datTbNote As New DataTable
        ' Every refresh cancels a pending add or edit mode. This includes the refreshes that
        ' filter and date-picker changes trigger.
        mMode = ""

        ' Fill opens and closes the connection by itself, since the adapter is given only a
        ' connection string.
        odaNote.Fill(datTbNote)
        ' The new table is bound only when it has rows. On an empty result, the steps that bind
        ' it, set the headers and hide the ID are skipped.
        If datTbNote.Rows.Count <> 0 Then
            ' Auto-sizing is turned off so the fixed widths set below are not overridden.
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            Me.DataGridView1.DataSource = datTbNote
            'reinstate the column headers
            DataGridView1.Columns(0).HeaderText = "DryID"
            DataGridView1.Columns(1).HeaderText = "Date"
            DataGridView1.Columns(2).HeaderText = "Client Name"
            DataGridView1.Columns(3).HeaderText = "Task"
            DataGridView1.Columns(4).HeaderText = "Notes"

            DataGridView1.Columns(0).Width = 5 ' .NET takes a width below MinimumWidth (5) as 5; Mono throws
            ' DryID stays in the grid but hidden. Edit, save and delete all read it from Cells(0)
            ' of the current row.
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(1).Width = 110
            DataGridView1.Columns(2).Width = 205
            DataGridView1.Columns(3).Width = 313
            DataGridView1.Columns(4).Width = 265
            ' The grid is read-only, so changes reach the database only through the entry panel
            ' and btnSave_Click.
            DataGridView1.ReadOnly = True

        End If
        DataGridView1.Font = New Font("Arial", 10)

    End Sub

    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        ' The main menu takes this form's position and size before this form is disposed, so the
        ' window seems to stay in place. The three other main-menu buttons do the same.
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Returns from the reports panel to the list.
        Me.pnlReminders.Visible = True
        Me.pnlReminders.BringToFront()
        pnlReminderReports.Visible = False
    End Sub

    Private Sub frmDiary_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.pnlReminders.Visible = True
        Me.pnlReminders.BringToFront()
        ' Both the list and the reports panel are left visible, with the list in front. Because of
        ' this, picBoxHELP_Click chooses the list topic at this point.
        pnlReminderReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        ' RowCount counts the grid's current rows, so an empty filter result blocks reports as
        ' well as an empty table.
        If Me.DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Diary Entries.  Please add a Diary Entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        pnlReminderReports.Visible = True
        Me.pnlReminderReports.BringToFront()
        pnlReminders.Visible = False
        pnlRemMnt.Visible = False
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim ProS2ForSearch As String = ""
        ' The entry that opens is taken from CurrentRow, not from e.RowIndex, so a double-click
        ' anywhere but column 0 loads the currently selected row.
        If e.ColumnIndex = 0 Then Exit Sub
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Diary Entries.  Please add a Diary Entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'display diary entry for editing
        Dim odaDry As OleDb.OleDbDataAdapter
        Dim strConnDry As String
        Dim strSQLDry As String
        Dim drDry As DataRow

        Dim datTbDry As DataTable
        Dim DryIDForSearch As Long

        ' The hidden ID cell is read through Convert.ToInt32 even though the variable is a Long.
        DryIDForSearch = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value)

        strConnDry = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' The ID is joined into the SQL as a number, so no quoting is needed.
        strSQLDry = "Select * from Diary WHERE DryID = " & DryIDForSearch
        odaDry = New OleDb.OleDbDataAdapter(strSQLDry, strConnDry)
        datTbDry = New DataTable
        odaDry.Fill(datTbDry)

        ' If no row has that DryID, for example because it was deleted since the last refresh,
        ' Rows(0) throws.
        drDry = datTbDry.Rows(0)
        ' A column holding DBNull cannot be converted to the control's type, so an entry with an
        ' empty task or notes field raises an error here.
        datDryDat.Value = drDry.Item("DryDat")
        cboDryNam.Text = drDry.Item("DryNam")
        txtDryTask.Text = drDry.Item("DryTask")
        txtDryNotes.Text = drDry.Item("DryNotes")
        mMode = "EDIT"
        ' The reminder checkbox is hidden when editing, because btnSave_Click creates a Remind row
        ' only in ADD mode.
        lblCre.Visible = False
        chkCreRem.Visible = False
        pnlRemMnt.Visible = True
        pnlRemMnt.BringToFront()
        pnlReminders.Visible = False
        pnlReminderReports.Visible = False
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mMode = "ADD"
        lblCre.Visible = True
        chkCreRem.Visible = True
        ' A new entry defaults to today, with no client and an unchecked reminder box.
        datDryDat.Value = Today
        cboDryNam.Text = ""
        ' Setting SelectedIndex to -1 as well as clearing Text makes sure no combo item stays
        ' selected.
        cboDryNam.SelectedIndex = -1
        txtDryTask.Text = ""
        txtDryNotes.Text = ""
        chkCreRem.Checked = False


        pnlRemMnt.Visible = True
        pnlRemMnt.BringToFront()
        pnlReminders.Visible = False
        pnlReminderReports.Visible = False
    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        mMode = ""
        pnlReminders.Visible = True
        pnlReminders.BringToFront()
        pnlRemMnt.Visible = False
        pnlReminderReports.Visible = False
    End Sub

    Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Diary Entry.  Please add a Diary Entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        DataGridView1.Focus()
        Dim odaDry As OleDb.OleDbDataAdapter
        Dim strConnDry As String
        Dim strSQLDry As String
        Dim drDry As DataRow

        Dim datTbDry As DataTable
        Dim DryIDForSearch As Long

        ' A DryID of 0, which Convert.ToInt32 also returns for Nothing, is treated as no
        ' selection.
        If Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value) <> 0 Then
            DryIDForSearch = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value)
        Else
            MessageBox.Show("Please select the Diary Entry you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        strConnDry = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strSQLDry = "Select * from Diary WHERE DryID = " & DryIDForSearch
        odaDry = New OleDb.OleDbDataAdapter(strSQLDry, strConnDry)
        datTbDry = New DataTable
        odaDry.Fill(datTbDry)

        drDry = datTbDry.Rows(0)
        datDryDat.Value = drDry.Item("DryDat")
        cboDryNam.Text = drDry.Item("DryNam")
        txtDryTask.Text = drDry.Item("DryTask")
        txtDryNotes.Text = drDry.Item("DryNotes")
        mMode = "EDIT"
        lblCre.Visible = False
        chkCreRem.Visible = False
        pnlRemMnt.Visible = True
        pnlRemMnt.BringToFront()
        pnlReminders.Visible = False
        pnlReminderReports.Visible = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If mMode = "ADD" Then
            Dim strCreInd As String
            Dim cmdInsert2 As OleDb.OleDbCommand
            Dim cmdInsert As OleDb.OleDbCommand
            Dim strSQLInsert As String
            Dim strSQL As String
            Dim connWEDDINGPLANNERS As Object

            ' The checkbox is read once into a flag here. After the first insert, that flag
            ' decides whether the Remind row is written.
            If chkCreRem.Checked = True Then
                strCreInd = "Y"
            Else
                strCreInd = "N"
            End If

            cmdInsert = New OleDb.OleDbCommand
            connWEDDINGPLANNERS = New _
            OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0" & _
            ";Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            ' OLE DB binds ? placeholders by position and ignores parameter names, so the
            ' AddWithValue calls below must keep this column order.
            strSQLInsert = "INSERT INTO Diary (DryDat, DryNam, DryTask, DryNotes) VALUES (?, ?, ?, ?)"
            strSQL = strSQLInsert
            Dim commUR As OleDb.OleDbCommand
            commUR = New OleDb.OleDbCommand(strSQL, connWEDDINGPLANNERS)
            ' Finally closes the connection even when the insert throws. The exception still
            ' propagates, so the reminder, the message and the refresh are skipped.
            Try
            connWEDDINGPLANNERS.Open()

            cmdInsert = New OleDb.OleDbCommand(strSQL, connWEDDINGPLANNERS)
            ' CStr turns the date into text in the current culture's format, and Jet converts that
            ' text back when it stores DryDat.
            cmdInsert.Parameters.AddWithValue("@DryDat", CStr(datDryDat.Value))
            cmdInsert.Parameters.AddWithValue("@DryNam", cboDryNam.Text)
            cmdInsert.Parameters.AddWithValue("@DryTask", txtDryTask.Text)
            cmdInsert.Parameters.AddWithValue("@DryNotes", txtDryNotes.Text)
            cmdInsert.ExecuteNonQuery()

            Finally
            connWEDDINGPLANNERS.Close()
            End Try
            ' The reminder is written on its own connection after the diary row is committed. If
            ' this insert fails, the diary entry stays saved.
            If strCreInd = "Y" Then
                cmdInsert2 = New OleDb.OleDbCommand
                connWEDDINGPLANNERS = New _
            OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0" & _
            ";Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
                ' Start is always stored as "Y". Only Dat and Txt come from the form.
                strSQLInsert = "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, ""Y"")"
                strSQL = strSQLInsert
                commUR = New OleDb.OleDbCommand(strSQL, connWEDDINGPLANNERS)
                Try
                connWEDDINGPLANNERS.Open()

                cmdInsert2 = New OleDb.OleDbCommand(strSQL, connWEDDINGPLANNERS)
                cmdInsert2.Parameters.AddWithValue("@Dat", CStr(datDryDat.Value))
                ' The reminder text joins client and task. For example, client "Client A" and task
                ' "Fitting" give "Client A - Fitting".
                cmdInsert2.Parameters.AddWithValue("@Txt", cboDryNam.Text & " - " & txtDryTask.Text)
                cmdInsert2.ExecuteNonQuery()

                Finally
                connWEDDINGPLANNERS.Close()
                End Try
            End If

            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""
            pnlReminders.Visible = True
            pnlReminders.BringToFront()
            pnlRemMnt.Visible = False
            pnlReminderReports.Visible = False
            DisplayData()


        ElseIf mMode = "EDIT" Then
            Dim commUR1 As OleDb.OleDbCommand
            Dim connWEDDINGPLANNERS1 As Object
            Dim strSQL1 As String

            commUR1 = New OleDb.OleDbCommand
            connWEDDINGPLANNERS1 = New _
            OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0" & _
            ";Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

            ' The row to update is read from the grid's current row at save time, not stored when
            ' editing began. The same row must therefore still be current when Save is pressed.
            strSQL1 = "Update Diary SET DryDat = ?, DryNam = ?, DryTask = ?, DryNotes = ?" & _
             " WHERE DryID = " & Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value) & ";"
            Dim commUR As OleDb.OleDbCommand
            commUR = New OleDb.OleDbCommand(strSQL1, connWEDDINGPLANNERS1)
            Try
            connWEDDINGPLANNERS1.Open()

            commUR1 = New OleDb.OleDbCommand(strSQL1, connWEDDINGPLANNERS1)
            ' These four parameters fill the four ? placeholders in SET order. The DryID is
            ' already part of the SQL text.
            commUR1.Parameters.AddWithValue("@DryDat", CStr(datDryDat.Value))
            commUR1.Parameters.AddWithValue("@DryNam", cboDryNam.Text)
            commUR1.Parameters.AddWithValue("@DryTask", txtDryTask.Text)
            commUR1.Parameters.AddWithValue("@DryNotes", txtDryNotes.Text)
            commUR1.ExecuteNonQuery()

            Finally
            connWEDDINGPLANNERS1.Close()
            End Try
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""
            pnlReminders.Visible = True
            pnlReminders.BringToFront()
            pnlRemMnt.Visible = False
            pnlReminderReports.Visible = False
            DisplayData()
        End If
        ' mMode is cleared whatever branch ran, so pressing Save twice cannot repeat an insert.
        mMode = ""
    End Sub

    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Me.DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Diary Entries.  Please add a Diary Entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim cmdDelete As OleDb.OleDbCommand
        Dim connWEDDINGPLANNERS As Object
        Dim strSQLDelete As String
        Dim strSQL As String
        Dim DryIDForDelete As Long
        ' As in btnEdi_Click, an ID of 0 counts as no selection, and the user is asked to choose a
        ' row.
        If Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value) <> 0 Then
            DryIDForDelete = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value)
        Else
            MessageBox.Show("Please select the Diary Entry you wish to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Nothing is deleted unless the user confirms with Yes.
        If MessageBox.Show("Are you sure you wish to delete this Diary Entry?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The ID is read again after the dialog closes, from whichever row is current then.
        DryIDForDelete = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(0).Value)

        cmdDelete = New OleDb.OleDbCommand
        connWEDDINGPLANNERS = New _
        OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' DELETE * is Jet's form of the statement. The WHERE on the key removes at most the one
        ' entry.
        strSQLDelete = "DELETE * FROM Diary WHERE DryID = " & DryIDForDelete
        strSQL = strSQLDelete
        Dim commUR As OleDb.OleDbCommand
        commUR = New OleDb.OleDbCommand(strSQL, connWEDDINGPLANNERS)
        Try
        connWEDDINGPLANNERS.Open()

        cmdDelete = New OleDb.OleDbCommand(strSQL, connWEDDINGPLANNERS)
        cmdDelete.ExecuteNonQuery()

        Finally
        connWEDDINGPLANNERS.Close()
        End Try
        ' The refresh drops the deleted row from the grid and also clears mMode.
        DisplayData()
    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        ' The help topic follows the visible panel, tested in the order list, entry form, reports.
        ' When several panels are visible, the first match wins.
        Me.HelpProvider1.HelpNamespace = gsHelpFile

        If pnlReminders.Visible = True Then

            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\diary.htm")
        ElseIf pnlRemMnt.Visible = True Then

            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\adddiary.htm")
        ElseIf pnlReminderReports.Visible = True Then

            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\diaryreps.htm")
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Each option is tested on its own. Every checked option sets gsReportFile and opens its
        ' own frmPreview.
        If Me.radAll.Checked = True Then
            gsReportFile = "diary.rpt"
            ' gsFormula is cleared so that a filter left by btnPrintMonth_Click is not applied to
            ' these fixed reports.
            gsFormula = ""
            Dim frmPreview1 As New frmPreview
            frmPreview1.Show()
        End If
        If Me.radWeek.Checked = True Then
            gsReportFile = "diary1.rpt"
            gsFormula = ""
            Dim frmPreview2 As New frmPreview
            frmPreview2.Show()
        End If
        If Me.radWeek2.Checked = True Then
            gsReportFile = "diary2.rpt"
            gsFormula = ""
            Dim frmPreview2 As New frmPreview
            frmPreview2.Show()
        End If
        If Me.radWeek3.Checked = True Then
            gsReportFile = "diary3.rpt"
            gsFormula = ""
            Dim frmPreview2 As New frmPreview
            frmPreview2.Show()
        End If
        If Me.radWeek4.Checked = True Then
            gsReportFile = "diary4.rpt"
            gsFormula = ""
            Dim frmPreview2 As New frmPreview
            frmPreview2.Show()
        End If
    End Sub

    ''' <summary>
    ''' This handler and the two below apply the same rule to all three options. Switching options
    ''' raises CheckedChanged on both the button losing its check and the one gaining it, so the
    ''' grid is queried twice.
    ''' </summary>
    Private Sub optDatBet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDatBet.CheckedChanged
        If optTodayOn.Checked = True Then
            datFromDat.Visible = False
            datFromDat.Enabled = False
            datToDat.Visible = False
            datToDat.Enabled = False
            lblAnd.Visible = False
        ElseIf optAllTim.Checked = True Then
            datFromDat.Visible = False
            datFromDat.Enabled = False
            datToDat.Visible = False
            datToDat.Enabled = False
            lblAnd.Visible = False
        Else
            datFromDat.Visible = True
            datFromDat.Enabled = True
            datToDat.Visible = True
            datToDat.Enabled = True
            lblAnd.Visible = True
        End If
        DisplayData()
    End Sub

    Private Sub optAllTim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllTim.CheckedChanged
        If optTodayOn.Checked = True Then
            datFromDat.Visible = False
            datFromDat.Enabled = False
            datToDat.Visible = False
            datToDat.Enabled = False
            lblAnd.Visible = False
        ElseIf optAllTim.Checked = True Then
            datFromDat.Visible = False
            datFromDat.Enabled = False
            datToDat.Visible = False
            datToDat.Enabled = False
            lblAnd.Visible = False
        Else
            datFromDat.Visible = True
            datFromDat.Enabled = True
            datToDat.Visible = True
            datToDat.Enabled = True
            lblAnd.Visible = True
        End If
        DisplayData()
    End Sub

    Private Sub optTodayOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTodayOn.CheckedChanged
        If optTodayOn.Checked = True Then
            datFromDat.Visible = False
            datFromDat.Enabled = False
            datToDat.Visible = False
            datToDat.Enabled = False
            lblAnd.Visible = False
        ElseIf optAllTim.Checked = True Then
            datFromDat.Visible = False
            datFromDat.Enabled = False
            datToDat.Visible = False
            datToDat.Enabled = False
            lblAnd.Visible = False
        Else
            datFromDat.Visible = True
            datFromDat.Enabled = True
            datToDat.Visible = True
            datToDat.Enabled = True
            lblAnd.Visible = True
        End If
        DisplayData()
    End Sub

    ''' <summary>
    ''' Any change to either picker queries the grid again, even while the pickers are hidden and
    ''' the filter ignores them.
    ''' </summary>
    Private Sub datFromDat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datFromDat.ValueChanged
        DisplayData()
    End Sub

    Private Sub datToDat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datToDat.ValueChanged
        DisplayData()
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnPrintMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintMonth.Click
        ' Printing is refused when the current filter shows no rows, even if the table has entries
        ' outside it.
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("There is no data to print.", "Confetti and Cake Wedding Planner", MessageBoxButtons.OK)
            Exit Sub
        End If
        If optAllTim.Checked = True Then
            ' The all-entries report uses a fixed lower date bound, not an empty filter. Entries
            ' dated before that bound are left out of the report.
            gsFormula = "{Diary.DryDat} > cdate('01/01/2000')"
        ElseIf optTodayOn.Checked = True Then
            ' The report filter takes today's date through CStr in the current culture's format.
            ' The grid query takes it in fixed month-first form.
            gsFormula = "{Diary.DryDat} >= cdate(""" & CStr(Today) & """)"
        Else
            ' The report bounds come from the pickers' displayed Text, not their Value, so they
            ' follow the pickers' display format. Both ends are inclusive, as with Between in
            ' DisplayData.
            gsFormula = "{Diary.DryDat} >= cdate(""" & datFromDat.Text & """) and {Diary.DryDat} <= cdate(""" & datToDat.Text & """)"
        End If
        ' The report filter is set in gsFormula before the preview form is created.
        gsReportFile = "diaryent.rpt"

        Dim frmPreview2 As New frmPreview
        frmPreview2.Show()
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

    End Sub
End Class
