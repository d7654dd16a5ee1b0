Imports WEDDINGPLANNERS.TalleTroDecs
Imports System.Data.OleDb
Imports System.IO
Public Class frmRings
    Public mMode As String
    Public mlCatID As Long

    Private Sub frmRings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gets focus, including when it is shown again after frmSuppliers
        ' or frmCosts hid it, so gsReportType is reset to "Client" every time.
        gsReportType = "Client"
    End Sub
    Private Sub frmRings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Dim strConnect As String
        Dim adpTable As OleDbDataAdapter
        Dim tblTable As DataTable
        Dim ctl As Control

        ' mlCatID must be set before any attachment query runs, because those queries build their
        ' WHERE clause from it.
        mlCatID = 13

        Label1.Text = "Wedding Rings"
        lblSupNam.Text = "Wedding Rings"
        lblSupNam2.Text = "Wedding Rings"
        Label3.Text = "Wedding Rings Reports"


        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, only the name lines are shown. Otherwise the date and glDaysLeft
        ' are appended, e.g. glDaysLeft = 42 adds a third line "on <date> (42 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        'Suppliers
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
        ' Suppliers are listed alphabetically by SupNam; SupID is kept as the value that
        ' Rings.SupID is saved from.
        strSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        adpTable = New OleDbDataAdapter(strSQL, strConnect)

        tblTable = New DataTable
        adpTable.Fill(tblTable)
        cboSupplier.DataSource = tblTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' -1 is matched against SupID values. DisplayData, called next, overrides the selection
        ' whenever a Rings row exists.
        cboSupplier.SelectedValue = -1

        Call DisplayData()


        'Set the form background-color
        Me.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
        ' Only the form's direct child controls are visited here; controls inside panels are not
        ' reached by this loop.
        For Each ctl In Me.Controls
            If TypeOf ctl Is Label Then
                ctl.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Panel Then
                ctl.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Button Then
                ctl.BackColor = System.Drawing.Color.FromArgb(194, 194, 194)
            End If
        Next ctl

        'Disable control on panel
        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = False
            End If
        Next ctl
    End Sub
    Private Sub frmRings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The confirmation is asked only while the record panel is visible; answering No cancels
        ' the close and keeps the form open.
        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf _
            & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Return
            End If
        End If
        End
    End Sub
    ''' <summary>
    ''' Reloads the stored ring record into the panel controls and puts the panel in read-only mode.
    ''' It is called on Load, after Save, on Cancel and after Delete, so any unsaved edits are
    ''' discarded each time.
    ''' </summary>
    Private Sub DisplayData()
        'Display Data
        Dim strSQL As String
        Dim strConnect As String
        Dim adpTable As OleDbDataAdapter
        Dim tblTable As DataTable
        Dim ctl As Control
        Dim rowData As DataRow

        'Get the data
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
        ' The INNER JOIN drops a Rings row whose SupID has no matching supplier, in which case the
        ' form shows the empty record. Only the first returned row is used.
        strSQL = "SELECT Rings.*, Suppliers.SupNam FROM Rings INNER JOIN Suppliers ON Rings.SupID = Suppliers.SupID;"


        adpTable = New OleDbDataAdapter(strSQL, strConnect)
        tblTable = New DataTable
        mMode = ""
        adpTable.Fill(tblTable)

        If tblTable.Rows.Count <> 0 Then
            rowData = tblTable.Rows(0)

            cboSupplier.SelectedValue = rowData("SupID")
            txtBRingSize.Text = rowData("BRingSiz")
            txtBRingTyp.Text = rowData("BRingTyp")
            txtGRingSiz.Text = rowData("GRingSiz")
            txtGRingTyp.Text = rowData("GRingTyp")
            ' Dates are stored as text, and an empty string means "no date", as written by
            ' btnSave. A non-empty value is converted to a Date by VB's late-bound conversion when
            ' it is assigned to the picker.
            If rowData("BkCon") = "" Then
                ' Changing Checked also raises chkBkCon_CheckedChanged, which sets the picker's
                ' visibility to match.
                chkBkCon.Checked = False
                datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = rowData("BkCon")
            End If
            If rowData("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = rowData("DelDat")
            End If
            ' DelCol is set through Text rather than a list index, so any stored text is shown
            ' even if it is not one of the list items.
            cboDelCol.Text = rowData("DelCol")
            txtDelWho.Text = rowData("DelWho")
            txtDelInfo.Text = rowData("DelInfo")
            txtNotes.Text = rowData("RingNotes")

        Else
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtBRingSize.Text = ""
            txtBRingTyp.Text = ""
            txtGRingSiz.Text = ""
            txtGRingTyp.Text = ""
            chkBkCon.Checked = False
            datBkCon.Visible = False
            chkDelDat.Checked = False
            datDelDat.Visible = False
            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtDelInfo.Text = ""
            txtNotes.Text = ""
        End If

        ' Read-only mode: the inputs in the panel are disabled and its buttons re-enabled, the
        ' inverse of btnUpdate_Click. The four action buttons are then set individually so that
        ' only Update and Delete are offered.
        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is Button Then
                ctl.Enabled = True
            End If
        Next ctl
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        btnSave.Visible = False
        btnSave.Enabled = False
        btnCancel.Visible = False
        btnCancel.Enabled = False
        btnDelete.Visible = True
        btnDelete.Enabled = True
    End Sub


    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        ' Opens frmToDoList over the same screen area and disposes this form. The same steps are
        ' repeated in btnMainMenu_Click, btnMainMenu4_Click and btnMainMenu5_Click.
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
    ''' Both panels are made visible but the record panel is brought on top. picBoxHELP_Click checks
    ''' pnlToDoItem first, so the record help topic is chosen in this state.
    ''' </summary>
    Private Sub frmRings_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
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
    'Main Menu Section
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
    ''' Writes the notes text into the stored record without touching its other fields. The notes
    ''' box is also saved with the full record by btnSave.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim stSQL As String
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As New OleDbCommand
        Dim cmdU1 As OleDbCommand

        sndConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;")

        ' This sets RingNotes on every Rings row. When Rings is empty no row changes, and the
        ' user is told so.
        stSQL = "UPDATE Rings SET RingNotes = ?"
        cmdU1 = New OleDbCommand(stSQL, sndConnection)
        Dim nRows As Integer
        sndConnection.Open()
        Try
            cmdCommand = New OleDbCommand(stSQL, sndConnection)
            ' OLE DB binds '?' placeholders by position, so the parameter name is only a label.
            cmdCommand.Parameters.AddWithValue("@RingNotes", txtNotes.Text)
            nRows = cmdCommand.ExecuteNonQuery()
        Finally
            ' The connection is closed in Finally, so it is released even if the update throws.
            ' nRows is then checked only when no exception occurred.
            sndConnection.Close()
        End Try

        If nRows = 0 Then
            MessageBox.Show("Please save the ring details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")
    End Sub
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        ' The notes are written to the database before the report is opened. The save's own
        ' message boxes still appear first, including the one shown when there is no record.
        btnSaveNotes.PerformClick()

        ' The global report settings are set before the preview form is created.
        gsReportFile = "notrings.rpt"
        gsFormula = ""
        Dim frmP As New frmPreview
        frmP.Show()
    End Sub
    ''' <summary>
    ''' Loads this category's attachments into the grid and shows the attachment panel with empty
    ''' path and description boxes.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim strSQL As String
        Dim strConnect As String
        Dim adpTable As OleDbDataAdapter
        Dim tblTable As DataTable

        'Get the data
        'Display the data in the Grid (SQL SELECT)
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
        ' mlCatID is a Long, so it is concatenated into the SQL as a number.
        strSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adpTable = New OleDbDataAdapter(strSQL, strConnect)
        tblTable = New DataTable
        adpTable.Fill(tblTable)
        If tblTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblTable

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            ' With no attachments the grid is hidden rather than left showing an earlier result.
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
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim stSql As String
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As New OleDbCommand
        Dim cmdU1 As OleDbCommand

        'File attachment
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            sndConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;")

            'Delete existing file paths
            On Error Resume Next
            ' Removing any existing row for the same path first means that re-saving a path
            ' replaces it. For example, a path attached with description A and saved again with
            ' description B leaves one row with B.
            stSql = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
            cmdU1 = New OleDbCommand(stSql, sndConnection)
            sndConnection.Open()
            cmdCommand = New OleDbCommand(stSql, sndConnection)
            cmdCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            cmdCommand.ExecuteNonQuery()
            sndConnection.Close()

            'Now insert the file path
            stSql = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ",?,?)"

            cmdU1 = New OleDbCommand(stSql, sndConnection)
            sndConnection.Open()
            cmdCommand = New OleDbCommand(stSql, sndConnection)
            cmdCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            cmdCommand.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
            cmdCommand.ExecuteNonQuery()
            sndConnection.Close()
        End If

        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbNewLine & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        Dim adpTable As OleDbDataAdapter
        Dim tblTable As DataTable
        Dim strConnect As String
        Dim strSQL As String
        ' Old columns are cleared so that the rebinding below does not keep column settings from
        ' the previous table.
        grdDocs.Columns.Clear()
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
        ' The same grid refresh as in btnAttFil_Click, so the new row shows at once.
        strSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adpTable = New OleDbDataAdapter(strSQL, strConnect)
        tblTable = New DataTable
        adpTable.Fill(tblTable)
        If tblTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblTable

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
    End Sub
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim stSql As String
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As New OleDbCommand
        Dim cmdU1 As OleDbCommand

        'Deleting of documents
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            Else
                sndConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;")
                'Delete existing file paths
                stSql = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
                cmdU1 = New OleDbCommand(stSql, sndConnection)
                sndConnection.Open()
                Try
                    cmdCommand = New OleDbCommand(stSql, sndConnection)
                    cmdCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
                    cmdCommand.ExecuteNonQuery()
                Finally
                    sndConnection.Close()
                End Try
            End If
        End If

        Dim adpTable As OleDbDataAdapter
        Dim tblTable As DataTable
        Dim strConnect As String
        Dim strSQL As String
        grdDocs.Columns.Clear()
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
        strSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adpTable = New OleDbDataAdapter(strSQL, strConnect)
        tblTable = New DataTable
        adpTable.Fill(tblTable)
        If tblTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblTable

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
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        ' Fills the boxes from the row's path and description columns, so a following Delete or
        ' View acts on that row and Save rewrites it.
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If File.Exists(txtFilePath.Text) = False Then
                MessageBox.Show("The selected file to view does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Process.Start with a file path opens the file in the program associated with its
            ' type.
            Process.Start(txtFilePath.Text)
        End If
    End Sub
  
    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        ' The topic follows the first visible panel in this order. If none of them is visible, no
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

        ' Each checked option sets the report file and opens its own preview. When no option is
        ' checked, nothing opens.
        If rad1.Checked = True Then
            gsReportFile = "rings.rpt"
            gsFormula = ""

            Dim frmP As New frmPreview
            frmP.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "suprings.rpt"
            gsFormula = ""

            Dim frmP As New frmPreview
            frmP.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosrings.rpt"
            gsFormula = ""

            Dim frmP As New frmPreview
            frmP.Show()
        End If

    End Sub

    'Ring Data
    Private Sub chkBkCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBkCon.CheckedChanged
        ' The picker is shown only while the box is checked. An unchecked box makes btnSave store
        ' an empty string, whatever date the hidden picker still holds.
        If chkBkCon.Checked = True Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SelectedValue is Nothing when no supplier is selected, and the save is refused because
        ' the insert needs a SupID.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim strSQL As String
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As New OleDbCommand
        Dim cmdU1 As OleDbCommand
        Dim datBookCon As String
        Dim datDeliveryDat As String

        'Save Changes - Delete then Add
        sndConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;")

        ' The date is stored as text. The picker value turns into the current culture's short
        ' date, without the time, and at most its first 10 characters are kept, as in dd/MM/yyyy.
        ' An unchecked box stores an empty string, which DisplayData reads as "no date".
        If chkBkCon.Checked = True Then
            datBookCon = datBkCon.Value.ToShortDateString()
            datBookCon = Strings.Left(datBookCon, 10)
        Else
            datBookCon = ""
        End If
        
        If chkDelDat.Checked = True Then
            datDeliveryDat = datDelDat.Value.ToShortDateString()
            datDeliveryDat = Strings.Left(datDeliveryDat, 10)
        Else
            datDeliveryDat = ""
        End If

        'Delete
        strSQL = "DELETE * FROM Rings"
        cmdU1 = New OleDbCommand(strSQL, sndConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        sndConnection.Open()
        ' The delete and the insert both run on this transaction; each command must be given
        ' oTrans, or it would not be part of it.
        Dim oTrans As OleDbTransaction = sndConnection.BeginTransaction()
        Try
            cmdCommand = New OleDbCommand(strSQL, sndConnection, oTrans)
            cmdCommand.ExecuteNonQuery()

            'Insert

            'Records the info from the text boxes.
            strSQL = "INSERT INTO Rings (SupID, BRingSiz, BRingTyp, GRingSiz, GRingTyp, BkCon, DelDat, DelCol, DelWho, DelInfo, RingNotes) "
            ' The eleven placeholders are bound by position. The AddWithValue calls below must
            ' follow this column order, because their names are ignored.
            strSQL = strSQL & "VALUES (?,?,?,?,?,?,?,?,?,?,?)"

            cmdU1 = New OleDbCommand(strSQL, sndConnection)
            cmdCommand = New OleDbCommand(strSQL, sndConnection, oTrans)
            cmdCommand.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
            cmdCommand.Parameters.AddWithValue("@BRingSiz", txtBRingSize.Text)
            cmdCommand.Parameters.AddWithValue("@BRingTyp", txtBRingTyp.Text)
            cmdCommand.Parameters.AddWithValue("@GRingSiz", txtGRingSiz.Text)
            cmdCommand.Parameters.AddWithValue("@GRingTyp", txtGRingTyp.Text)
            cmdCommand.Parameters.AddWithValue("@BkCon", datBookCon)
            cmdCommand.Parameters.AddWithValue("@DelDat", datDeliveryDat)
            cmdCommand.Parameters.AddWithValue("@DelCol", cboDelCol.Text)
            cmdCommand.Parameters.AddWithValue("@DelWho", txtDelWho.Text)
            cmdCommand.Parameters.AddWithValue("@DelInfo", txtDelInfo.Text)
            cmdCommand.Parameters.AddWithValue("@RingNotes", txtNotes.Text)
            cmdCommand.ExecuteNonQuery()
            ' If any statement throws, Commit is skipped, Finally closes the connection, and the
            ' exception propagates, so neither the success message nor the calendar update below
            ' runs.
            oTrans.Commit()
        Finally
            sndConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        'Update Count-down Calendar
        Call UpdateCountDownCalendar(datBookCon, "AUTO", "Rings.BkCon", "", 0)
        Call UpdateCountDownCalendar(datDeliveryDat, "AUTO", "Rings.DelDat", "", 0)

        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        ' Reloading from the database returns the panel to read-only mode and shows exactly what
        ' was stored.
        Call DisplayData()
    End Sub
    Private Sub chkDelDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' SelectedValue may be Nothing when no supplier is chosen. This form is hidden rather than
        ' disposed and is stored in gFrmReturnTo, so it keeps its state for when it is shown
        ' again.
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
        ' The same hand-off as btnSuppliers_Click, passing this form's category instead of the
        ' supplier.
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
    ''' The supplier list is reloaded each time it drops down, so suppliers added elsewhere, such as
    ''' in frmSuppliers, appear without reopening the form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim strSQL As String
        Dim strConnect As String
        Dim adpTable As OleDbDataAdapter
        Dim tblTable As DataTable

        'Suppliers
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;"
        strSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        adpTable = New OleDbDataAdapter(strSQL, strConnect)

        tblTable = New DataTable
        adpTable.Fill(tblTable)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = tblTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If nothing was selected before, oSupID is Nothing and -1 is used instead, as in Load.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub


    ''' <summary>
    ''' Edit mode: the inputs are enabled and every button in the panel disabled, then only Save and
    ''' Cancel are shown and enabled. The changes stay on screen until btnSave writes them or
    ''' btnCancel reloads through DisplayData.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctl As Control

        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is Button Then
                ctl.Enabled = False
            End If
        Next ctl
        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True
        btnDelete.Visible = False
        btnDelete.Enabled = False
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call DisplayData()
    End Sub
    ''' <summary>
    ''' Deletes the whole ring record after confirmation, clears both of its calendar entries and
    ''' shows the empty form.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strSQL As String
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As New OleDbCommand
        Dim cmdU1 As OleDbCommand
        
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf _
        & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'Delete
        sndConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DATABASE_PASSWORD;")

        'Delete
        strSQL = "DELETE * FROM Rings"
        cmdU1 = New OleDbCommand(strSQL, sndConnection)
        sndConnection.Open()
        Try
            cmdCommand = New OleDbCommand(strSQL, sndConnection)
            cmdCommand.ExecuteNonQuery()
        Finally
            sndConnection.Close()
        End Try

        'Delete from COUNT-DOWN calendar
        Call UpdateCountDownCalendar("", "AUTO", "Rings.BkCon", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "Rings.DelDat", "", 0)
        
        Call DisplayData()
    End Sub
End Class
