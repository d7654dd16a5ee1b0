''' <summary>
''' Edits a single music record, lists files attached under mlCatID, saves free-text notes and opens
''' report previews, each on its own panel of one form that the buttons bring to the front. Load
''' binds the supplier list and then calls DisplayData, which fills the fields from the first Music
''' row and locks the item panel into view state. Update unlocks the panel, and Save, Cancel and
''' Delete all end by calling DisplayData again. Every database action opens its own connection to
''' the file in gsDBFile. Moves to other forms pass values through shared globals, and this form is
''' then disposed or hidden.
''' </summary>
Public Class frmWeddingMusic
    ''' <summary>
    ''' Set to an empty string by DisplayData, Save and the two Back handlers that return to the
    ''' item panel; none of the methods here branch on it.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    Private Sub frmWeddingMusic_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' Runs on every activation, including when this form is shown again after returning from
        ' the suppliers or costs form.
        gsReportType = "Client"
    End Sub

    Private Sub frmWeddingMusic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim mDBCommand As OleDb.OleDbDataAdapter
        Dim mSQLCommand As String
        Dim mConnectString As String
        Dim mDataTable As DataTable

        ' Must be set before any attachment query or the costs button builds SQL from it.
        mlCatID = 8

        Label1.Text = "Wedding Music"
        lblSupNam.Text = "Wedding Music"
        lblSupNam2.Text = "Wedding Music"
        Label3.Text = "Wedding Music Reports"

        ' The date line is added only when gsWeddingDate is not empty, so the label has two lines
        ' without a date and three with one.
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        'Set relevant gadgets to Suppliers database
        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' The list must be bound before DisplayData runs, because DisplayData selects the saved
        ' supplier by setting SelectedValue against this list.
        mSQLCommand = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        mDBCommand = New OleDb.OleDbDataAdapter(mSQLCommand, mConnectString)
        mDataTable = New DataTable
        mDBCommand.Fill(mDataTable)
        cboSupplier.DataSource = mDataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' SelectedValue with a value not in the list leaves no item selected, so the box starts
        ' blank until DisplayData picks the stored supplier.
        cboSupplier.SelectedValue = -1

        'Display Data
        DisplayData()

        'Set background colours for labels, panels and buttons
        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Only the form's direct children are recoloured; controls inside panels keep their
        ' designer colours.
        For Each ctrl As Control In Me.Controls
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

        'Disable all controls on To Do List
        For Each ctrl As Control In pnlToDoItem.Controls
            ' Locks the panel's input controls before the user sees them; DisplayData has already
            ' done the same and also enabled the panel's buttons.
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = False
            End If
        Next

    End Sub

    Private Sub frmWeddingMusic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the item panel is visible the user must confirm. Yes, or any close from another
        ' panel, runs End, which stops the whole application and not just this form. No sets
        ' e.Cancel and keeps the form open.
        If pnlToDoItem.Visible Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                                "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Reloads the form from the database and restores view state. Load, Save, Cancel and Delete
    ''' call it, so any unsaved edits are discarded.
    ''' </summary>
    Private Sub DisplayData()
        Dim mSQLCommand As String
        Dim mConnectString As String
        Dim mDBCommand As OleDb.OleDbDataAdapter
        Dim mDataTable As DataTable
        Dim mDataRow As DataRow

        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' The inner join drops a Music row whose SupID matches no supplier, so such a row shows as
        ' an empty form.
        mSQLCommand = "SELECT Music.*, Suppliers.SupNam FROM Music INNER JOIN Suppliers ON Music.SupID = Suppliers.SupID;"
        mDBCommand = New OleDb.OleDbDataAdapter(mSQLCommand, mConnectString)
        mDataTable = New DataTable
        mMode = ""
        mDBCommand.Fill(mDataTable)
        ' Only the first row is read. Save and Delete remove every row first, so after a save the
        ' table holds one row.
        If mDataTable.Rows.Count <> 0 Then
            mDataRow = mDataTable.Rows(0)
            'Fill in fields
            cboSupplier.SelectedValue = mDataRow("SupID")
            txtCerMusic.Text = mDataRow("CerMusic")
            txtCerMusNam.Text = mDataRow("CerMusicNam")
            txtWBMusic.Text = mDataRow("WBMusic")
            txtWBMusNam.Text = mDataRow("WBMusicNam")
            txtRecMusic.Text = mDataRow("RecMusic")
            txtRecMusNam.Text = mDataRow("RecMusicNam")
            ' Dates are stored as text, and an empty string means no date. Otherwise the checkbox
            ' is ticked and the text is converted to a date when it is assigned to the picker's
            ' Value.
            If mDataRow("ConDat") = "" Then
                chkConDat.Checked = False
                datConDat.Visible = False
            Else
                chkConDat.Checked = True
                datConDat.Visible = True
                datConDat.Value = mDataRow("ConDat")
            End If

            If mDataRow("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                datProvBkDat.Visible = False
            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                datProvBkDat.Value = mDataRow("ProvBkDat")
            End If

            If mDataRow("BkCon") = "" Then
                chkBkCon.Checked = False
                datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = mDataRow("BkCon")
            End If

            txtNotes.Text = mDataRow("MusicNotes")
        Else
            ' With no record, every field is blanked and each date checkbox cleared, so the form
            ' is ready for a first Save.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtCerMusic.Text = ""
            txtCerMusNam.Text = ""
            txtWBMusic.Text = ""
            txtWBMusNam.Text = ""
            txtRecMusic.Text = ""
            txtRecMusNam.Text = ""
            chkConDat.Checked = False
            datConDat.Visible = False
            chkProvBkDat.Checked = False
            datProvBkDat.Visible = False
            chkBkCon.Checked = False
            datBkCon.Visible = False
            txtNotes.Text = ""
        End If

        'Disable all controls on To Do List
        For Each ctrl As Control In pnlToDoItem.Controls
            ' Inputs are locked and the panel's buttons unlocked: the opposite of what
            ' btnUpdate_Click sets.
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = True
            End If
        Next
        'Show Update and Delete buttons, hide Save and Cancel buttons
        btnUpdate.Visible = True
        ' These explicit settings follow the loop, so they override it for any of these buttons
        ' placed in the panel.
        btnUpdate.Enabled = True
        btnSave.Visible = False
        btnSave.Enabled = False
        btnCancel.Visible = False
        btnCancel.Enabled = False
        btnDelete.Visible = True
        btnDelete.Enabled = True
    End Sub

    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        'Return to To Do List
        frmToDoList.Show()
        ' The to-do list form opens at this form's position and size, so the window seems to stay
        ' in place.
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width()
        frmToDoList.Height = Me.Height()
        ' Disposes the form instead of hiding it, so its state is not kept. The same four-line
        ' return appears in each main menu handler.
        Me.Dispose()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Brings the item panel back over the reports panel.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    Private Sub frmWeddingMusic_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both panels are left visible with the item panel in front. The help icon checks the item
        ' panel first, so its topic is the one shown.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        'Return to To Do List
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width()
        frmToDoList.Height = Me.Height()
        Me.Dispose()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        ' Hides the other three panels, so the help icon picks the reports topic.
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        ' Returns from the notes panel to the item panel and clears mMode, as DisplayData does.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        'Return to To Do List
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width()
        frmToDoList.Height = Me.Height()
        Me.Dispose()
    End Sub

    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim mDBCommand As New OleDb.OleDbCommand
        Dim cn As Object
        Dim mConnectString As String
        Dim mSQLCommand As String
        Dim mCommand As OleDb.OleDbCommand

        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cn = New OleDb.OleDbConnection(mConnectString)
        ' This UPDATE has no WHERE clause, so it writes the notes into every Music row. The table
        ' holds at most one row after a save. While the table is empty, nothing is stored and the
        ' user is told so.
        mSQLCommand = "UPDATE Music SET MusicNotes = ?"
        mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        cn.Open()
        mDBCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        ' OLE DB binds ? markers by position, not by name, so the name given here is only a label.
        mDBCommand.Parameters.AddWithValue("@MusicNotes", txtNotes.Text)
        ' ExecuteNonQuery returns the count of rows changed, and zero means there was no Music row
        ' to write the notes into.
        If mDBCommand.ExecuteNonQuery() = 0 Then
            cn.Close()
            MessageBox.Show("Notes can only be saved after the music details have been saved.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        cn.Close()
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
        'First save record
        btnSaveNotes.PerformClick()
        'Now Print
        gsReportFile = "notmusic.rpt"
        gsFormula = ""
        ' PerformClick above runs the notes save first, so the report reads the notes just
        ' written. The preview still opens if that save only warned.
        Dim wf As New frmPreview
        wf.Show()
    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim mDBCommand As OleDb.OleDbDataAdapter
        Dim mSQLCommand As String
        Dim mConnectString As String
        Dim mDataTable As DataTable
        'Fill in Files grid
        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' mlCatID is a number and is concatenated straight into the SQL.
        mSQLCommand = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        mDBCommand = New OleDb.OleDbDataAdapter(mSQLCommand, mConnectString)
        mDataTable = New DataTable
        mDBCommand.Fill(mDataTable)
        If mDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = mDataTable
            ' The grid relies on the column order of SELECT *. The first two columns are hidden,
            ' and the third and fourth hold the path and description that grdDocs_CellClick reads.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        ' The grid is filled before the panel is shown, and the inputs are cleared so no earlier
        ' choice carries over.
        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        'Return to To Do List
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width()
        frmToDoList.Height = Me.Height()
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
        ' The text box takes FileName only when a file is chosen. Save and View reject a path
        ' that does not exist.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim mDBCommand As OleDb.OleDbDataAdapter
        Dim mSQLCommand As String
        Dim mConnectString As String
        Dim mDataTable As DataTable
        ' Three checks run in order: a path is given, the file exists on disk, and a description
        ' is given. The first failure warns and stops.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim mDBCommand1 As New OleDb.OleDbCommand
        Dim cn As Object
        Dim mCommand As OleDb.OleDbCommand

        cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' From here each failing statement is skipped rather than thrown. The grid still
        ' refreshes, and Err is examined at the end to pick the message.
        On Error Resume Next
        ' Removes any row for the same category and path first, so attaching a file again replaces
        ' its description instead of adding a duplicate row.
        mSQLCommand = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        cn.Open()
        mDBCommand1 = New OleDb.OleDbCommand(mSQLCommand, cn)
        mDBCommand1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        mDBCommand1.ExecuteNonQuery()
        cn.Close()

        ' Parameters bind by position, so the path is added before the description to match the
        ' column list.
        mSQLCommand = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ",?,?)"
        mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        cn.Open()
        mDBCommand1 = New OleDb.OleDbCommand(mSQLCommand, cn)
        mDBCommand1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        mDBCommand1.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        mDBCommand1.ExecuteNonQuery()
        cn.Close()

        'Fill in Files grid
        grdDocs.Columns.Clear()
        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        mSQLCommand = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        mDBCommand = New OleDb.OleDbDataAdapter(mSQLCommand, mConnectString)
        mDataTable = New DataTable
        mDBCommand.Fill(mDataTable)
        ' The columns were cleared just above, so the rebind builds fresh ones that the settings
        ' below apply to.
        If mDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = mDataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        ' Err holds the last error raised since On Error Resume Next, if any. The grid has already
        ' been refreshed either way.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim mDBCommand As OleDb.OleDbDataAdapter
        Dim mSQLCommand As String
        Dim mConnectString As String
        Dim mDataTable As DataTable
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Only the database row is removed; the file on disk is left untouched.
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim mDBCommand1 As New OleDb.OleDbCommand
        Dim cn As Object
        Dim mCommand As OleDb.OleDbCommand

        cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        mSQLCommand = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        cn.Open()
        ' Finally closes the connection even when the delete throws. The exception still leaves
        ' the method, and the grid is not refreshed.
        Try
            mDBCommand1 = New OleDb.OleDbCommand(mSQLCommand, cn)
            mDBCommand1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            mDBCommand1.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try

        'Fill in Files grid
        grdDocs.Columns.Clear()
        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        mSQLCommand = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        mDBCommand = New OleDb.OleDbDataAdapter(mSQLCommand, mConnectString)
        mDataTable = New DataTable
        mDBCommand.Fill(mDataTable)
        If mDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = mDataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        ' Clearing the inputs means a second delete click warns instead of repeating the same
        ' path.
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        ' Copies the third and fourth cells of the current row, the path and description, so
        ' Delete and View act on the clicked file.
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Hands the path to the shell, which opens the file with the program registered for its
        ' type.
        System.Diagnostics.Process.Start(txtFilePath.Text)
    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        ' The topic follows the first visible panel, checked in this order: item, attach, notes,
        ' reports. If no panel is visible, no help opens.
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

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Each checked option opens its own preview with its report file. If none is checked,
        ' nothing opens.
        If rad1.Checked = True Then
            gsReportFile = "music.rpt"
            gsFormula = ""
            Dim wf As New frmPreview
            wf.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "supmusic.rpt"
            gsFormula = ""
            Dim wf As New frmPreview
            wf.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosmusic.rpt"
            gsFormula = ""
            Dim wf As New frmPreview
            wf.Show()
        End If
    End Sub

    Private Sub chkProvBkDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProvBkDat.CheckedChanged
        ' An unticked date is saved as an empty string, so its picker is hidden to match.
        If chkProvBkDat.Checked = True Then
            datProvBkDat.Visible = True
        Else
            datProvBkDat.Visible = False
        End If
    End Sub

    Private Sub chkBkCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBkCon.CheckedChanged
        If chkBkCon.Checked = True Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole Music table with one row built from the form. It needs a supplier, since
    ''' SelectedValue is Nothing while none is chosen.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'SAVE
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim mDBCommand As New OleDb.OleDbCommand
        Dim cn As Object
        Dim mConnectString As String
        Dim mSQLCommand As String
        Dim mCommand As OleDb.OleDbCommand
        Dim mConDat As String
        Dim mProvBkDat As String
        Dim mBkCon As String

        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cn = New OleDb.OleDbConnection(mConnectString)
        'Delete existing music set
        mSQLCommand = "DELETE * FROM Music"
        mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        cn.Open()
        ' The delete and the insert run in one transaction on a single open connection.
        Dim oTrans As OleDb.OleDbTransaction = cn.BeginTransaction()
        Try
            mDBCommand = New OleDb.OleDbCommand(mSQLCommand, cn, oTrans)
            ' Every existing row is removed, so the table never holds more than the row inserted
            ' below.
            mDBCommand.ExecuteNonQuery()

            'Check dates

            If chkConDat.Checked = True Then
                ' ToShortDateString gives the date in the current culture's short format without the
                ' time. Left keeps at most the first ten characters. The value is stored as text.
                mConDat = datConDat.Value.ToShortDateString()
                mConDat = Microsoft.VisualBasic.Left(mConDat, 10)
            Else
                mConDat = ""
            End If


            If chkProvBkDat.Checked = True Then
                mProvBkDat = datProvBkDat.Value.ToShortDateString()
                mProvBkDat = Microsoft.VisualBasic.Left(mProvBkDat, 10)
            Else
                mProvBkDat = ""
            End If

            If chkBkCon.Checked = True Then
                mBkCon = datBkCon.Value.ToShortDateString()
                mBkCon = Microsoft.VisualBasic.Left(mBkCon, 10)
            Else
                mBkCon = ""
            End If

            'Insert new set

            mSQLCommand = "INSERT INTO Music (SupID, CerMusic, CerMusicNam, WBMusic, WBMusicNam, RecMusic, RecMusicNam, MusicNotes, ConDat, ProvBkDat, BkCon) "
            ' SupID is concatenated from the selected value, and the ten markers map in order to
            ' the ten columns after SupID in the list above.
            mSQLCommand = mSQLCommand & "VALUES (" & cboSupplier.SelectedValue & _
                                        ",?,?,?,?,?,?,?,?,?,?)"
            mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
            mDBCommand = New OleDb.OleDbCommand(mSQLCommand, cn, oTrans)
            ' The AddWithValue calls must follow the column list exactly, since OLE DB ignores the
            ' names. Notes typed on the notes panel are saved here as well.
            mDBCommand.Parameters.AddWithValue("@CerMusic", txtCerMusic.Text)
            mDBCommand.Parameters.AddWithValue("@CerMusicNam", txtCerMusNam.Text)
            mDBCommand.Parameters.AddWithValue("@WBMusic", txtWBMusic.Text)
            mDBCommand.Parameters.AddWithValue("@WBMusicNam", txtWBMusNam.Text)
            mDBCommand.Parameters.AddWithValue("@RecMusic", txtRecMusic.Text)
            mDBCommand.Parameters.AddWithValue("@RecMusicNam", txtRecMusNam.Text)
            mDBCommand.Parameters.AddWithValue("@MusicNotes", txtNotes.Text)
            mDBCommand.Parameters.AddWithValue("@ConDat", mConDat)
            mDBCommand.Parameters.AddWithValue("@ProvBkDat", mProvBkDat)
            mDBCommand.Parameters.AddWithValue("@BkCon", mBkCon)
            mDBCommand.ExecuteNonQuery()
            ' If the insert throws, Commit is never reached. The exception leaves through Finally,
            ' and the message and calendar calls below are skipped.
            oTrans.Commit()
        Finally
            cn.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Each date text goes out with a key naming its column. An unticked date goes out as an
        ' empty string.
        UpdateCountDownCalendar(mConDat, "AUTO", "Music.ConDat", "", 0)
        UpdateCountDownCalendar(mProvBkDat, "AUTO", "Music.ProvBkDat", "", 0)
        UpdateCountDownCalendar(mBkCon, "AUTO", "Music.BkCon", "", 0)

        'Return to data page in correct status
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        ' Reloading also locks the fields and returns the buttons to Update and Delete.
        DisplayData()
    End Sub


    Private Sub chkConDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConDat.CheckedChanged
        If chkConDat.Checked = True Then
            datConDat.Visible = True
        Else
            datConDat.Visible = False
        End If
    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' The chosen supplier's ID goes through glSupID. gFrmReturnTo and gbReturnToMenu are set
        ' before the suppliers form is shown.
        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        'Position Suppliers form
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width()
        frmSuppliers.Height = Me.Height()
        ' This form is hidden, not disposed, so it keeps its state and can be shown again through
        ' gFrmReturnTo.
        Me.Visible = False
    End Sub

    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        ' Passes this form's category to the costs form through glCatID.
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        'Position Costs form
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width()
        frmCosts.Height = Me.Height()
        Me.Visible = False
    End Sub

    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim mDBCommand As OleDb.OleDbDataAdapter
        Dim mSQLCommand As String
        Dim mConnectString As String
        Dim mDataTable As DataTable

        'Set relevant gadgets to Suppliers database
        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        mSQLCommand = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        mDBCommand = New OleDb.OleDbDataAdapter(mSQLCommand, mConnectString)
        mDataTable = New DataTable
        mDBCommand.Fill(mDataTable)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = mDataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If() falls back to -1 when nothing was selected. A supplier no longer in the list is not
        ' matched either, so the box ends up blank.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'Change mode to UPDATE
        For Each ctrl As Control In pnlToDoItem.Controls
            ' Unlocks every input in the panel and locks its buttons, so no other action can start
            ' mid-edit. The settings after the loop then turn on Save and Cancel.
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is Button Then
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
    ''' Cancel discards edits by reloading the stored row through DisplayData, which also restores
    ''' view state.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Return to First record
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Delete existing music set
        'DELETE THIS RECORD
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
            "This cannot be undone.", "Confetti and Cake Professional", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim mDBCommand As New OleDb.OleDbCommand
        Dim cn As Object
        Dim mConnectString As String
        Dim mSQLCommand As String
        Dim mCommand As OleDb.OleDbCommand

        mConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cn = New OleDb.OleDbConnection(mConnectString)
        'Delete existing music set
        mSQLCommand = "DELETE * FROM Music"
        ' Removes every Music row, not just one, which matches DisplayData showing only a single
        ' record.
        mCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
        cn.Open()
        Try
            mDBCommand = New OleDb.OleDbCommand(mSQLCommand, cn)
            mDBCommand.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try

        ' Empty date texts are sent for all three column keys, as Save does for unticked dates.
        UpdateCountDownCalendar("", "AUTO", "Music.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Music.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Music.BkCon", "", 0)

        ' With the table now empty, DisplayData takes its blank branch and clears the form.
        DisplayData()
    End Sub
End Class
