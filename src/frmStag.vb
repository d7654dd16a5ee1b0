''' <summary>
''' Shows and edits the single stag-night entry for the wedding, lets the user attach files and
''' notes to it, and opens its reports. Load binds the supplier list and calls DisplayData, which
''' reads the stored row and leaves the inputs read-only. btnUpdate unlocks the inputs, btnSave
''' replaces the stored row and calls DisplayData again, and btnCancel simply reloads. Four panels
''' share the form, and each button shows one of them and hides the others; the help topic follows
''' whichever panel is visible. Shared globals carry the database path, report choice and return
''' form between forms, and mlCatID keys the attached files and costs.
''' </summary>
Public Class frmStag
    Public mMode As String
    Public mlCatID As Int64
    Private Sub frmStag_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Set on every activation, not only at load, so coming back from another form puts the
        ' shared report type back to this form's value.
        gsReportType = "Client"
    End Sub
    Private Sub frmStag_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dFoDa As System.Data.OleDb.OleDbDataAdapter
        Dim sFoSt As String
        Dim sConStr As String
        Dim dFoDT As DataTable
        Dim ctl As Control

        mlCatID = 24
        Me.Label1.Text = "Stag Night"
        Me.lblSupNam.Text = "Stag Night"
        Me.lblSupNam2.Text = "Stag Night"
        Me.Label3.Text = "Stag Night Reports"

        ' The name, bride and groom come from shared globals. When a wedding date is known, a
        ' third line with that date and glDaysLeft is appended; otherwise the separate date label
        ' is blanked.
        Me.lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            Me.lblWeddingDate.Text = ""
        Else
            Me.lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ' Every database call in this form builds its own connection from gsDBFile rather than
        ' sharing one.
        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFoSt = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        dFoDa = New System.Data.OleDb.OleDbDataAdapter(sFoSt, sConStr)
        dFoDT = New DataTable
        dFoDa.Fill(dFoDT)
        Me.cboSupplier.DataSource = dFoDT
        Me.cboSupplier.DisplayMember = "SupNam"
        Me.cboSupplier.ValueMember = "SupID"
        ' -1 leaves the list with no supplier chosen until DisplayData selects the stored one.
        Me.cboSupplier.SelectedValue = -1

        ' Must run after the supplier list is bound, because it selects the stored supplier by
        ' SupID.
        Call DisplayData()

        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Only direct children of the form are recoloured; controls inside the panels keep their
        ' designer colours.
        For Each ctl In Me.Controls
            If TypeOf ctl Is Label Then ctl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctl Is Panel Then ctl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctl Is Button Then ctl.BackColor = Color.FromArgb(194, 194, 194)
        Next

        ' The entry opens with its inputs locked; btnUpdate is what unlocks them.
        For Each ctl In Me.pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then ctl.Enabled = False
            If TypeOf ctl Is ComboBox Then ctl.Enabled = False
            If TypeOf ctl Is CheckBox Then ctl.Enabled = False
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = False
        Next

    End Sub
    Private Sub frmStag_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result As Integer

        ' Only the details panel asks for confirmation. End stops the whole application at once,
        ' so closing this form quits the program unless the user answers No here.
        If Me.pnlToDoItem.Visible = True Then
            result = MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                e.Cancel = True
                Return
            Else
                End
            End If
        Else
            End
        End If

    End Sub
    ''' <summary>
    ''' Reloads the stored entry and resets the form to read-only view. Because of the inner join, a
    ''' Stag row whose SupID has no Suppliers row is not returned, and the form then shows as empty.
    ''' Only the first row is read, which fits btnSave keeping the table to one row. The date
    ''' columns hold strings, and an empty string means the date is unset.
    ''' </summary>
    Private Sub DisplayData()
        Dim dFoDa As System.Data.OleDb.OleDbDataAdapter
        Dim sFoSt As String
        Dim sConStr As String
        Dim dFoDT As DataTable
        Dim dFoRo As DataRow
        Dim ctl As Control

        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFoSt = "SELECT Stag.*, Suppliers.SupNam FROM Stag INNER JOIN Suppliers ON Stag.SupID = Suppliers.SupID;"
        dFoDa = New System.Data.OleDb.OleDbDataAdapter(sFoSt, sConStr)
        dFoDT = New DataTable
        Me.mMode = ""
        dFoDa.Fill(dFoDT)
        If dFoDT.Rows.Count <> 0 Then
            dFoRo = dFoDT.Rows(0)

            cboSupplier.SelectedValue = dFoRo("SupID")
            txtChosen.Text = dFoRo("Chosen")
            txtDest.Text = dFoRo("Dest")
            txtGuests.Text = dFoRo("Guests")
            txtOrganiser.Text = dFoRo("Organiser")
            ' An empty BkDat unticks the box and hides the picker. Otherwise CDate parses the
            ' stored text in the current culture, the same short-date form that btnSave writes.
            If dFoRo("BkDat") = "" Then
                Me.chkBkDat.Checked = False
                Me.datBkDat.Visible = False
            Else
                Me.chkBkDat.Checked = True
                Me.datBkDat.Visible = True
                Me.datBkDat.Value = CDate(dFoRo("BkDat"))
            End If
            If dFoRo("DepDat") = "" Then
                Me.chkDepDat.Checked = False
                Me.datDepDat.Visible = False
            Else
                Me.chkDepDat.Checked = True
                Me.datDepDat.Visible = True
                Me.datDepDat.Value = CDate(dFoRo("DepDat"))
            End If
            If dFoRo("RetDat") = "" Then
                Me.chkRetDat.Checked = False
                Me.datRetDat.Visible = False
            Else
                Me.chkRetDat.Checked = True
                Me.datRetDat.Visible = True
                Me.datRetDat.Value = CDate(dFoRo("RetDat"))
            End If
            Me.txtNotes.Text = dFoRo("PartyNotes")
        Else
            ' No stored entry: every field is blanked and all three dates are shown as unset.
            Me.cboSupplier.Text = ""
            Me.cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            Me.cboSupplier.SelectedIndex = -1
            Me.txtChosen.Text = ""
            Me.txtDest.Text = ""
            Me.txtGuests.Text = ""
            Me.txtOrganiser.Text = ""
            Me.chkBkDat.Checked = False
            Me.datBkDat.Visible = False
            Me.chkDepDat.Checked = False
            Me.datDepDat.Visible = False
            Me.chkRetDat.Checked = False
            Me.datRetDat.Visible = False
            Me.txtNotes.Text = ""
        End If

        ' Inputs are locked and every button in the panel is enabled. The explicit settings after
        ' the loop then leave Save and Cancel hidden and disabled, even if the loop enabled them.
        For Each ctl In Me.pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then ctl.Enabled = False
            If TypeOf ctl Is ComboBox Then ctl.Enabled = False
            If TypeOf ctl Is CheckBox Then ctl.Enabled = False
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = False
            If TypeOf ctl Is Button Then ctl.Enabled = True
        Next

        Me.btnUpdate.Visible = True
        Me.btnUpdate.Enabled = True
        Me.btnSave.Visible = False
        Me.btnSave.Enabled = False
        Me.btnCancel.Visible = False
        Me.btnCancel.Enabled = False
        Me.btnDelete.Visible = True
        Me.btnDelete.Enabled = True
    End Sub
    ''' <summary>
    ''' Hands back to the to-do list, placed and sized over this form, then disposes this form
    ''' rather than hiding it.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height

        Me.Dispose()
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Leaves the report panel for the details panel.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub
    ''' <summary>
    ''' Both panels are made visible, but the details panel is brought in front, so it is the one
    ''' seen. The help handler also picks the details topic, because it tests that panel first.
    ''' </summary>
    Private Sub frmStag_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    ''' <summary>
    ''' Same return to the to-do list as btnMainMenu2.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height

        Me.Dispose()
    End Sub
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        ' The report panel is brought forward and the other three panels are hidden.
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        ' Returns from the notes panel to the details panel.
        Me.mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Same return to the to-do list as btnMainMenu2.
    ''' </summary>
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height

        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Writes only the notes text, leaving the other fields that btnSave stores untouched.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim connection As Object
        Dim sqlCmd As String
        Dim command2 As System.Data.OleDb.OleDbCommand
        Dim rowsUpdated As Integer

        connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' There is no WHERE clause, so PartyNotes is set on every Stag row. When no Stag row
        ' exists yet, nothing is changed and the user is told so.
        sqlCmd = "UPDATE Stag SET PartyNotes = ?"

        command2 = New System.Data.OleDb.OleDbCommand(sqlCmd, connection)
        connection.Open()
        cmd = New System.Data.OleDb.OleDbCommand(sqlCmd, connection)
        cmd.Parameters.AddWithValue("@PartyNotes", Me.txtNotes.Text)
        Try
            ' The connection is closed in Finally, so a failed update still releases it. The
            ' exception then leaves the handler before either message is shown.
            rowsUpdated = cmd.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try

        If rowsUpdated = 0 Then
            MessageBox.Show("Please save the stag night details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        Dim SHOW_REPORT As frmPreview

        ' Runs the notes save first, so the printed report uses the text now in the box.
        Call btnSaveNotes.PerformClick()

        ' The report file name and an empty formula are placed in the shared globals before the
        ' preview form is created.
        gsReportFile = "notstag.rpt"
        gsFormula = ""

        SHOW_REPORT = New frmPreview
        SHOW_REPORT.Show()

    End Sub
    ''' <summary>
    ''' Loads the files attached under mlCatID into the grid, then switches to the attachment panel
    ''' with both entry boxes cleared.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim dFoDa As System.Data.OleDb.OleDbDataAdapter
        Dim sFoSt As String
        Dim sConStr As String
        Dim dFoDT As DataTable

        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' mlCatID is numeric and is joined into the SQL text; file paths elsewhere go in as
        ' parameters.
        sFoSt = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        dFoDa = New System.Data.OleDb.OleDbDataAdapter(sFoSt, sConStr)
        dFoDT = New DataTable
        dFoDa.Fill(dFoDT)

        If dFoDT.Rows.Count <> 0 Then
            Me.grdDocs.Visible = True
            Me.grdDocs.DataSource = dFoDT
            ' Columns are addressed by their position in the Select * result. The first two are
            ' hidden, and the third and fourth must be the path and description, which
            ' grdDocs_CellClick reads at the same positions.
            Me.grdDocs.Columns(0).Visible = False
            Me.grdDocs.Columns(1).Visible = False
            Me.grdDocs.Columns(2).HeaderText = "File name"
            Me.grdDocs.Columns(3).HeaderText = "Description"
            Me.grdDocs.Font = New Font("Arial", 10)
        Else
            ' With no attachments the grid is hidden instead of showing empty columns.
            Me.grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub
    ''' <summary>
    ''' Same return to the to-do list as btnMainMenu2.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height

        Me.Dispose()
    End Sub
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        ' Returns from the attachment panel to the details panel, hiding the other three panels.
        Me.mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Attaches the chosen file under this category. It first checks that a path is given, the file
    ''' exists and a description is entered.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim connection As Object
        Dim command2 As System.Data.OleDb.OleDbCommand

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Err.Clear()

        ' From here on, a failing statement is skipped and execution carries on, so the insert
        ' still runs if the delete fails. Err is checked once, after both commands.
        On Error Resume Next

        ' Removing any row with the same path first makes this a replace. For example, attaching a
        ' file already in the list with a new description leaves one row holding the new
        ' description.
        SQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"

        cmd = New System.Data.OleDb.OleDbCommand
        command2 = New System.Data.OleDb.OleDbCommand(SQL, connection)
        connection.Open()
        cmd = New System.Data.OleDb.OleDbCommand(SQL, connection)
        cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        cmd.ExecuteNonQuery()
        connection.Close()

        SQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ",?,?)"

        command2 = New System.Data.OleDb.OleDbCommand(SQL, connection)
        connection.Open()
        cmd = New System.Data.OleDb.OleDbCommand(SQL, connection)
        cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        cmd.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        cmd.ExecuteNonQuery()
        connection.Close()

        ' A non-zero Err means some step failed. The message shows its description, and the grid
        ' is not refreshed.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be attached." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        Dim dFoDa As System.Data.OleDb.OleDbDataAdapter
        Dim sFoSt As String
        Dim sConStr As String
        Dim dFoDT As DataTable

        'Refresh grid
        Me.grdDocs.Columns.Clear()

        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFoSt = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        dFoDa = New System.Data.OleDb.OleDbDataAdapter(sFoSt, sConStr)
        dFoDT = New DataTable
        dFoDa.Fill(dFoDT)

        If dFoDT.Rows.Count <> 0 Then
            Me.grdDocs.Visible = True
            Me.grdDocs.DataSource = dFoDT
            Me.grdDocs.Columns(0).Visible = False
            Me.grdDocs.Columns(1).Visible = False
            Me.grdDocs.Columns(2).HeaderText = "File name"
            Me.grdDocs.Columns(3).HeaderText = "Description"
            Me.grdDocs.Font = New Font("Arial", 10)
        Else
            Me.grdDocs.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Deletes the attachment whose path is in the box, which grdDocs_CellClick fills from the
    ''' clicked row. If the path was edited so that no row matches, nothing is removed and no
    ''' message says so.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim connection As Object
        Dim command2 As System.Data.OleDb.OleDbCommand

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        SQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"

        command2 = New System.Data.OleDb.OleDbCommand(SQL, connection)
        connection.Open()
        cmd = New System.Data.OleDb.OleDbCommand(SQL, connection)
        cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        ' Close runs in Finally, so a failing delete still releases the connection. The exception
        ' then ends the handler before the grid refresh.
        Try
            cmd.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try

        Dim dFoDa As System.Data.OleDb.OleDbDataAdapter
        Dim sFoSt As String
        Dim sConStr As String
        Dim dFoDT As DataTable

        'Refresh grid
        Me.grdDocs.Columns.Clear()

        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFoSt = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        dFoDa = New System.Data.OleDb.OleDbDataAdapter(sFoSt, sConStr)
        dFoDT = New DataTable
        dFoDa.Fill(dFoDT)

        If dFoDT.Rows.Count <> 0 Then
            Me.grdDocs.Visible = True
            Me.grdDocs.DataSource = dFoDT
            Me.grdDocs.Columns(0).Visible = False
            Me.grdDocs.Columns(1).Visible = False
            Me.grdDocs.Columns(2).HeaderText = "File name"
            Me.grdDocs.Columns(3).HeaderText = "Description"
            Me.grdDocs.Font = New Font("Arial", 10)
        Else
            Me.grdDocs.Visible = False
        End If

        ' The boxes are cleared, so a further Delete or View first needs a new row to be chosen.
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub
    ''' <summary>
    ''' Copies the current row's path and description into the boxes that Save, Delete and View act
    ''' on. Cells 2 and 3 are the same positions that btnAttFil renames.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Process.Start with a file path hands it to the shell, which opens it in the program
        ' registered for its file type.
        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub
    ''' <summary>
    ''' The first visible panel, tested in this order, chooses the help topic; if none is visible,
    ''' no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        Me.HelpProvider1.HelpNamespace = gsHelpFile

        If pnlToDoItem.Visible = True Then
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible = True Then
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible = True Then
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible = True Then
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub
    ''' <summary>
    ''' Each ticked option sets its report file and opens a preview; with no option ticked, nothing
    ''' happens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim SHOW_REPORT As frmPreview

        If Me.rad1.Checked = True Then
            gsReportFile = "stag.rpt"
            gsFormula = ""

            SHOW_REPORT = New frmPreview
            SHOW_REPORT.Show()
        End If

        If Me.rad2.Checked = True Then
            gsReportFile = "supstag.rpt"
            gsFormula = ""

            SHOW_REPORT = New frmPreview
            SHOW_REPORT.Show()
        End If

        If Me.rad3.Checked = True Then
            gsReportFile = "cosstag.rpt"
            gsFormula = ""

            SHOW_REPORT = New frmPreview
            SHOW_REPORT.Show()
        End If

    End Sub
    ''' <summary>
    ''' The date picker is shown only while its box is ticked, and an unticked box makes btnSave
    ''' store an empty string for that date. DisplayData sets Checked as well, so loading a row also
    ''' runs these handlers.
    ''' </summary>
    Private Sub chkDepDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepDat.CheckedChanged
        If chkDepDat.Checked = True Then
            datDepDat.Visible = True
        Else
            datDepDat.Visible = False
        End If
    End Sub
    Private Sub chkRetDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRetDat.CheckedChanged
        If chkRetDat.Checked = True Then
            datRetDat.Visible = True
        Else
            datRetDat.Visible = False
        End If
    End Sub
    Private Sub chkBkDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBkDat.CheckedChanged
        If chkBkDat.Checked = True Then
            datBkDat.Visible = True
        Else
            datBkDat.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Replaces the single stored entry with the values on screen inside one transaction. It then
    ''' passes the dates to TalleTroDecs and returns to the read-only view.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim connection As Object
        Dim command2 As System.Data.OleDb.OleDbCommand
        Dim sBkDat As String
        Dim sDepDat As String
        Dim sRetDat As String

        ' SelectedValue is Nothing when no supplier is chosen, as after DisplayData finds an empty
        ' table.
        If Me.cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        If Me.chkBkDat.Checked = True Then
            ' ToShortDateString gives the current culture's short date without the time.
            ' Left(…, 10) keeps at most the first ten characters, e.g. "dd/MM/yyyy".
            sBkDat = Me.datBkDat.Value.ToShortDateString()
            sBkDat = Microsoft.VisualBasic.Left(sBkDat, 10)
        Else
            sBkDat = ""
        End If

        If Me.chkDepDat.Checked = True Then
            sDepDat = Me.datDepDat.Value.ToShortDateString()
            sDepDat = Microsoft.VisualBasic.Left(sDepDat, 10)
        Else
            sDepDat = ""
        End If

        If Me.chkRetDat.Checked = True Then
            sRetDat = Me.datRetDat.Value.ToShortDateString()
            sRetDat = Microsoft.VisualBasic.Left(sRetDat, 10)
        Else
            sRetDat = ""
        End If

        ' Deleting every row before inserting keeps the Stag table to one row, which DisplayData
        ' reads as Rows(0).
        SQL = "DELETE * FROM Stag"

        command2 = New System.Data.OleDb.OleDbCommand(SQL, connection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        connection.Open()
        Dim oTrans As System.Data.OleDb.OleDbTransaction = connection.BeginTransaction()
        cmd = New System.Data.OleDb.OleDbCommand(SQL, connection, oTrans)
        Try
            cmd.ExecuteNonQuery()

            SQL = "INSERT INTO Stag(SupID, Chosen, Dest, Guests, Organiser, PartyNotes, BkDat, DepDat, RetDat) "
            ' SupID is joined into the text as a number. The eight ? markers are filled by
            ' position, so the AddWithValue calls must stay in the INSERT's column order, Chosen
            ' through RetDat.
            SQL = SQL & "VALUES (" & Me.cboSupplier.SelectedValue & ",?,?,?,?,?,?,?,?)"

            command2 = New System.Data.OleDb.OleDbCommand(SQL, connection)
            cmd = New System.Data.OleDb.OleDbCommand(SQL, connection, oTrans)
            cmd.Parameters.AddWithValue("@Chosen", Me.txtChosen.Text)
            cmd.Parameters.AddWithValue("@Dest", Me.txtDest.Text)
            cmd.Parameters.AddWithValue("@Guests", Me.txtGuests.Text)
            cmd.Parameters.AddWithValue("@Organiser", Me.txtOrganiser.Text)
            cmd.Parameters.AddWithValue("@PartyNotes", Me.txtNotes.Text)
            cmd.Parameters.AddWithValue("@BkDat", sBkDat)
            cmd.Parameters.AddWithValue("@DepDat", sDepDat)
            cmd.Parameters.AddWithValue("@RetDat", sRetDat)
            cmd.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            ' Finally closes the connection even if a command throws. In that case the exception
            ' leaves the handler, and the success message, calendar calls and refresh do not run.
            connection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Each date goes to UpdateCountDownCalendar with its Stag field key; an unset date is
        ' passed as an empty string.
        TalleTroDecs.UpdateCountDownCalendar(sBkDat, "AUTO", "Stag.BkDat", "", 0)
        TalleTroDecs.UpdateCountDownCalendar(sDepDat, "AUTO", "Stag.DepDat", "", 0)
        TalleTroDecs.UpdateCountDownCalendar(sRetDat, "AUTO", "Stag.RetDat", "", 0)

        Me.mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        Call DisplayData()
    End Sub
    ''' <summary>
    ''' Opens the supplier form on the current supplier and hides this form instead of disposing it.
    ''' gFrmReturnTo and gbReturnToMenu are set before the other form is shown.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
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
    ''' <summary>
    ''' Same hand-off as btnSuppliers, passing the category key through glCatID instead of a
    ''' supplier.
    ''' </summary>
    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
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
    ''' Reloads the supplier list each time the list opens, so changes to the Suppliers table since
    ''' load appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim dFoDa As System.Data.OleDb.OleDbDataAdapter
        Dim sFoSt As String
        Dim sConStr As String
        Dim dFoDT As DataTable

        sConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFoSt = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        dFoDa = New System.Data.OleDb.OleDbDataAdapter(sFoSt, sConStr)
        dFoDT = New DataTable
        dFoDa.Fill(dFoDT)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = Me.cboSupplier.SelectedValue
        Me.cboSupplier.DataSource = dFoDT
        Me.cboSupplier.DisplayMember = "SupNam"
        Me.cboSupplier.ValueMember = "SupID"
        ' If gives -1 when nothing was selected before, so an empty choice stays empty.
        Me.cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub
    ''' <summary>
    ''' Switches the details panel into edit mode: inputs are unlocked and every button inside the
    ''' panel is disabled.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctl As Control
        For Each ctl In Me.pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then ctl.Enabled = True
            If TypeOf ctl Is ComboBox Then ctl.Enabled = True
            If TypeOf ctl Is CheckBox Then ctl.Enabled = True
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = True
            If TypeOf ctl Is Button Then ctl.Enabled = False
        Next

        ' These settings come after the loop because any of these buttons inside the panel were
        ' just disabled there. Save and Cancel are re-enabled, and Update and Delete are hidden.
        Me.btnUpdate.Visible = False
        Me.btnSave.Visible = True
        Me.btnSave.Enabled = True
        Me.btnCancel.Visible = True
        Me.btnCancel.Enabled = True
        Me.btnDelete.Visible = False
        Me.btnDelete.Enabled = False
    End Sub
    ''' <summary>
    ''' Discards edits by reloading the stored entry, which also returns the panel to read-only.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DisplayData()
    End Sub

    ''' <summary>
    ''' Clears the stored entry after confirmation, blanks the three calendar dates and reloads the
    ''' now-empty form.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim connection As Object
        Dim command2 As System.Data.OleDb.OleDbCommand

        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        connection = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' There is no WHERE clause, so every Stag row is removed, in line with the single row that
        ' btnSave keeps.
        SQL = "DELETE * FROM Stag"

        command2 = New System.Data.OleDb.OleDbCommand(SQL, connection)
        connection.Open()
        cmd = New System.Data.OleDb.OleDbCommand(SQL, connection)
        Try
            cmd.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try

        ' The dates are passed as empty strings under the same field keys that btnSave uses.
        TalleTroDecs.UpdateCountDownCalendar("", "AUTO", "Stag.BkDat", "", 0)
        TalleTroDecs.UpdateCountDownCalendar("", "AUTO", "Stag.DepDat", "", 0)
        TalleTroDecs.UpdateCountDownCalendar("", "AUTO", "Stag.RetDat", "", 0)

        Call DisplayData()
    End Sub
End Class
