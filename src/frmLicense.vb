Imports System.Data.OleDb
Imports System.IO

Public Class frmLicense

    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' Runs each time the form gains focus, not only the first time, so the report type global
    ''' holds this value whenever this form is the active one.
    ''' </summary>
    Private Sub frmLicense_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Set global variables to this form
        gsReportType = "Client"

    End Sub

    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim da As OleDbDataAdapter
        Dim sql As String
        Dim Sqlprov As String
        Dim ControlItem As Control

        ' Must be set before any attachment query or btnCosts runs, since both build on it.
        mlCatID = 20

        Label1.Text = "Marriage License"
        lblSupNam.Text = "Marriage License"
        lblSupNam2.Text = "Marriage License"
        Label3.Text = "Marriage License Reports"

        'Display Bride and Groom's name as the heading
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom

        ' With no wedding date, the heading keeps only its name lines. With a date, a third line
        ' is added; for example, glDaysLeft 42 gives "(42 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ''''''''''''''''''''Bind Suppliers combo''''''''''''''''''''''
        Sqlprov = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'SQL Connection String
        sql = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        da = New OleDbDataAdapter(sql, Sqlprov)
        dt = New DataTable
        da.Fill(dt)


        ' DataSource is set before DisplayMember and ValueMember. SelectedValue -1 then asks for
        ' no supplier to be chosen until DisplayData picks the saved one.
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = -1

        ''''''''''''''''''Display Data '''''''''''''''''''''''''
        DisplayData()

        Me.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)

        ' Only the form's direct children are visited, so controls inside panels are not set by
        ' this loop.
        For Each ControlItem In Me.Controls
            If TypeOf ControlItem Is Label Then
                ControlItem.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ControlItem Is Panel Then
                ControlItem.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ControlItem Is Button Then
                ControlItem.BackColor = System.Drawing.Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Repeats the input lock that DisplayData has just applied, and leaves the panel's buttons
        ' as DisplayData set them.
        For Each ControlItem In pnlToDoItem.Controls
            If TypeOf ControlItem Is TextBox Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is ComboBox Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is CheckBox Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is DateTimePicker Then
                ControlItem.Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' End stops the whole application, not only this form, so closing this window quits the
    ''' program. The question is asked only while the record panel is showing, and No cancels the
    ''' close.
    ''' </summary>
    Private Sub frmLicense_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Reloads the record and puts the record panel into view mode; it is called at load and after
    ''' Save, Cancel and Delete. The INNER JOIN drops a License row whose SupID has no match in
    ''' Suppliers, and the form then shows empty fields as if no record existed. Only the first row
    ''' returned is shown.
    ''' </summary>
    Private Sub DisplayData()
        Dim sql As String
        Dim Sqlprov As String
        Dim dt As DataTable
        Dim da As OleDbDataAdapter
        Dim dr As DataRow
        Dim ControlItem As Control

        Sqlprov = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'SQL Connection String
        sql = "SELECT License.*, Suppliers.SupNam FROM License INNER JOIN Suppliers ON License.SupID = Suppliers.SupID;"
        da = New OleDbDataAdapter(sql, Sqlprov)
        dt = New DataTable
        mMode = ""
        da.Fill(dt)

        ' Zero rows occur after Delete, or before the first Save.
        If dt.Rows.Count = 0 Then
            'Nothing to display, clear the fields
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtLicDoc.Text = ""
            chkPurDat.Checked = False
            datPurDat.Visible = False
            txtNotes.Text = ""
        Else
            'Display stuff
            dr = dt.Rows(0)

            cboSupplier.SelectedValue = dr.Item("SupID")
            txtLicDoc.Text = dr.Item("LicDoc")
            ' PurDat is stored as text, and an empty string means no purchase date, which is how
            ' btnSave writes it. The checkbox and the picker follow whether any text is there.
            If dr.Item("PurDat") = "" Then
                chkPurDat.Checked = False
                datPurDat.Visible = False
            Else
                chkPurDat.Checked = True
                datPurDat.Visible = True
                ' The stored text is turned back into a date by VB's implicit conversion under the
                ' current culture, the same rules btnSave used to write it.
                datPurDat.Value = dr.Item("PurDat")
            End If
            txtNotes.Text = dr.Item("LicenseNotes")
        End If

        ' View mode: every input in the panel is locked and every button in it is enabled. The
        ' four edit buttons are then set one by one afterwards, so those settings win for any of
        ' them that sit inside the panel.
        For Each ControlItem In pnlToDoItem.Controls
            If TypeOf ControlItem Is TextBox Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is ComboBox Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is CheckBox Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is DateTimePicker Then
                ControlItem.Enabled = False
            End If
            If TypeOf ControlItem Is Button Then
                ControlItem.Enabled = True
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
    ''' Shows the main menu form at this window's position and size, then disposes this form rather
    ''' than hiding it.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        'Go to main menu form

        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'Go back
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Both panels end up visible with the record panel on top. picBoxHELP_Click tests pnlToDoItem
    ''' first, so it shows the record help topic here.
    ''' </summary>
    Private Sub frmLicense_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        'Go to main menu form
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
        'Go back to the list
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        'Go to main menu form
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the notes box to License with no WHERE clause, so every License row gets the text;
    ''' btnSave keeps the table to one row. When the table is empty, nothing is updated and
    ''' RowsUpdated stays 0, which is how the missing record is detected.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim SQLcmd As OleDbCommand
        Dim SQLconnObj, SQLdataObj As Object
        Dim sql As String
        Dim RowsUpdated As Integer

        SQLcmd = New OleDbCommand
        SQLconnObj = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ''''''''''''''''''''''''''''''''Save notes'''''''''''''''''''''''''
        sql = "UPDATE License SET LicenseNotes = ?"
        SQLdataObj = New OleDbCommand(sql, SQLconnObj)
        ' The connection is opened before the Try. A failed Open raises to the caller, and Finally
        ' closes the connection only once the command has been tried.
        SQLconnObj.Open()

        SQLcmd = New OleDbCommand(sql, SQLconnObj)
        SQLcmd.Parameters.AddWithValue("@LicenseNotes", txtNotes.Text)
        Try
            RowsUpdated = SQLcmd.ExecuteNonQuery()
        Finally
            SQLconnObj.Close()
        End Try

        If RowsUpdated = 0 Then
            MessageBox.Show("Please save the marriage license details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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

    ''' <summary>
    ''' Clicking Save first writes the notes on screen to the database before the preview opens. If
    ''' no License row exists, the warning appears and the preview still opens.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        btnSaveNotes.PerformClick()
        gsReportFile = "notlicense.rpt" 'Print notes
        gsFormula = ""
        Dim rptPreview As New frmPreview
        rptPreview.Show()
    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim sql As String
        Dim Sqlprov As String
        Dim dt As DataTable
        Dim da As OleDbDataAdapter

        ''''''''''''''''''''''''''Display files'''''''''''''''''''''''''''
        Sqlprov = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'SQL Connection String
        sql = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        da = New OleDbDataAdapter(sql, Sqlprov)
        dt = New DataTable
        da.Fill(dt)

        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False 'ToDoID
            grdDocs.Columns(1).Visible = False 'CatID
            grdDocs.Columns(2).HeaderText = "File name" 'This will be column 3
            grdDocs.Columns(3).HeaderText = "Description" 'This will be column 4
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        'Go to the main menu
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        'Go back
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        'Open file dialog
        ' The path is taken only when a file is chosen. On Cancel, the box is left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Attaches a file path with a description. Three checks run in order: empty path, missing
    ''' file, empty description; the first one to fail shows its message and stops. Only the path is
    ''' stored, not the file's content, so View later needs the file to still be at that path.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim SQLcmd As OleDbCommand
        Dim SQLconnObj, SQLdataObj As Object
        Dim sql, Sqlprov As String
        Dim dt As DataTable
        Dim da As OleDbDataAdapter

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'See if the name of the file is something correct in the correct format
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        SQLcmd = New OleDbCommand
        SQLconnObj = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ''''''''''''''''''''''''''''''''Save IDs'''''''''''''''''''''''''
        On Error Resume Next
        ' Any row with the same CatID and path is removed first, so attaching a path again
        ' replaces its description instead of listing it twice. On Error Resume Next stays in
        ' force to the end of the method: a failing statement is skipped and Err is checked only
        ' once, after both commands. The grid reload below runs under it too, where errors are not
        ' reported.
        sql = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        SQLdataObj = New OleDbCommand(sql, SQLconnObj)
        SQLconnObj.Open()

        SQLcmd = New OleDbCommand(sql, SQLconnObj)
        SQLcmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        SQLcmd.ExecuteNonQuery()

        SQLconnObj.Close()

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''Save ID of attached document''''''''''''''''''''''''''''''''''
        sql = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ",?,?)"
        SQLdataObj = New OleDbCommand(sql, SQLconnObj)
        SQLconnObj.Open()

        SQLcmd = New OleDbCommand(sql, SQLconnObj)
        SQLcmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        SQLcmd.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        SQLcmd.ExecuteNonQuery()

        SQLconnObj.Close()
        ' Exit Sub here leaves the grid as it was; the list is reloaded only after a success.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be attached." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Columns are cleared before rebinding so the grid builds its columns again from the new
        ' table before the hide and header settings are applied.
        grdDocs.Columns.Clear()


        ''''''''''''''''''''''''''Display files'''''''''''''''''''''''''''
        Sqlprov = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'This is for all the datagridviews
        sql = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        da = New OleDbDataAdapter(sql, Sqlprov)
        dt = New DataTable
        da.Fill(dt)

        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False 'ToDoID
            grdDocs.Columns(1).Visible = False 'CatID
            grdDocs.Columns(2).HeaderText = "File name" 'This will be column 3
            grdDocs.Columns(3).HeaderText = "Description" 'This will be column 4
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Removes the attachment row whose path exactly matches the text box, for this category only;
    ''' the file on disk is not touched. A path that matches no row deletes nothing, and no message
    ''' says so.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim SQLcmd As OleDbCommand
        Dim SQLconnObj, SQLdataObj As Object
        Dim sql, Sqlprov As String
        Dim dt As DataTable
        Dim da As OleDbDataAdapter

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        SQLcmd = New OleDbCommand
        SQLconnObj = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        sql = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        SQLdataObj = New OleDbCommand(sql, SQLconnObj)
        SQLconnObj.Open()

        SQLcmd = New OleDbCommand(sql, SQLconnObj)
        SQLcmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        Try
            SQLcmd.ExecuteNonQuery()
        Finally
            SQLconnObj.Close()
        End Try

        grdDocs.Columns.Clear()


        ''''''''''''''''''''''''''Display files'''''''''''''''''''''''''''
        Sqlprov = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'This is for all the datagridviews
        sql = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        da = New OleDbDataAdapter(sql, Sqlprov)
        dt = New DataTable
        da.Fill(dt)

        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False 'ToDoID
            grdDocs.Columns(1).Visible = False 'CatID
            grdDocs.Columns(2).HeaderText = "File name" 'This will be column 3
            grdDocs.Columns(3).HeaderText = "Description" 'This will be column 4
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        'Display blank text boxes
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        'Place file name and description in text control

        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' Makes the same two checks as attaching. Process.Start then opens the path with the program
    ''' the system associates with that file type.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'See if the name of the file is something correct in the correct format
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Process.Start(txtFilePath.Text)
    End Sub

    ''' <summary>
    ''' Chooses the help topic by the first visible panel in this order. When several panels are
    ''' visible, as right after Shown, the earlier test wins; when none is visible, no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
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
    ''' Each checked option sets the report globals and opens its own frmPreview at once, so the
    ''' preview is created while gsReportFile still names that option's file. If no option is
    ''' checked, nothing opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If rad1.Checked = True Then
            gsReportFile = "license.rpt" 'Print information
            gsFormula = ""
            Dim rptPreview As New frmPreview
            rptPreview.Show()
        End If

        If rad2.Checked = True Then
            gsReportFile = "suplicense.rpt" 'Print information
            gsFormula = ""
            Dim rptPreview2 As New frmPreview
            rptPreview2.Show()
        End If

        If rad3.Checked = True Then
            gsReportFile = "coslicense.rpt" 'Print information
            gsFormula = ""
            Dim rptPreview3 As New frmPreview
            rptPreview3.Show()
        End If
    End Sub

    ''' <summary>
    ''' Only visibility changes here; btnSave reads Checked, not Visible, to decide whether a date
    ''' is saved.
    ''' </summary>
    Private Sub chkPurDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPurDat.CheckedChanged
        'Display date picker as required
        If chkPurDat.Checked = True Then
            datPurDat.Visible = True
        Else
            datPurDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the stored record: all License rows are deleted, then one row is inserted with the
    ''' chosen supplier, the document text, the purchase date text and the current notes. Notes
    ''' typed on the notes panel are therefore kept in the new row. After the commit, it updates the
    ''' countdown calendar and returns to view mode through DisplayData.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim PurDat As String
        Dim SQLcmd As OleDbCommand
        Dim SQLconnObj, SQLdataObj As Object
        Dim sql As String

        ' SelectedValue is Nothing when no supplier is chosen. This check must come before that
        ' value is concatenated into the INSERT below.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        SQLcmd = New OleDbCommand
        SQLconnObj = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Assigning a Date to a String uses VB's culture-dependent conversion, and Strings.Left
        ' keeps at most the first 10 characters, so a shorter text passes unchanged. An unchecked
        ' box saves an empty string, which DisplayData reads as no date.
        If chkPurDat.Checked = True Then
            PurDat = datPurDat.Value.Date
            PurDat = Strings.Left(PurDat, 10)
        Else
            PurDat = ""
        End If

        'Delete all records
        sql = "DELETE * FROM License"
        SQLdataObj = New OleDbCommand(sql, SQLconnObj)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        SQLconnObj.Open()
        Dim oTrans As OleDbTransaction = SQLconnObj.BeginTransaction()

        SQLcmd = New OleDbCommand(sql, SQLconnObj, oTrans)
        Try
            SQLcmd.ExecuteNonQuery()

            sql = "INSERT INTO License (SupID, LicDoc, PurDat,LicenseNotes) "
            ' SupID is placed in the SQL text directly from SelectedValue, while the text fields
            ' go through the ? placeholders. OleDb fills those by position, so the AddWithValue
            ' calls must stay in column order.
            sql = sql & "VALUES (" & cboSupplier.SelectedValue & ",?,?,?)"

            SQLdataObj = New OleDbCommand(sql, SQLconnObj)

            SQLcmd = New OleDbCommand(sql, SQLconnObj, oTrans)
            SQLcmd.Parameters.AddWithValue("@LicDoc", txtLicDoc.Text)
            SQLcmd.Parameters.AddWithValue("@PurDat", PurDat)
            SQLcmd.Parameters.AddWithValue("@LicenseNotes", txtNotes.Text)
            SQLcmd.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            SQLconnObj.Close()
        End Try
        ' The message and the calendar update run only after the commit; an exception from the Try
        ' skips both. The calendar gets the same PurDat text that was saved, empty when there is
        ' no date.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'UPDATE COUNT DOWN CALENDAR
        UpdateCountDownCalendar(PurDat, "AUTO", "License.PurDat", "", 0)

        'Back to list
        mMode = ""
        ' These steps bring the form back to view mode, and DisplayData re-reads the row just
        ' saved.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        DisplayData()
    End Sub

    ''' <summary>
    ''' Opens the suppliers form on the supplier now chosen and hides this form instead of disposing
    ''' it. gFrmReturnTo points back here so this form can be shown again, and the new form takes
    ''' this window's position and size.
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

    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        ' glCatID carries the fixed category key to the costs form, which, like the suppliers
        ' form, opens in this window's place while this one is hidden.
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
    ''' Reloads the supplier list each time it drops down, so suppliers added or renamed elsewhere
    ''' appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim dt As DataTable
        Dim da As OleDbDataAdapter
        Dim sql As String
        Dim Sqlprov As String


        ''''''''''''''''''''Bind Suppliers combo''''''''''''''''''''''
        Sqlprov = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;" 'SQL Connection String
        sql = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        da = New OleDbDataAdapter(sql, Sqlprov)
        dt = New DataTable
        da.Fill(dt)


        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' When no supplier was chosen, SelectedValue is Nothing and If() falls back to -1, the
        ' same empty choice Load uses.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Edit mode, the reverse of DisplayData's lock: inputs are enabled and the panel's buttons
    ''' disabled. Save and Cancel are enabled after the loop, so they stay usable even if they sit
    ''' in the panel.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ControlItem As Control

        '''''''''''''''''''''''''''Switch to edit mode''''''''''''''''''
        For Each ControlItem In pnlToDoItem.Controls
            If TypeOf ControlItem Is TextBox Then
                ControlItem.Enabled = True
            End If
            If TypeOf ControlItem Is ComboBox Then
                ControlItem.Enabled = True
            End If
            If TypeOf ControlItem Is CheckBox Then
                ControlItem.Enabled = True
            End If
            If TypeOf ControlItem Is DateTimePicker Then
                ControlItem.Enabled = True
            End If
            If TypeOf ControlItem Is Button Then
                ControlItem.Enabled = False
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
    ''' Discards edits by reading the record from the database again; DisplayData also restores view
    ''' mode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Switch back to view mode
        DisplayData()
    End Sub

    ''' <summary>
    ''' Deletes every License row without a transaction and clears the countdown entry by passing an
    ''' empty date. DisplayData then takes its empty branch and blanks the fields. An exception from
    ''' the delete skips the calendar update and the refresh.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim SQLcmd As OleDbCommand
        Dim SQLconnObj, SQLdataObj As Object
        Dim sql As String

        'See if they are sure before deleting record
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        SQLcmd = New OleDbCommand
        SQLconnObj = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        'Delete all records
        sql = "DELETE * FROM License"
        SQLdataObj = New OleDbCommand(sql, SQLconnObj)
        SQLconnObj.Open()

        SQLcmd = New OleDbCommand(sql, SQLconnObj)
        Try
            SQLcmd.ExecuteNonQuery()
        Finally
            SQLconnObj.Close()
        End Try

        'UPDATE COUNT DOWN CALENDAR
        UpdateCountDownCalendar("", "AUTO", "License.PurDat", "", 0)

        DisplayData()
    End Sub
End Class
