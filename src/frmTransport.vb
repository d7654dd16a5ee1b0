''' <summary>
''' Shows, edits and deletes the stored transport booking, manages attached files for one category,
''' saves notes and opens report previews. Load binds the supplier list and calls DisplayData, which
''' reads the first Transport row into the item panel and puts it in a read-only state. btnUpdate
''' unlocks the inputs, and btnSave then replaces the table's contents with one row inside a
''' transaction before calling DisplayData again. Four panels (item, reports, notes, attachments)
''' share the form, and the Back and menu buttons switch between them. State crosses forms through
''' globals such as gsDBFile, gsReportFile, gsFormula and gFrmReturnTo, and mlCatID, set to 9 on
''' load, keys the attachment rows and the costs form.
''' </summary>
Public Class frmTransport
    ''' <summary>
    ''' Set to an empty string by DisplayData, btnSave and the Back buttons; nothing in this form
    ''' branches on its value.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' Runs every time the form gains focus, including when it is shown again after the suppliers
    ''' or costs form, so the shared report type is reset to "Client" each time.
    ''' </summary>
    Private Sub frmTransport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
    End Sub

    Private Sub frmTransport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim db As String
        Dim adp As OleDb.OleDbDataAdapter
        Dim strSelect As String
        Dim dt As DataTable
        Dim cCtrl As Control

        mlCatID = 9

        Label1.Text = "Transport"
        lblSupNam.Text = "Transport"
        lblSupNam2.Text = "Transport"
        Label3.Text = "Transport Reports"

        ' Header lines are joined with CR-LF, and the date line is appended only when a date is
        ' known; for example, glDaysLeft 42 makes the last line end in "(42 days to go)".
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom

        ' With no date, lblWeddingDate is blanked; with a date, lblWeddingDate is left as designed
        ' and the date goes into lblBrideGroom instead.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ' Each method builds its own Jet connection string from gsDBFile, so no connection is held
        ' open between calls.
        db = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        ' Suppliers are sorted by name; SupNam is the text shown, and SupID is the value btnSave
        ' writes into Transport.
        strSelect = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        adp = New OleDb.OleDbDataAdapter(strSelect, db)
        dt = New DataTable
        adp.Fill(dt)
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Starts with no chosen supplier; DisplayData, called next, selects the stored one when a
        ' Transport row exists.
        cboSupplier.SelectedValue = -1

        ' Must come after the combo is bound, because DisplayData selects the supplier by SupID.
        DisplayData()

        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Me.Controls holds only the form's direct children, so labels and buttons inside the
        ' panels are not recolored here, though the panels themselves are.
        For Each cCtrl In Me.Controls
            If TypeOf cCtrl Is Label Then cCtrl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf cCtrl Is Panel Then cCtrl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf cCtrl Is Button Then cCtrl.BackColor = Color.FromArgb(194, 194, 194)
        Next

        ' Repeats the lock DisplayData has just applied; only btnUpdate unlocks these inputs.
        For Each cCtrl In pnlToDoItem.Controls
            If TypeOf cCtrl Is TextBox Then cCtrl.Enabled = False
            If TypeOf cCtrl Is ComboBox Then cCtrl.Enabled = False
            If TypeOf cCtrl Is CheckBox Then cCtrl.Enabled = False
            If TypeOf cCtrl Is DateTimePicker Then cCtrl.Enabled = False
        Next

    End Sub
    ''' <summary>
    ''' Asks for confirmation only while the item panel is visible; from the other panels the form
    ''' closes with no prompt.
    ''' </summary>
    Private Sub frmTransport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Answering No cancels the close and returns before End; any other path reaches End, which
        ' stops the whole program, not just this form.
        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        End
    End Sub
    ''' <summary>
    ''' Reloads the stored booking into the item panel and sets the view state: inputs disabled,
    ''' Update and Delete shown, Save and Cancel hidden. Load, btnSave, btnCancel and btnDelete all
    ''' come back through here.
    ''' </summary>
    Private Sub DisplayData()
        Dim db As String
        Dim adp As OleDb.OleDbDataAdapter
        Dim strSelect As String
        Dim dt As DataTable
        Dim cCtrl As Control
        Dim r As System.Data.DataRow

        db = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' The INNER JOIN drops a Transport row whose SupID has no match in Suppliers, and the form
        ' then shows the empty case below.
        strSelect = "SELECT Transport.*, Suppliers.SupNam FROM Transport INNER JOIN Suppliers ON Transport.SupID = Suppliers.SupID;"
        adp = New OleDb.OleDbDataAdapter(strSelect, db)
        dt = New DataTable

        mMode = ""
        adp.Fill(dt)

        ' An empty table, as left by btnDelete, blanks every field and hides both date pickers.
        If dt.Rows.Count = 0 Then
            'there is no supplier, so don't set the values

            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1

            txtCerBridTrans.Text = ""
            txtCerGroTrans.Text = ""
            txtCerOthTrans.Text = ""
            txtRecBGTrans.Text = ""
            txtRecOthTrans.Text = ""
            txtACCBGTrans.Text = ""
            txtACCOthTrans.Text = ""
            txtTransTime.Text = ""
            txtTransLoc.Text = ""
            chkProv.Checked = False
            datProv.Visible = False
            chkConf.Checked = False
            datConf.Visible = False
            txtNotes.Text = ""
        Else

            r = dt.Rows(0) 'should only be one record anyway
            ' Selecting by value works only because Load has already bound the combo to Suppliers.
            cboSupplier.SelectedValue = r.Item("SupID")
            txtCerBridTrans.Text = r.Item("CerBridTrans")
            txtCerGroTrans.Text = r.Item("CerGroTrans")
            txtCerOthTrans.Text = r.Item("CerOthTrans")
            txtRecBGTrans.Text = r.Item("RecBGTrans")
            txtRecOthTrans.Text = r.Item("RecOthTrans")
            txtACCBGTrans.Text = r.Item("ACCBGTrans")
            txtACCOthTrans.Text = r.Item("ACCOthTrans")

            txtTransTime.Text = r.Item("TransTime")
            txtTransLoc.Text = r.Item("TransLoc")

            ' btnSave writes an empty string for an unchecked date, so an empty value maps back to
            ' an unchecked box with a hidden picker; any other value is assigned to the picker as
            ' a date.
            If r.Item("ProvBkDat") = "" Then
                chkProv.Checked = False
                datProv.Visible = False
            Else
                chkProv.Checked = True
                datProv.Visible = True
                datProv.Value = r.Item("ProvBkDat")
            End If

            If r.Item("BkCon") = "" Then
                chkConf.Checked = False
                datConf.Visible = False
            Else
                chkConf.Checked = True
                datConf.Visible = True
                datConf.Value = r.Item("BkCon")
            End If

            txtNotes.Text = r.Item("TransportNotes")
        End If

        ' Disables the inputs but enables every button in the panel, undoing btnUpdate, which
        ' disabled them.
        For Each cCtrl In pnlToDoItem.Controls
            If TypeOf cCtrl Is TextBox Then cCtrl.Enabled = False
            If TypeOf cCtrl Is ComboBox Then cCtrl.Enabled = False
            If TypeOf cCtrl Is CheckBox Then cCtrl.Enabled = False
            If TypeOf cCtrl Is DateTimePicker Then cCtrl.Enabled = False
            If TypeOf cCtrl Is Button Then cCtrl.Enabled = True
        Next

        ' Only Update and Delete are offered in the view state; Save and Cancel appear only after
        ' btnUpdate.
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
    ''' Opens the to-do list at this form's position and size, then disposes this form, so edits
    ''' that have not been saved are dropped.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns from the reports panel; the notes and attachment panels are left as they are.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub


    ''' <summary>
    ''' Keeps the picker visible exactly while the box is checked, and btnSave reads the picker only
    ''' in that case.
    ''' </summary>
    Private Sub chkProv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProv.CheckedChanged
        If chkProv.Checked Then
            datProv.Visible = True
        Else
            datProv.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The same rule applies to the confirmation date.
    ''' </summary>
    Private Sub chkConf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConf.CheckedChanged
        If chkConf.Checked Then
            datConf.Visible = True
        Else
            datConf.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both panels are made visible with the item panel on top, so the help lookup and the close
    ''' prompt act as if the item panel is showing.
    ''' </summary>
    Private Sub frmTransport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True

    End Sub

    ''' <summary>
    ''' Same move to the to-do list as btnMainMenu2.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click

        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the reports panel alone; btnBack returns from it.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub
    ''' <summary>
    ''' Back from the notes panel. Notes not saved with btnSaveNotes stay in txtNotes, and the next
    ''' btnSave writes them into the row.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Same move to the to-do list as btnMainMenu2.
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
    ''' Writes txtNotes into TransportNotes; nRows counts the rows the UPDATE touched.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim myCommand As New OleDb.OleDbCommand
        Dim myConnection As Object
        Dim strUpdate As String
        Dim cmd As OleDb.OleDbCommand

        myConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        strUpdate = "UPDATE Transport SET TransportNotes = ?"
        cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
        Dim nRows As Integer
        myConnection.Open()
        Try
            myCommand = New OleDb.OleDbCommand(strUpdate, myConnection)
            myCommand.Parameters.AddWithValue("?", txtNotes.Text)
            nRows = myCommand.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try

        ' Zero rows means the Transport table is empty, so the notes were not stored and remain
        ' only in txtNotes.
        If nRows = 0 Then
            MessageBox.Show("Please save the transport details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Shows the notes panel alone.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Runs the notes save first so the report sees the current text. If that save finds no row it
    ''' warns, but the preview still opens.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        btnSaveNotes.PerformClick()
        ' Sets the shared report globals before the preview form is created.
        gsReportFile = "nottransport.rpt"
        gsFormula = ""
        Dim f2 As New frmPreview
        f2.Show()
    End Sub


    ''' <summary>
    ''' Loads the attachment rows for mlCatID into grdDocs and switches to the attachments panel
    ''' with empty inputs; an empty result hides the grid instead of showing it empty.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        Dim db As String
        Dim adp As OleDb.OleDbDataAdapter
        Dim strSelect As String
        Dim dt As DataTable

        db = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' mlCatID is a Long, so the filter reads as a plain number, for example CatID = 9.
        strSelect = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adp = New OleDb.OleDbDataAdapter(strSelect, db)
        dt = New DataTable
        adp.Fill(dt)
        If dt.Rows.Count = 0 Then
            grdDocs.Visible = False
        Else
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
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
    ''' Same move to the to-do list as btnMainMenu2.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Back from the attachments panel to the item panel.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    ''' <summary>
    ''' Only fills txtFilePath; nothing is stored until btnSaveDoc.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Validates the path and description, replaces any row with the same category and path, then
    ''' reloads the grid. For example, saving a listed path with a new description deletes the old
    ''' row and inserts a new one, so the grid still lists the path once.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        ' The file must exist when it is attached, but only its path string is stored in the
        ' database.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If IO.File.Exists(txtFilePath.Text) = False Then
                MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim strUpdate As String
        Dim strSelect As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myConnection As Object
        Dim cmd As OleDb.OleDbCommand
        Dim adp As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        myConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        ' From here on, each run-time error is skipped and the next line runs. Err keeps the
        ' latest error but is checked only after the insert, and this mode stays on through the
        ' grid reload.
        On Error Resume Next
        ' Deleting first turns the insert below into a replace keyed on CatID plus path.
        strUpdate = "DELETE * FROM ToDoFiles WHERE CatID = ? AND FilePath = ?"
        cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
        myConnection.Open()
        myCommand = New OleDb.OleDbCommand(strUpdate, myConnection)
        myCommand.Parameters.AddWithValue("?", mlCatID)
        myCommand.Parameters.AddWithValue("?", txtFilePath.Text)
        myCommand.ExecuteNonQuery()
        myConnection.Close()

        strUpdate = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (?, ?, ?)"
        cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
        myConnection.Open()
        myCommand = New OleDb.OleDbCommand(strUpdate, myConnection)
        myCommand.Parameters.AddWithValue("?", mlCatID)
        myCommand.Parameters.AddWithValue("?", txtFilePath.Text)
        myCommand.Parameters.AddWithValue("?", txtDocDes.Text)
        myCommand.ExecuteNonQuery()
        myConnection.Close()
        ' An error raised by the delete, the insert or the connection calls shows up here; its
        ' description is shown and the grid is not reloaded.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

        ' Clearing the columns before rebinding makes the positional hide and relabel calls below
        ' act on freshly generated columns.
        grdDocs.Columns.Clear()

        ' Here strSelect holds the connection string and strPassword holds the SELECT; the adapter
        ' takes the query first.
        strSelect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        Dim strPassword As String
        strPassword = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adp = New OleDb.OleDbDataAdapter(strPassword, strSelect)
        dt = New DataTable
        adp.Fill(dt)
        If dt.Rows.Count = 0 Then
            grdDocs.Visible = False
        Else
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        End If
    End Sub

    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        ' The path comes from a grid click or from typing. A path that matches no row deletes
        ' nothing, and the inputs are still cleared.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim strUpdate As String
        Dim strSelect As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myConnection As Object
        Dim cmd As OleDb.OleDbCommand
        Dim adp As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        myConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        strUpdate = "DELETE * FROM ToDoFiles WHERE CatID = ? AND FilePath = ?"
        cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
        myConnection.Open()
        Try
            myCommand = New OleDb.OleDbCommand(strUpdate, myConnection)
            myCommand.Parameters.AddWithValue("?", mlCatID)
            myCommand.Parameters.AddWithValue("?", txtFilePath.Text)
            myCommand.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try

        ' As in btnSaveDoc, columns are cleared before rebinding so the positional settings apply
        ' to the new columns.
        grdDocs.Columns.Clear()

        strSelect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        Dim strPassword As String
        strPassword = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adp = New OleDb.OleDbDataAdapter(strPassword, strSelect)
        dt = New DataTable
        adp.Fill(dt)

        If dt.Rows.Count = 0 Then
            grdDocs.Visible = False
        Else
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        End If
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    ''' <summary>
    ''' Copies cells 2 and 3 of the current row, the columns headed "File name" and "Description",
    ''' into the inputs that the save, delete and view buttons act on.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' Passes the path to Process.Start only after checking that a file still exists there, since a
    ''' stored path can outlive its file.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If IO.File.Exists(txtFilePath.Text) = False Then
                MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Picks the topic from the first visible panel, in the order item, attachments, notes,
    ''' reports. After Shown, both the item and reports panels are visible, and the item topic wins;
    ''' with no panel visible, no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlToDoItem.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
            Exit Sub
        End If
        If pnlAttach.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
            Exit Sub
        End If
        If pnlNotes.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
            Exit Sub
        End If
        If pnlReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Each checked radio sets the report globals and opens its own preview; with none checked,
    ''' nothing happens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If rad1.Checked = True Then
            gsReportFile = "transport.rpt"
            gsFormula = ""
            Dim f2 As New frmPreview
            f2.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "suptransport.rpt"
            gsFormula = ""
            Dim f2 As New frmPreview
            f2.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "costransport.rpt"
            gsFormula = ""
            Dim f2 As New frmPreview
            f2.Show()
        End If
    End Sub


    ''' <summary>
    ''' Saves the item panel as the one Transport row, passes its two dates to
    ''' UpdateCountDownCalendar and returns to the view state through DisplayData.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SelectedValue is Nothing when no supplier is chosen; this is the only input check before
        ' saving.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim strUpdate As String
        Dim myConnection As Object
        Dim cmd As OleDb.OleDbCommand
        Dim myCommand As New OleDb.OleDbCommand

        myConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        Dim dProv, dConf As String

        If chkProv.Checked Then
            ' The date is stored as text. ToShortDateString uses the current culture and leaves
            ' out the time, and Left 10 keeps at most ten characters, so "dd/MM/yyyy" is stored.
            dProv = datProv.Value.ToShortDateString()
            dProv = Strings.Left(dProv, 10)
        Else
            ' An empty string, not a null, marks an unchecked date, and DisplayData tests for
            ' exactly that.
            dProv = ""
        End If

        If chkConf.Checked Then
            dConf = datConf.Value.ToShortDateString()
            dConf = Strings.Left(dConf, 10)
        Else
            dConf = ""
        End If

        ' Transport is kept to a single row: every Save wipes the table and inserts one fresh row.
        ' That is why DisplayData reads only Rows(0) and why the notes update below needs no WHERE
        ' clause.
        strUpdate = "DELETE * FROM Transport"
        cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        myConnection.Open()
        Dim oTrans As OleDb.OleDbTransaction = myConnection.BeginTransaction()
        Try
            myCommand = New OleDb.OleDbCommand(strUpdate, myConnection, oTrans)
            myCommand.ExecuteNonQuery()

            strUpdate = "INSERT INTO Transport (SupID, CerBridTrans, CerGroTrans, CerOthTrans, RecBGTrans, RecOthTrans, AccBGTrans, AccOthTrans, TransportNotes, TransTime, TransLoc, ProvBkDat, BkCon) "
            strUpdate = strUpdate & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
            myCommand = New OleDb.OleDbCommand(strUpdate, myConnection, oTrans)
            ' OleDb binds ? parameters by position, so these calls must follow the column order in
            ' the INSERT. TransportNotes is ninth, so btnSave also stores the notes panel text.
            myCommand.Parameters.AddWithValue("?", cboSupplier.SelectedValue)
            myCommand.Parameters.AddWithValue("?", txtCerBridTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtCerGroTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtCerOthTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtRecBGTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtRecOthTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtACCBGTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtACCOthTrans.Text)
            myCommand.Parameters.AddWithValue("?", txtNotes.Text)
            myCommand.Parameters.AddWithValue("?", txtTransTime.Text)
            myCommand.Parameters.AddWithValue("?", txtTransLoc.Text)
            myCommand.Parameters.AddWithValue("?", dProv)
            myCommand.Parameters.AddWithValue("?", dConf)
            myCommand.ExecuteNonQuery()
            ' An exception before this line skips the commit, Finally still closes the connection,
            ' and the exception leaves the method before the success message.
            oTrans.Commit()
        Finally
            myConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

        ' Called after the commit with the strings just stored, so an unchecked date passes an
        ' empty string.
        UpdateCountDownCalendar(dProv, "AUTO", "Transport.ProvBkDat", "", 0)
        UpdateCountDownCalendar(dConf, "AUTO", "Transport.BkCon", "", 0)

        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        ' Reloads from the database so the panel shows what was stored, and Update and Delete come
        ' back.
        DisplayData()


    End Sub
    ''' <summary>
    ''' Hands over the chosen SupID and this form through globals, then hides this form instead of
    ''' disposing it, so its fields keep their values while the suppliers form is open.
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
    ''' Same hand-off as btnSuppliers, passing mlCatID as glCatID.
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
    ''' Re-reads Suppliers each time the list opens, so suppliers added since Load appear without
    ''' reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim db As String
        Dim adp As OleDb.OleDbDataAdapter
        Dim strSelect As String
        Dim dt As DataTable

        db = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        strSelect = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        adp = New OleDb.OleDbDataAdapter(strSelect, db)
        dt = New DataTable
        adp.Fill(dt)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If(oSupID, -1) falls back to -1 when nothing was selected before the rebind.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub

    ''' <summary>
    ''' Switches to edit mode. The loop enables the inputs and disables every button in the panel,
    ''' and Save and Cancel are enabled after the loop so it cannot leave them disabled.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim cCtrl As Control
        For Each cCtrl In pnlToDoItem.Controls
            If TypeOf cCtrl Is TextBox Then cCtrl.Enabled = True
            If TypeOf cCtrl Is ComboBox Then cCtrl.Enabled = True
            If TypeOf cCtrl Is CheckBox Then cCtrl.Enabled = True
            If TypeOf cCtrl Is DateTimePicker Then cCtrl.Enabled = True
            If TypeOf cCtrl Is Button Then cCtrl.Enabled = False
        Next

        btnUpdate.Visible = False

        btnSave.Visible = True
        btnSave.Enabled = True

        btnCancel.Visible = True
        btnCancel.Enabled = True

        btnDelete.Visible = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the stored row, which also restores the view state.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DisplayData()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every Transport row; a No answer falls into the empty branch and
    ''' does nothing.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
        Else

            Dim strUpdate As String
            Dim myConnection As Object
            Dim cmd As OleDb.OleDbCommand
            Dim myCommand As New OleDb.OleDbCommand

            myConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

            strUpdate = "DELETE * FROM Transport"
            cmd = New OleDb.OleDbCommand(strUpdate, myConnection)
            myConnection.Open()
            Try
                myCommand = New OleDb.OleDbCommand(strUpdate, myConnection)
                myCommand.ExecuteNonQuery()
            Finally
                myConnection.Close()
            End Try

            ' Passes an empty date for three calendar keys: the two btnSave sets, plus
            ' Transport.ConDat.
            UpdateCountDownCalendar("", "AUTO", "Transport.ConDat", "", 0)
            UpdateCountDownCalendar("", "AUTO", "Transport.ProvBkDat", "", 0)
            UpdateCountDownCalendar("", "AUTO", "Transport.BkCon", "", 0)
            ' The reload finds the empty table and shows the blank, read-only panel.
            DisplayData()
        End If

    End Sub

End Class
