' Edits the one ceremony record kept in a password-protected database file: a Ceremony row joined
' to its supplier, with free notes, attached files filed under category 2, printed reports, and
' links to the supplier and cost forms. The form switches between four panels (details, reports,
' notes, attachments) by toggling Visible and BringToFront. Load must bind the supplier list
' before DisplayData runs, so that the stored SupID can be matched in the combo box. DisplayData
' locks the inputs, Update unlocks them, and Save or Cancel calls DisplayData again to return to
' view mode. Every query opens its own connection to the global path gsDBFile.
Imports System.Data.OleDb

Public Class frmCeremony
    ''' <summary>
    ''' This form only ever assigns an empty string here: in DisplayData, btnSave and the back
    ''' buttons.
    ''' </summary>
    Public mMode As String
    ''' <summary>
    ''' Category key used when an attachment row is inserted or replaced, and handed to the cost
    ''' form through glCatID. The attachment listing and the delete query use the literal 2, so the
    ''' grid only shows rows saved while this field holds 2.
    ''' </summary>
    Public mlCatID As Long = 2

    ''' <summary>
    ''' Runs each time the form regains focus, so the header is rebuilt from the globals after the
    ''' user returns from the supplier or cost form. With a wedding date and glDaysLeft = 42, the
    ''' label gets a third line ending in "(42 days to go)". With no date, the header keeps two
    ''' lines and lblWeddingDate is cleared.
    ''' </summary>
    Private Sub frmCeremony_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & Chr(13) & Chr(10) & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & Chr(13) & Chr(10) & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation only while the details panel is visible; answering No sets e.Cancel
    ''' and keeps the form open. Otherwise the End statement stops the whole application, not just
    ''' this form, so closing from any other panel quits without a prompt.
    ''' </summary>
    Private Sub frmCeremony_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & Chr(13) & Chr(10) & _
            "Any unsaved work will be lost.", "Confetti and Cake Professional", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        End
    End Sub

    ''' <summary>
    ''' Reloads the stored ceremony into the inputs and returns the form to view mode. Dates are
    ''' stored as text, and an empty string means "not set": the checkbox is cleared and the picker
    ''' is hidden. The routine finishes by locking the inputs, showing Update and Delete, and hiding
    ''' Save and Cancel.
    ''' </summary>
    Private Sub DisplayData()
        'shows the first (only) record available in the database

        Dim OleDbDataAdapter1 As OleDbDataAdapter
        Dim ConnectString As String
        Dim SQLString As String
        Dim DataTable As DataTable
        Dim ctrl As Control
        Dim drCurrent As DataRow

        ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"


        ' Because this is an inner join, a Ceremony row whose SupID has no matching supplier
        ' returns no rows, and it is shown as if nothing were saved.
        SQLString = "SELECT Ceremony.*, Suppliers.SupNam FROM Ceremony INNER JOIN Suppliers ON Ceremony.SupID = Suppliers.SupID;"

        OleDbDataAdapter1 = New OleDbDataAdapter(SQLString, ConnectString)

        DataTable = New DataTable
        mMode = ""
        OleDbDataAdapter1.Fill(DataTable)
        ' The empty branch resets every input, including the three date checkboxes, so a deleted
        ' record leaves no stale values on screen.
        If DataTable.Rows.Count = 0 Then
            'no records are available
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtLocation.Text = ""
            txtTime.Text = ""
            txtRegNam.Text = ""
            txtWitNam.Text = ""
            txtVow.Text = ""
            chkCons.Checked = False
            datCons.Visible = False
            chkProv.Checked = False
            datProv.Visible = False
            chkConf.Checked = False
            datConf.Visible = False
            txtNotes.Text = ""
        Else
            'at least some records are available
            'Displays the first record 
            drCurrent = DataTable.Rows(0)
            ' The match is made against the ValueMember "SupID" that Load bound earlier; the combo
            ' box must already hold its data source for this to select anything.
            cboSupplier.SelectedValue = drCurrent.Item("SupID")

            txtLocation.Text = drCurrent.Item("CerLoc")
            txtTime.Text = drCurrent.Item("CerTim")
            txtRegNam.Text = drCurrent.Item("RegNam")
            txtWitNam.Text = drCurrent.Item("WitNam")
            txtVow.Text = drCurrent.Item("Vow")
            ' CDate parses the stored text under the current culture, which is the same short-date
            ' form that btnSave wrote. Setting Checked here also fires the matching CheckedChanged
            ' handler, which sets the picker's visibility again.
            If drCurrent.Item("ConDat") = "" Then
                chkCons.Checked = False
                datCons.Visible = False
            Else
                chkCons.Checked = True
                datCons.Visible = True
                datCons.Value = CDate(drCurrent.Item("ConDat"))
            End If
            If drCurrent.Item("ProvBkDat") = "" Then
                chkProv.Checked = False
                datProv.Visible = False
            Else
                chkProv.Checked = True
                datProv.Visible = True
                datProv.Value = CDate(drCurrent.Item("ProvBkDat"))
            End If
            If drCurrent.Item("BkCon") = "" Then
                chkConf.Checked = False
                datConf.Visible = False
            Else
                chkConf.Checked = True
                datConf.Visible = True
                datConf.Value = CDate(drCurrent.Item("BkCon"))
            End If
            txtNotes.Text = drCurrent.Item("CeremNotes")

           
        End If


        ' Only direct children of the details panel are affected. Buttons in the panel stay
        ' enabled in view mode, so the navigation buttons keep working while the inputs are
        ' read-only.
        For Each ctrl In pnlToDoItem.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is System.Windows.Forms.DateTimePicker Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is System.Windows.Forms.Button Then
                ctrl.Enabled = True
            End If
        Next

        ' Save and Cancel are hidden because nothing is being edited; Update is the only way back
        ' into edit mode.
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
    ''' The to-do list takes this form's position and size so the switch looks like one window.
    ''' Dispose then discards this form, along with any unsaved input.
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
    ''' Returns from the reports panel to the details panel.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False


    End Sub

    ''' <summary>
    ''' The supplier list must be bound before DisplayData, which selects the stored SupID by value.
    ''' Setting SelectedValue to -1 first means no supplier from the list is chosen before the
    ''' record is shown.
    ''' </summary>
    Private Sub frmCeremony_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim OleDbDataAdapter1 As OleDbDataAdapter
        Dim ConnectString As String
        Dim SQLString As String
        Dim DataTable As DataTable


        ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
           "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        SQLString = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        OleDbDataAdapter1 = New OleDbDataAdapter(SQLString, ConnectString)

        DataTable = New DataTable

        OleDbDataAdapter1.Fill(DataTable)

        cboSupplier.DataSource = DataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = -1
        DisplayData()

        Dim ctrl As Control
        ' Colours reach only the form's direct children; the panels get the pale background, while
        ' the controls inside them keep their designer colours.
        BackColor = Color.FromArgb(255, 240, 245)
        For Each ctrl In Controls
            If TypeOf ctrl Is Label Then


                ctrl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctrl Is Panel Then


                ctrl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctrl Is Button Then


                ctrl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Relocks the panel inputs after colouring. Buttons are left as DisplayData set them.
        For Each ctrl In pnlToDoItem.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                ctrl.Enabled = False


            End If
            If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                ctrl.Enabled = False


            End If
            If TypeOf ctrl Is System.Windows.Forms.DateTimePicker Then
                ctrl.Enabled = False


            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs once, after the form is first displayed. The reports panel becomes visible here, but
    ''' the details panel is brought in front of it.
    ''' </summary>
    Private Sub frmCeremony_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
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

    ''' <summary>
    ''' The other panels are hidden so that picBoxHELP, which checks panels in a fixed order, picks
    ''' the reports topic.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False

    End Sub

    ''' <summary>
    ''' Returns from the notes panel to the details panel.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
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
    ''' Writes the notes box straight into the saved row. The same txtNotes box is also read by
    ''' btnSave's insert and filled by DisplayData, so notes and details stay in one column.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim objConnection As Object
        Dim sqlCom As String
        Dim cmdUpdate As New OleDbCommand
        Dim cmd As OleDbCommand
        objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' There is no WHERE clause, so every Ceremony row is updated. With no Ceremony row saved
        ' yet, nothing changes and the user is told so.
        sqlCom = "UPDATE Ceremony SET CeremNotes = ?"

        cmd = New OleDbCommand(sqlCom, objConnection)
        objConnection.Open()

        ' The connection is closed in Finally even when the update throws; the exception still
        ' reaches the caller, and no message is shown for it.
        cmdUpdate = New OleDbCommand(sqlCom, objConnection)
        cmdUpdate.Parameters.AddWithValue("?", txtNotes.Text)
        Dim iRows As Integer
        Try
            iRows = cmdUpdate.ExecuteNonQuery()
        Finally
            objConnection.Close()
        End Try
        ' iRows is the number of rows the update changed, so 0 means no ceremony has been saved
        ' yet.
        If iRows = 0 Then
            MessageBox.Show("Please save the ceremony details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

    End Sub

    ''' <summary>
    ''' Shows the notes panel and hides the rest, so the help icon picks the notes topic.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False

    End Sub

    ''' <summary>
    ''' Saving first means the report reads the notes as they are on screen. The report file and an
    ''' empty filter are passed through globals that are set before the preview form is created and
    ''' shown. The preview opens even when the save found no row.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        btnSaveNotes.PerformClick()
        gsReportFile = "notceremony.rpt"
        Dim frm As New frmPreview
        gsFormula = ""
        frm.Show()
    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim OleDbDataAdapter1 As OleDbDataAdapter
        Dim ConnectString As String
        Dim SQLString As String
        Dim DataTable As DataTable

        ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim iCatID As Long = 2
        SQLString = "Select * from ToDoFiles WHERE CatID = " & iCatID
        OleDbDataAdapter1 = New OleDbDataAdapter(SQLString, ConnectString)
        DataTable = New DataTable
        OleDbDataAdapter1.Fill(DataTable)
        If DataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
       
        ' Opening the panel clears the path and description boxes, so nothing is chosen until a
        ' grid row is clicked or a file is picked.
        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False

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

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' The path is taken only when a file is chosen. On Cancel, the box is left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: a path is given, the file exists, and a description is entered. The
    ''' first one that fails shows its message and stops the save.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & Chr(13) & Chr(10) & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Dim objConnection As Object
        Dim sqlCom As String
        Dim cmdUpdate As New OleDbCommand
        Dim cmd As OleDbCommand
        objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' From here on a failing step does not stop the routine, but a failure is reported
        ' instead of the success message.
        On Error Resume Next
        ' Deleting any row with the same category and path before inserting keeps one row per
        ' path. Saving the same file twice with two descriptions leaves a single row with the
        ' later description.
        sqlCom = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        cmd = New OleDbCommand(sqlCom, objConnection)
        objConnection.Open()

        cmdUpdate = New OleDbCommand(sqlCom, objConnection)
        cmdUpdate.Parameters.AddWithValue("?", txtFilePath.Text)
        cmdUpdate.ExecuteNonQuery()
        objConnection.Close()


        ' The category is written into the SQL text, while the path and description go in as
        ' positional parameters in the order of the column list.
        sqlCom = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ",?,?)"
        cmd = New OleDbCommand(sqlCom, objConnection)
        objConnection.Open()

        cmdUpdate = New OleDbCommand(sqlCom, objConnection)
        cmdUpdate.Parameters.AddWithValue("?", txtFilePath.Text)
        cmdUpdate.Parameters.AddWithValue("?", txtDocDes.Text)
        cmdUpdate.ExecuteNonQuery()
        objConnection.Close()
        ' The message shows Err.Description from the failure, and the grid is not refreshed.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & Chr(13) & Chr(10) & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        Dim OleDbDataAdapter1 As OleDbDataAdapter
        Dim ConnectString As String
        Dim SQLString As String
        Dim DataTable As DataTable

        ' Clearing the old columns before rebinding means the column indices below refer to the
        ' columns built for the new table.
        grdDocs.Columns.Clear()
        Dim iCatID As Long = 2
        ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        SQLString = "Select * from ToDoFiles WHERE CatID = " & iCatID
        OleDbDataAdapter1 = New OleDbDataAdapter(SQLString, ConnectString)
        DataTable = New DataTable
        OleDbDataAdapter1.Fill(DataTable)
        If DataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Removes only the database row for the chosen path; the file on disk is not touched. The path
    ''' in the box must match the stored text exactly, or nothing is deleted.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete the selected file?", _
            "Confetti and Cake Professional", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then _
            Exit Sub
        Dim objConnection As Object
        Dim sqlCom As String
        Dim cmdUpdate As New OleDbCommand
        Dim cmd As OleDbCommand
        objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        sqlCom = "DELETE * FROM ToDoFiles WHERE CatID = " & 2 & " AND FilePath = ?"
        cmd = New OleDbCommand(sqlCom, objConnection)
        objConnection.Open()

        cmdUpdate = New OleDbCommand(sqlCom, objConnection)
        cmdUpdate.Parameters.AddWithValue("?", txtFilePath.Text)
        Try
            cmdUpdate.ExecuteNonQuery()
        Finally
            objConnection.Close()
        End Try


        Dim OleDbDataAdapter1 As OleDbDataAdapter
        Dim ConnectString As String
        Dim SQLString As String
        Dim DataTable As DataTable

        ' Refreshes the grid the same way as the attachments panel does, then clears both boxes so
        ' the deleted entry is no longer selected.
        grdDocs.Columns.Clear()
        Const iCatID As Integer = 2
        ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        SQLString = "Select * from ToDoFiles WHERE CatID = " & iCatID
        OleDbDataAdapter1 = New OleDbDataAdapter(SQLString, ConnectString)
        DataTable = New DataTable
        OleDbDataAdapter1.Fill(DataTable)
        If DataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the clicked row's path and description into the boxes, which then drive view, delete
    ''' and re-save.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        'view the selected file
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & Chr(13) & Chr(10) & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If
        ' The path is passed to the shell, so the file opens in the program associated with its
        ' file type.
        Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' The help topic follows the first visible panel, checked in the order details, attachments,
    ''' notes, reports. If no panel is visible, no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        HelpProvider1.HelpNamespace = gsHelpFile


        If pnlToDoItem.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub

    ''' <summary>
    ''' Each checked option sets the report file, clears the filter, and opens its own preview
    ''' window. If no option is checked, nothing is printed.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If rad1.Checked = True Then
            gsReportFile = "ceremony.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()

        End If
        If rad2.Checked = True Then
            gsReportFile = "supceremony.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()

        End If
        If rad3.Checked = True Then
            gsReportFile = "cosceremony.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()

        End If
    End Sub

    ''' <summary>
    ''' Only the picker's visibility follows the box. btnSave reads Checked, so an unchecked date is
    ''' saved as an empty string even if the picker holds a value.
    ''' </summary>
    Private Sub chkCons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCons.CheckedChanged

        If chkCons.Checked = True Then
            datCons.Visible = True
        Else
            datCons.Visible = False
        End If

    End Sub

    Private Sub chkProv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProv.CheckedChanged
        If chkProv.Checked = True Then
            datProv.Visible = True
        Else
            datProv.Visible = False
        End If

    End Sub

    Private Sub chkConf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConf.CheckedChanged
        If chkConf.Checked = True Then
            datConf.Visible = True
        Else
            datConf.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Replaces the saved ceremony with what is on screen. A supplier must be selected, because its
    ''' SupID is written straight into the insert text.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim objConnection As Object
        Dim sqlCom As String
        Dim cmdUpdate As New OleDbCommand
        Dim cmd As OleDbCommand
        objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim sCon As String
        Dim sProv As String
        Dim sConf As String

        ' The date is turned into short date text under the current culture, without the time,
        ' and cut to at most its first 10 characters, e.g. "dd/MM/yyyy".
        If chkCons.Checked = True Then


            sCon = datCons.Value.ToShortDateString()
            sCon = Strings.Left(sCon, 10)

        Else
            sCon = ""
        End If
        If chkProv.Checked = True Then


            sProv = datProv.Value.ToShortDateString()
            sProv = Strings.Left(sProv, 10)
        Else
            sProv = ""
        End If
        If chkConf.Checked = True Then


            sConf = datConf.Value.ToShortDateString()
            sConf = Strings.Left(sConf, 10)


        Else
            sConf = ""
        End If

       
        ' Clearing the table before the insert keeps it to one row, which DisplayData and the
        ' unfiltered notes update both rely on.
        sqlCom = "DELETE * FROM Ceremony"
        cmd = New OleDbCommand(sqlCom, objConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        objConnection.Open()
        Dim oTrans As OleDbTransaction = objConnection.BeginTransaction()

        cmdUpdate = New OleDbCommand(sqlCom, objConnection, oTrans)
        Try
            cmdUpdate.ExecuteNonQuery()

            ' OleDb matches "?" markers by position, so the AddWithValue calls must follow the
            ' column list: Vow comes before WitNam, so txtVow is added before txtWitNam.
            sqlCom = "INSERT INTO Ceremony " & _
                "(SupID, CerLoc, CerTim, RegNam, Vow, WitNam, CeremNotes, ConDat, ProvBkDat, BkCon) VALUES (" & _
                cboSupplier.SelectedValue & ",?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(sqlCom, objConnection)

            cmdUpdate = New OleDbCommand(sqlCom, objConnection, oTrans)
            cmdUpdate.Parameters.AddWithValue("?", txtLocation.Text)
            cmdUpdate.Parameters.AddWithValue("?", txtTime.Text)
            cmdUpdate.Parameters.AddWithValue("?", txtRegNam.Text)
            cmdUpdate.Parameters.AddWithValue("?", txtVow.Text)
            cmdUpdate.Parameters.AddWithValue("?", txtWitNam.Text)
            cmdUpdate.Parameters.AddWithValue("?", txtNotes.Text)
            cmdUpdate.Parameters.AddWithValue("?", sCon)
            cmdUpdate.Parameters.AddWithValue("?", sProv)
            cmdUpdate.Parameters.AddWithValue("?", sConf)
            cmdUpdate.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            objConnection.Close()
        End Try
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")
        ' Each date is passed as its saved text, or as an empty string when its box is unchecked,
        ' together with a key naming its table and column. This happens only after the commit has
        ' succeeded.
        UpdateCountDownCalendar(sCon, "AUTO", "Ceremony.ConDat", "", 0)
        UpdateCountDownCalendar(sProv, "AUTO", "Ceremony.ProvBkDat", "", 0)
        UpdateCountDownCalendar(sConf, "AUTO", "Ceremony.BkCon", "", 0)


        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        ' Reloading from the database shows what was actually stored and puts the form back into
        ' view mode.
        DisplayData()

    End Sub

    ''' <summary>
    ''' The current supplier is passed through glSupID, and this form is hidden rather than
    ''' disposed, so it can be shown again through gFrmReturnTo.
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
    ''' Passes this form's category through glCatID, hides this form the same way as the supplier
    ''' button, and opens the cost form at the same size and place.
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
    ''' The list is read again each time it opens, so suppliers added on the supplier form appear
    ''' without reopening this form. When nothing was selected before, -1 is used.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim OleDbDataAdapter1 As OleDbDataAdapter
        Dim ConnectString As String
        Dim SQLString As String
        Dim DataTable As DataTable

        ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
           "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        SQLString = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        OleDbDataAdapter1 = New OleDbDataAdapter(SQLString, ConnectString)

        DataTable = New DataTable

        OleDbDataAdapter1.Fill(DataTable)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = DataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = If(oSupID, -1)


    End Sub

    ''' <summary>
    ''' The loop disables every direct child button of the panel, including Save and Cancel if they
    ''' sit there. That is why they are re-enabled after the loop; putting these lines first would
    ''' leave them disabled.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctrl As Control
        For Each ctrl In pnlToDoItem.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is System.Windows.Forms.ComboBox Then
                ctrl.Enabled = True


            End If
            If TypeOf ctrl Is System.Windows.Forms.CheckBox Then
                ctrl.Enabled = True


            End If
            If TypeOf ctrl Is System.Windows.Forms.DateTimePicker Then
                ctrl.Enabled = True


            End If
            If TypeOf ctrl Is System.Windows.Forms.Button Then
                ctrl.Enabled = False


            End If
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
    ''' Throws away the edits by reloading the stored row, which also relocks the inputs.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DisplayData()
    End Sub

    ''' <summary>
    ''' Empties the Ceremony table without a transaction, then passes an empty string for each of
    ''' the three calendar keys. DisplayData then shows the blank form.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you wish to delete this entry?" & Chr(13) & Chr(10) & _
            "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub


        Dim objConnection As Object
        Dim sqlCom As String
        Dim cmdUpdate As New OleDbCommand
        Dim cmd As OleDbCommand
        objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        sqlCom = "DELETE * FROM Ceremony"
        cmd = New OleDbCommand(sqlCom, objConnection)
        objConnection.Open()

        cmdUpdate = New OleDbCommand(sqlCom, objConnection)
        Try
            cmdUpdate.ExecuteNonQuery()
        Finally
            objConnection.Close()
        End Try
        UpdateCountDownCalendar("", "AUTO", "Ceremony.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Ceremony.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Ceremony.BkCon", "", 0)

        DisplayData()

    End Sub
End Class
