' Edits one wedding-night accommodation record held in the Accom table, and manages the notes,
' file attachments and reports tied to it. The form switches between four panels (details, notes,
' attachments, reports) by setting Visible and calling BringToFront. DisplayData loads the saved
' row into the detail controls and locks them. btnUpdate_Click unlocks them, and btnSave_Click or
' btnCancel_Click end the edit by calling DisplayData again. Module-level globals carry the
' database path, the report file and formula, and the return-form settings to other forms. Each
' database action opens its own connection, built from the same connection string.
Imports System
Imports System.Data.OleDb
Imports System.IO
Public Class frmWeddingNightAccommodation
    ''' <summary>
    ''' Cleared to an empty string whenever the details are reloaded or a back button returns to the
    ''' detail panel; no other value is assigned to it within this form.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long
    Private Sub frmWeddingNightAccommodation_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form gains focus, including when it is shown again after the
        ' suppliers or costs form, so the global report type is set again before a report is
        ' opened from here.
        gsReportType = "Client"
    End Sub
    Private Sub frmWeddingNightAccommodation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sConnectionString As String
        Dim sSQL As String
        Dim orderDA As OleDbDataAdapter
        Dim data As DataTable
        Dim ctl As Control

        ' Set first, because the attachment queries and btnCosts_Click read this value.
        mlCatID = 7

        ' Builds a multi-line header from the globals, e.g. name "A", bride "B", groom "C" gives
        ' "A", then "Wedding of B and C" on the next line.
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom

        ' With no wedding date, only the separate date label is blanked. Otherwise a third line is
        ' added to the header, e.g. glDaysLeft 30 gives "on <date> (30 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text &= vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ' Jet OLE DB provider on the file named by gsDBFile, opened with a database password.
        ' Every handler below repeats this same string.
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        orderDA = New OleDbDataAdapter(sSQL, sConnectionString)
        data = New DataTable
        orderDA.Fill(data)

        ' The supplier list is bound to a fresh table: SupNam is shown and SupID is the value that
        ' is saved.
        cboSupplier.DataSource = data
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' With -1, nothing is selected, unless some supplier has that ID, until DisplayData sets
        ' the saved supplier.
        cboSupplier.SelectedValue = -1

        ' Called only after the binding is complete, because DisplayData selects the supplier by
        ' SupID through SelectedValue, which needs ValueMember already set.
        DisplayData()

        ' Only direct children of the form are recoloured. Controls inside the panels keep their
        ' designer colours, because Controls does not include nested controls.
        Me.BackColor = Color.FromArgb(255, 240, 245)
        For Each ctl In Controls
            If TypeOf (ctl) Is Label Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf (ctl) Is Panel Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf (ctl) Is Button Then
                ctl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Starts the detail inputs locked. Buttons in the panel are not touched here, so the state
        ' DisplayData left for them stays.
        For Each ctl In pnlToDoItem.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
            If TypeOf (ctl) Is ComboBox Then ctl.Enabled = False
            If TypeOf (ctl) Is CheckBox Then ctl.Enabled = False
            If TypeOf (ctl) Is DateTimePicker Then ctl.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' When the detail panel is showing, the user is asked to confirm. No cancels the close and Yes
    ''' runs End, which stops the whole application. With any other panel in front, End runs without
    ''' asking.
    ''' </summary>
    Private Sub frmWeddingNightAccommodation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If pnlToDoItem.Visible Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If
    End Sub
    ''' <summary>
    ''' Loads the first row of Accom, joined to its supplier, into the detail controls, or blanks
    ''' them when there is none. It then puts the panel into read-only mode. Load, Cancel, Save and
    ''' Delete all finish by calling it.
    ''' </summary>
    Private Sub DisplayData()
        Dim sConnectionString As String
        Dim sSQL As String
        Dim orderDA As OleDbDataAdapter
        Dim data As DataTable
        Dim ctl As Control
        Dim row As DataRow

        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;"
        ' Because of the inner join, an Accom row whose SupID matches no supplier is not returned,
        ' and the form then shows the empty state.
        sSQL = "SELECT Accom.*, Suppliers.SupNam FROM Accom INNER JOIN Suppliers ON Accom.SupID = Suppliers.SupID;"
        orderDA = New OleDbDataAdapter(sSQL, sConnectionString)
        data = New DataTable
        mMode = ""

        ' Only row 0 is read. btnSave_Click deletes every row before inserting, so at most one row
        ' is expected.
        orderDA.Fill(data)
        If data.Rows.Count <> 0 Then
            row = data.Rows(0)
            ' Fields are assigned through late binding, which converts each stored value to the
            ' control's type.
            cboSupplier.SelectedValue = row("SupID")
            txtHotNam.Text = row("HotNam")
            txtBkRef.Text = row("BkRef")
            txtCheckIn.Text = row("CheckIn")
            txtCheckOut.Text = row("CheckOut")
            ' btnSave_Click stores "Y" or "N". Any value other than "Y" leaves the box unchecked.
            If row("Brek") = "Y" Then
                chkBrek.Checked = True
            Else
                chkBrek.Checked = False
            End If

            ' An empty string means no date was chosen, matching the "" that btnSave_Click writes
            ' when the box is clear. Otherwise the stored short-date text is converted back to a
            ' Date for the picker.
            If row("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                datProvBkDat.Visible = False
            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                datProvBkDat.Value = row("ProvBkDat")
            End If
            ' Same rule as the provisional date: empty text hides the picker, and any other text
            ' is converted and shown.
            If row("BkCon") = "" Then
                chkBkCon.Checked = False
                datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = row("BkCon")
            End If

            txtNotes.Text = row("NightNotes")
        Else
            ' Empty state: every detail input is reset, so no values remain from an earlier
            ' display.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtHotNam.Text = ""
            txtBkRef.Text = ""
            txtCheckIn.Text = ""
            txtCheckOut.Text = ""
            chkBrek.Checked = False
            chkProvBkDat.Checked = False
            datProvBkDat.Visible = False
            chkBkCon.Checked = False
            datBkCon.Visible = False
            txtNotes.Text = ""
        End If

        ' Read-only mode: inputs in the panel are disabled and the panel's buttons are enabled.
        ' btnUpdate_Click does the exact reverse.
        For Each ctl In pnlToDoItem.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = False
            If TypeOf (ctl) Is ComboBox Then ctl.Enabled = False
            If TypeOf (ctl) Is CheckBox Then ctl.Enabled = False
            If TypeOf (ctl) Is DateTimePicker Then ctl.Enabled = False
            If TypeOf (ctl) Is Button Then ctl.Enabled = True
        Next

        ' In read-only mode only Update and Delete are offered. Save and Cancel come back only
        ' through btnUpdate_Click.
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        btnSave.Visible = False
        btnSave.Enabled = False
        btnCancel.Visible = False
        btnCancel.Enabled = False
        btnDelete.Visible = True
        btnDelete.Enabled = True
    End Sub
    ''' <summary>
    ''' Shows the to-do list with this form's position and size, so it appears in the same place,
    ''' then disposes this form.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Returns from the reports panel to the details.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub
    ''' <summary>
    ''' Both panels are left visible, with the details in front. picBoxHELP_Click therefore picks
    ''' the details topic at first.
    ''' </summary>
    Private Sub frmWeddingNightAccommodation_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        ' Brings the reports panel forward and hides the other three panels.
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        ' Resets the mode before returning from the notes panel to the details.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Notes are written into the existing Accom row; the UPDATE has no WHERE because the table
    ''' holds at most one row. When Accom is empty, the UPDATE touches no row, the notes are not
    ''' stored and the user is told so.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        ' The command is built on a connection opened just before it. The Finally block closes the
        ' connection even when the update throws.
        Dim cmd As New OleDbCommand
        Dim dbConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;")
        Dim sSQL As String
        sSQL = "UPDATE Accom SET NightNotes = ?"
        Dim dbcommand As New OleDbCommand(sSQL, dbConnection)
        dbConnection.Open()
        cmd = New OleDbCommand(sSQL, dbConnection)
        ' LongVarWChar is used so that long notes are sent as memo text rather than a
        ' length-limited string.
        cmd.Parameters.Add("?", OleDbType.LongVarWChar).Value = txtNotes.Text
        Dim iRows As Integer
        Try
            iRows = cmd.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try
        ' A count of zero means Accom had no row to update.
        If iRows = 0 Then
            MessageBox.Show("Please save the accommodation details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub
    ''' <summary>
    ''' Shows the notes panel and hides the details, reports and attachments panels.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        Dim sForm As frmPreview
        ' Saves the notes first, so the preview works from the current text. If the save only
        ' warns that no row exists, the preview still opens.
        btnSaveNotes.PerformClick()
        ' frmPreview reads the report file and formula from these globals. The formula is cleared
        ' so that no value from an earlier report is carried over.
        gsReportFile = "notnight.rpt"
        gsFormula = ""
        sForm = New frmPreview
        sForm.Show()
    End Sub
    'Attach files
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim sConnectionString As String
        Dim sSQL As String
        Dim orderDA As OleDbDataAdapter
        Dim data As DataTable

        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;"
        ' mlCatID is a number, so it is joined into the SQL without quotes. Only this category's
        ' attachments are listed.
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID

        'Get table details
        orderDA = New OleDbDataAdapter(sSQL, sConnectionString)
        data = New DataTable
        orderDA.Fill(data)

        ' With no rows the grid is hidden, so no empty grid with headers is shown.
        If data.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = data

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False
        ' Both entry boxes start blank each time the attachments panel is opened.
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub
    ''' <summary>
    ''' The chosen path only fills the text box. btnSaveDoc_Click stores it.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' The path is taken only when a file is chosen. On cancel, the box is left as it is.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim sConnectionString As String
        Dim sSQL As String
        Dim orderDA As OleDbDataAdapter
        Dim data As DataTable
        Dim cmd As New OleDbCommand
        Dim dbConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;")
        Dim dbcommand As OleDbCommand

        ' All three checks run before any database work, so an invalid entry changes nothing.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & _
                "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' From here on, errors do not stop the method. Err keeps the last error raised, and the
        ' check near the end reports it after the grid has been refreshed.
        On Error Resume Next

        ' Any existing row with the same path in this category is deleted first, so saving again
        ' replaces its description instead of adding a duplicate.
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        dbcommand = New OleDbCommand(sSQL, dbConnection)
        dbConnection.Open()
        cmd = New OleDbCommand(sSQL, dbConnection)
        cmd.Parameters.AddWithValue("?", txtFilePath.Text)
        cmd.ExecuteNonQuery()
        dbConnection.Close()

        ' Only the path and the description are stored. The file itself stays where it is on disk.
        sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) " & "VALUES (" & mlCatID & ",?,?)"
        dbcommand = New OleDbCommand(sSQL, dbConnection)
        dbConnection.Open()
        cmd = New OleDbCommand(sSQL, dbConnection)
        cmd.Parameters.AddWithValue("?", txtFilePath.Text)
        cmd.Parameters.AddWithValue("?", txtDocDes.Text)
        cmd.ExecuteNonQuery()
        dbConnection.Close()

        'Get table details
        grdDocs.Columns.Clear()
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        orderDA = New OleDbDataAdapter(sSQL, sConnectionString)
        data = New DataTable
        orderDA.Fill(data)

        If data.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = data

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        ' The grid was refreshed either way, so on failure it shows whatever the database now
        ' holds.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim sConnectionString As String
        Dim sSQL As String
        Dim orderDA As OleDbDataAdapter
        Dim data As DataTable
        Dim cmd As New OleDbCommand
        Dim dbConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;")
        Dim dbcommand As OleDbCommand

        ' The path normally comes from a grid click (grdDocs_CellClick) or from the file dialog.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' Removes only the database entry that matches this path in this category. The file on
        ' disk is not deleted.
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        dbcommand = New OleDbCommand(sSQL, dbConnection)
        dbConnection.Open()
        cmd = New OleDbCommand(sSQL, dbConnection)
        cmd.Parameters.AddWithValue("?", txtFilePath.Text)
        ' The Finally block closes the connection even if the delete throws; the exception then
        ' leaves the method before the grid refresh.
        Try
            cmd.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try

        ' Same refresh as in btnSaveDoc_Click. Afterwards the boxes are cleared, so the deleted
        ' path cannot be deleted again by mistake.
        grdDocs.Columns.Clear()
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        orderDA = New OleDbDataAdapter(sSQL, sConnectionString)
        data = New DataTable
        orderDA.Fill(data)

        If data.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = data

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub
    ''' <summary>
    ''' Copies the path and description of the current row into the boxes, ready for view, delete or
    ''' a fresh save.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The existence check runs first, so a stored path whose file has moved gives a warning
        ' instead of a failed start.
        If System.IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & _
                "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The path is started through the shell, which opens the file with the program associated
        ' with its type.
        System.Diagnostics.Process.Start(txtFilePath.Text)
    End Sub
    ''' <summary>
    ''' Panels are tested in a fixed order, so the first visible one decides the topic. Because
    ''' Shown leaves both details and reports visible, the details topic wins there.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlToDoItem.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub
    ''' <summary>
    ''' Each checked radio button opens its own report in a new preview window. The three Ifs are
    ''' independent, so only the checked options produce a preview.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim sForm As frmPreview
        If rad1.Checked = True Then
            gsReportFile = "night.rpt"
            gsFormula = ""
            sForm = New frmPreview
            sForm.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "supnight.rpt"
            gsFormula = ""
            sForm = New frmPreview
            sForm.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosnight.rpt"
            gsFormula = ""
            sForm = New frmPreview
            sForm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Also fires when DisplayData sets Checked, which keeps the picker's visibility in step with
    ''' the stored value.
    ''' </summary>
    Private Sub chkProvBkDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProvBkDat.CheckedChanged
        If chkProvBkDat.Checked = True Then
            datProvBkDat.Visible = True
        Else
            datProvBkDat.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the booking-confirmed date picker.
    ''' </summary>
    Private Sub chkBkCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBkCon.CheckedChanged
        If chkBkCon.Checked = True Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' SelectedValue is Nothing when no supplier is selected, for instance after the -1 reset.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim cmd As New OleDbCommand
        Dim dbConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;")
        Dim sSQL As String
        Dim sBrek As String
        Dim sProvBkDat As String
        Dim sBkCon As String
        ' Breakfast is stored as a single letter, "Y" or "N", which DisplayData reads back.
        If chkBrek.Checked = True Then
            sBrek = "Y"
        Else
            sBrek = "N"
        End If
        If chkProvBkDat.Checked Then
            ' The picker's Date is turned into short date text in the current culture, without
            ' the time, and at most the first 10 characters are kept. DisplayData converts the
            ' text back to a Date the same way.
            sProvBkDat = datProvBkDat.Value.ToShortDateString()
            sProvBkDat = Strings.Left(sProvBkDat, 10)
        Else
            sProvBkDat = ""
        End If
        If chkBkCon.Checked Then
            sBkCon = datBkCon.Value.ToShortDateString()
            sBkCon = Strings.Left(sBkCon, 10)
        Else
            sBkCon = ""
        End If

        ' The table is kept to one record: every existing row is removed, then the new one is
        ' inserted.
        sSQL = "DELETE * FROM Accom"
        Dim dbcommand As New OleDbCommand(sSQL, dbConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        dbConnection.Open()
        Dim oTrans As OleDbTransaction = dbConnection.BeginTransaction()
        ' Both commands are created with the transaction. A command on a connection with an open
        ' transaction must join it.
        cmd = New OleDbCommand(sSQL, dbConnection, oTrans)
        Try
            cmd.ExecuteNonQuery()

            sSQL = "INSERT INTO Accom (SupID, HotNam, BkRef, CheckIn, CheckOut, Brek, NightNotes, ProvBkDat, BkCon) "
            sSQL &= "VALUES (?,?,?,?,?,?,?,?,?)"
            dbcommand = New OleDbCommand(sSQL, dbConnection)
            cmd = New OleDbCommand(sSQL, dbConnection, oTrans)
            ' Parameters are positional: they are added in the same order as the nine columns
            ' listed in the INSERT.
            cmd.Parameters.AddWithValue("?", cboSupplier.SelectedValue)
            cmd.Parameters.AddWithValue("?", txtHotNam.Text)
            cmd.Parameters.AddWithValue("?", txtBkRef.Text)
            cmd.Parameters.AddWithValue("?", txtCheckIn.Text)
            cmd.Parameters.AddWithValue("?", txtCheckOut.Text)
            cmd.Parameters.AddWithValue("?", sBrek)
            cmd.Parameters.Add("?", OleDbType.LongVarWChar).Value = txtNotes.Text
            cmd.Parameters.AddWithValue("?", sProvBkDat)
            cmd.Parameters.AddWithValue("?", sBkCon)
            cmd.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            dbConnection.Close()
        End Try

        ' Reached only when the Try block finished without an exception. The saved date text, or
        ' "" when unchecked, is handed on for each date.
        UpdateCountDownCalendar(sProvBkDat, "AUTO", "Accom.ProvBkDat", "", 0)
        UpdateCountDownCalendar(sBkCon, "AUTO", "Accom.BkCon", "", 0)

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' After a save the panel returns to read-only, and DisplayData reloads the row just
        ' written.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        DisplayData()
    End Sub
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' Hands the current supplier to the suppliers form. This form is only hidden, not
        ' disposed, so it can be shown again through gFrmReturnTo.
        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        ' Passes this form's category to the costs form. As with suppliers, this form is hidden
        ' and kept as the return form.
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' The list is read again each time it opens, so suppliers added on the suppliers form appear
    ''' without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim sConnectionString As String
        Dim sSQL As String
        Dim orderDA As OleDbDataAdapter
        Dim data As DataTable

        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        orderDA = New OleDbDataAdapter(sSQL, sConnectionString)
        data = New DataTable
        orderDA.Fill(data)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = data
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If nothing was selected before, -1 is used instead of Nothing, as in Load.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctl As Control

        ' Edit mode: inputs are enabled and the panel's buttons are disabled. Save and Cancel are
        ' turned back on just below.
        For Each ctl In pnlToDoItem.Controls
            If TypeOf (ctl) Is TextBox Then ctl.Enabled = True
            If TypeOf (ctl) Is ComboBox Then ctl.Enabled = True
            If TypeOf (ctl) Is CheckBox Then ctl.Enabled = True
            If TypeOf (ctl) Is DateTimePicker Then ctl.Enabled = True
            If TypeOf (ctl) Is Button Then ctl.Enabled = False
        Next

        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True
        btnDelete.Visible = False
        btnDelete.Enabled = False
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Discards edits by reloading the stored row. DisplayData also returns the panel to
        ' read-only mode.
        DisplayData()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim cmd As New OleDbCommand
        Dim dbConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=DB_PASSWORD;")
        Dim sSQL As String

        ' Returns without deleting when the user answers No.
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
          "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Clears the whole table. The two calendar calls after it are given "" for both dates.
        sSQL = "DELETE * FROM Accom"
        Dim dbcommand As New OleDbCommand(sSQL, dbConnection)
        dbConnection.Open()
        cmd = New OleDbCommand(sSQL, dbConnection)
        Try
            cmd.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try

        UpdateCountDownCalendar("", "AUTO", "Accom.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Accom.BkCon", "", 0)

        ' Reloads the form, which now shows the empty state.
        DisplayData()
    End Sub
End Class
