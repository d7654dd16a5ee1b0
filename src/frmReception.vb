Public Class frmReception
    ''' <summary>
    ''' Set to an empty string by DisplayData, btnBack3, btnBack4 and btnSave; no other value is
    ''' assigned to it in this class.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long = 4

    Private Sub frmReception_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            ' The date and countdown go on the bride and groom label; lblWeddingDate is only ever
            ' cleared here.
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub

    ''' <summary>
    ''' Closing the window ends the whole process through End, not just this form. A prompt appears
    ''' only while the detail panel is visible, and answering No is the only way to keep the form
    ''' open.
    ''' </summary>
    Private Sub frmReception_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If pnlToDoItem.Visible Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                    "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Binds the supplier list before DisplayData runs, because DisplayData selects the stored
    ''' supplier by SupID and needs the bound rows to be present.
    ''' </summary>
    Private Sub frmReception_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sConn, sSQL As String
        Dim dad As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;"
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        dad = New OleDb.OleDbDataAdapter(sSQL, sConn)
        dt = New DataTable
        dad.Fill(dt)
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Clears the selection (unless a supplier actually has ID -1) so that an empty Reception
        ' table leaves no supplier shown.
        cboSupplier.SelectedValue = -1

        DisplayData()

        BackColor = Color.FromArgb(255, 240, 245)
        ' Only direct children of the form are visited, so labels and buttons inside panels keep
        ' their designer colours.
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
        ' Starts the detail panel read-only; btnUpdate_Click is what enables these inputs.
        For Each ctrl As Control In pnlToDoItem.Controls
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

    ''' <summary>
    ''' Reloads the record and puts the detail panel back into read-only mode, hiding Save and
    ''' Cancel and showing Update and Delete. Save, Cancel and Delete all finish by calling it.
    ''' </summary>
    Private Sub DisplayData()
        Dim sConn, sSQL As String
        Dim dr As DataRow
        Dim dad As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;"
        ' The inner join drops a Reception row whose SupID has no matching supplier, and in that
        ' case the form shows the empty state.
        sSQL = "SELECT Reception.*, Suppliers.SupNam FROM Reception INNER JOIN Suppliers ON Reception.SupID = Suppliers.SupID;"
        dad = New OleDb.OleDbDataAdapter(sSQL, sConn)
        dt = New DataTable
        mMode = ""
        dad.Fill(dt)
        If dt.Rows.Count <> 0 Then
            ' Only the first row is read; btnSave deletes every row before inserting, so the table
            ' normally holds at most one.
            dr = dt.Rows(0)
            cboSupplier.SelectedValue = dr.Item("SupID")
            txtLocation.Text = dr.Item("RecLoc")
            txtTime.Text = dr.Item("RecTim")
            txtEnt.Text = dr.Item("Ent")
            txtDecor.Text = dr.Item("Decor")
            ' Dates are stored as text, and an empty string means the box was unchecked. A
            ' non-empty value is converted implicitly to a date, so it must parse in the current
            ' culture.
            If dr.Item("ConDat") = "" Then
                chkCons.Checked = False
                datCons.Visible = False
            Else
                chkCons.Checked = True
                datCons.Visible = True
                datCons.Value = dr.Item("ConDat")
            End If
            If dr.Item("ProvBkDat") = "" Then
                chkProv.Checked = False
                datProv.Visible = False
            Else
                chkProv.Checked = True
                datProv.Visible = True
                datProv.Value = dr.Item("ProvBkDat")
            End If
            If dr.Item("BkCon") = "" Then
                chkConf.Checked = False
                datConf.Visible = False
            Else
                chkConf.Checked = True
                datConf.Visible = True
                datConf.Value = dr.Item("BkCon")
            End If
            txtNotes.Text = dr.Item("RecNotes")
        Else
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtLocation.Text = ""
            txtTime.Text = ""
            txtEnt.Text = ""
            txtDecor.Text = ""
            chkCons.Checked = False
            datCons.Visible = False
            chkProv.Checked = False
            datProv.Visible = False
            chkConf.Checked = False
            datConf.Visible = False
            txtNotes.Text = ""
        End If
        ' Every button in the panel is re-enabled here, undoing btnUpdate_Click, which disables
        ' them while editing.
        For Each ctrl As Control In pnlToDoItem.Controls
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
    ''' Shows the main list at this form's bounds, then disposes this form; btnMainMenu,
    ''' btnMainMenu4 and btnMainMenu5 do the same.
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
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Both panels are made visible, and the detail panel is brought to the front so it is the one
    ''' seen. Because pnlToDoItem is checked first, the help handler then picks the detail topic.
    ''' </summary>
    Private Sub frmReception_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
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
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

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
    ''' The UPDATE has no WHERE clause, so it writes to every row. If no reception row has been
    ''' saved yet, nothing is written and the user is told so.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim sSQL As String
        Dim comd As New OleDb.OleDbCommand

        ' OLE DB ignores parameter names and binds each ? by position, so the order of the added
        ' parameters must match the SQL.
        Dim conn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;")
        Dim com As OleDb.OleDbCommand

        sSQL = "UPDATE Reception SET RecNotes = ?"
        com = New OleDb.OleDbCommand(sSQL, conn)
        Dim nRows As Integer
        conn.Open()
        Try
            comd = New OleDb.OleDbCommand(sSQL, conn)
            comd.Parameters.AddWithValue("@RecNotes", txtNotes.Text)
            ' With no Catch, a failed update closes the connection in Finally and the exception
            ' goes on to the caller.
            nRows = comd.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
        If nRows = 0 Then
            MessageBox.Show("Please save the reception details before saving notes.", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        ' Saves the notes first so the report reads the current text. If the save finds no row,
        ' its warning appears but the preview still opens, because Exit Sub leaves only the save
        ' handler.
        btnSaveNotes.PerformClick()
        gsReportFile = "notreception.rpt"
        gsFormula = ""
        Dim fPreview As New frmPreview
        fPreview.Show()
    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        ' Populate the grid with the files attached
        Dim lCatID As Long = 4
        Dim sConn, sSQL As String
        Dim dad As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & lCatID
        dad = New OleDb.OleDbDataAdapter(sSQL, sConn)
        dt = New DataTable
        dad.Fill(dt)

        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            ' Select * returns the table's own column order, so the code relies on columns 2 and 3
            ' holding the file path and description; grdDocs_CellClick reads the same indexes.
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

        ' Clears any selection from an earlier visit, so Delete and View stay inactive until a row
        ' is clicked or a file is chosen.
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
    ''' A cancelled dialog leaves the file path box unchanged.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order (path entered, file exists, description entered), and the first one that
    ''' fails stops the save.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Dim sSQL, sConn As String
        Dim dad As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        Dim comd As New OleDb.OleDbCommand
        Dim conn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;")
        Dim com As OleDb.OleDbCommand
        Dim lCatID As Long

        Dim tran As OleDb.OleDbTransaction = Nothing
        Try
            ' First delete any row which currently exists with this filepath
            sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & 4 & " AND FilePath = ?"
            com = New OleDb.OleDbCommand(sSQL, conn)
            conn.Open()
            tran = conn.BeginTransaction()
            ' The delete and insert share one transaction, so saving a path that is already
            ' attached replaces its description instead of adding a second row. If either step
            ' fails, both are rolled back.
            comd = New OleDb.OleDbCommand(sSQL, conn, tran)
            comd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            comd.ExecuteNonQuery()

            sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & 4 & ",?,?)"
            com = New OleDb.OleDbCommand(sSQL, conn)
            comd = New OleDb.OleDbCommand(sSQL, conn, tran)
            comd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            comd.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
            comd.ExecuteNonQuery()
            tran.Commit()
            conn.Close()
        Catch ex As Exception
            ' tran is still Nothing if the failure happened while opening the connection, so there
            ' is nothing to roll back in that case.
            If tran IsNot Nothing Then tran.Rollback()
            conn.Close()
            MessageBox.Show("The data could not be saved." & vbCrLf & ex.Message, "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.None)
        ' Dropping the old columns means the index-based setup below applies to columns generated
        ' from the new table.
        grdDocs.Columns.Clear()
        ' Now re-fill the grid with the available data
        lCatID = 4
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & lCatID
        dad = New OleDb.OleDbDataAdapter(sSQL, sConn)
        dt = New DataTable
        dad.Fill(dt)

        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the attachment whose path is in txtFilePath, which is normally filled by clicking a
    ''' grid row. Only the database row is removed; the file on disk is left alone.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim sSQL, sConn As String
        Dim dad As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        Dim comd As New OleDb.OleDbCommand
        Dim conn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;")
        Dim com As OleDb.OleDbCommand

        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & 4 & " AND FilePath = ?"
        com = New OleDb.OleDbCommand(sSQL, conn)
        conn.Open()
        Try
            comd = New OleDb.OleDbCommand(sSQL, conn)
            comd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            ' No transaction is used here. A path that matches no row deletes nothing and raises
            ' no message, and the grid is refilled either way.
            comd.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

        grdDocs.Columns.Clear()

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & 4
        dad = New OleDb.OleDbDataAdapter(sSQL, sConn)
        dt = New DataTable
        dad.Fill(dt)

        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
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
    ''' Clicking a row is how an attachment gets selected for the Delete and View buttons, which
    ''' both act on txtFilePath.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' The path is checked again because an attached file may have been moved or deleted since
        ' it was saved.
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Hands the path to the shell, so the file opens in the program associated with its type.
        System.Diagnostics.Process.Start(txtFilePath.Text)
    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        ' The topic follows the first visible panel in this order, and if no panel is visible no
        ' help is shown.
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

        ' Each checked option opens its own preview with its own report file. If no option is
        ' checked, nothing opens.
        If rad1.Checked = True Then
            gsReportFile = "reception.rpt"
            gsFormula = ""
            Dim fPreview As New frmPreview
            fPreview.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "supreception.rpt"
            gsFormula = ""
            Dim fPreview As New frmPreview
            fPreview.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosreception.rpt"
            gsFormula = ""
            Dim fPreview As New frmPreview
            fPreview.Show()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the date picker visible only while its box is checked, matching how DisplayData sets
    ''' them; btnSave writes an empty string for an unchecked date.
    ''' </summary>
    Private Sub chkCons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCons.CheckedChanged
        If chkCons.Checked Then
            datCons.Visible = True
        Else
            datCons.Visible = False
        End If
    End Sub

    Private Sub chkProv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProv.CheckedChanged
        If chkProv.Checked Then
            datProv.Visible = True
        Else
            datProv.Visible = False
        End If
    End Sub

    Private Sub chkConf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConf.CheckedChanged
        If chkConf.Checked Then
            datConf.Visible = True
        Else
            datConf.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited record by replacing the whole Reception table with one row, so
    ''' DisplayData's read of row 0 always finds the latest save.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sSQL, ConD, PBD, BC As String
        Dim comd As New OleDb.OleDbCommand

        Dim conn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;")
        Dim com As OleDb.OleDbCommand

        ' An unchecked box stores an empty string, which DisplayData reads back as unchecked with
        ' the picker hidden.
        If chkCons.Checked Then
            ConD = datCons.Value.ToShortDateString()
            ' Keeps the first 10 characters of the culture's short date. That is the whole date
            ' for the usual short date patterns. No time part is stored.
            ConD = Strings.Left(ConD, 10)
        Else
            ConD = ""
        End If
        If chkProv.Checked Then
            PBD = datProv.Value.ToShortDateString()
            PBD = Strings.Left(PBD, 10)
        Else
            PBD = ""
        End If
        If chkConf.Checked Then
            BC = datConf.Value.ToShortDateString()
            BC = Strings.Left(BC, 10)
        Else
            BC = ""
        End If

        Dim tran As OleDb.OleDbTransaction = Nothing
        Try
            ' Deleting every row first keeps the table at one row, and the transaction means a
            ' failed insert restores the old row.
            sSQL = "DELETE * FROM Reception"
            com = New OleDb.OleDbCommand(sSQL, conn)
            conn.Open()
            tran = conn.BeginTransaction()
            comd = New OleDb.OleDbCommand(sSQL, conn, tran)
            comd.ExecuteNonQuery()

            sSQL = "INSERT INTO Reception (SupID, RecLoc, RecTim, Ent, Decor, RecNotes, ConDat, ProvBkDat, BkCon) VALUES (?,?,?,?,?,?,?,?,?)"
            com = New OleDb.OleDbCommand(sSQL, conn)
            comd = New OleDb.OleDbCommand(sSQL, conn, tran)
            comd.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
            comd.Parameters.AddWithValue("@RecLoc", txtLocation.Text)
            comd.Parameters.AddWithValue("@RecTim", txtTime.Text)
            comd.Parameters.AddWithValue("@Ent", txtEnt.Text)
            comd.Parameters.AddWithValue("@Decor", txtDecor.Text)
            ' The notes text goes into the same row, so saving the details also saves whatever is
            ' currently in the notes box.
            comd.Parameters.AddWithValue("@RecNotes", txtNotes.Text)
            comd.Parameters.AddWithValue("@ConDat", ConD)
            comd.Parameters.AddWithValue("@ProvBkDat", PBD)
            comd.Parameters.AddWithValue("@BkCon", BC)
            comd.ExecuteNonQuery()
            tran.Commit()
            conn.Close()
        Catch ex As Exception
            If tran IsNot Nothing Then tran.Rollback()
            conn.Close()
            ' On failure the form stays in edit mode with the user's input intact, and the
            ' calendar is not updated.
            MessageBox.Show("The data could not be saved." & vbCrLf & ex.Message, "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", _
                    MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Each date string is passed with its Table.Column key; an unchecked date is passed as an
        ' empty string.
        UpdateCountDownCalendar(ConD, "AUTO", "Reception.ConDat", "", 0)
        UpdateCountDownCalendar(PBD, "AUTO", "Reception.ProvBkDat", "", 0)
        UpdateCountDownCalendar(BC, "AUTO", "Reception.BkCon", "", 0)

        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        ' DisplayData runs last so the saved row is shown again and the panel returns to
        ' read-only.
        DisplayData()
    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' CLng of Nothing gives 0, so glSupID is 0 when no supplier is selected.
        glSupID = CLng(cboSupplier.SelectedValue)
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        ' The form is hidden rather than disposed so that the suppliers form can return to it
        ' through gFrmReturnTo.
        Me.Visible = False
    End Sub

    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        ' Pass the CatID and the form to return to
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
    ''' Queries the suppliers again each time the list opens, so suppliers added on the suppliers
    ''' form appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim sConn, sSQL As String
        Dim dad As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;"
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        dad = New OleDb.OleDbDataAdapter(sSQL, sConn)
        dt = New DataTable
        dad.Fill(dt)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If nothing was selected, SelectedValue is Nothing and -1 is used instead.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub

    ''' <summary>
    ''' Switches the detail panel to edit mode by enabling its inputs and disabling its other
    ''' buttons until Save or Cancel runs DisplayData.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        For Each ctrl As Control In pnlToDoItem.Controls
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
        ' These lines run after the loop, so they override whatever the loop set on these buttons.
        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True
        btnDelete.Visible = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Throws away unsaved edits by reloading the stored row, which also restores read-only mode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", "Confetti and Cake Professional", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim sSQL As String
        Dim comd As New OleDb.OleDbCommand

        Dim conn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<database-password>;")
        Dim com As OleDb.OleDbCommand

        ' Every Reception row is removed without a transaction, and an exception goes on to the
        ' caller after Finally closes the connection.
        sSQL = "DELETE * FROM Reception"
        com = New OleDb.OleDbCommand(sSQL, conn)
        conn.Open()
        Try
            comd = New OleDb.OleDbCommand(sSQL, conn)
            comd.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try
        ' All three date keys are passed an empty string, the same value btnSave passes for an
        ' unchecked date.
        UpdateCountDownCalendar("", "AUTO", "Reception.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Reception.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Reception.BkCon", "", 0)
        DisplayData()
    End Sub
End Class
