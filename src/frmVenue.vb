Imports System.Data.OleDb
Public Partial Class frmVenue

    ''' <summary>
    ''' Cleared to an empty string whenever the form returns to display state or to the details
    ''' panel; the shown code never gives it any other value.
    ''' </summary>
    Public mMode As String
    ''' <summary>
    ''' Category number handed to the costs form through glCatID; the attached-file queries use the
    ''' same value 1 as a literal instead of reading this field.
    ''' </summary>
    Public mlCatID As Long = 1

    ''' <summary>
    ''' Runs each time the form becomes active, including when it is shown again after the suppliers
    ''' or costs form, so the heading picks up changes to the global wedding details. With a wedding
    ''' date the label has three lines: the user's name, the couple, then the date with glDaysLeft
    ''' in brackets. Without one it has two lines and lblWeddingDate is blanked.
    ''' </summary>
    Private Sub frmVenue_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub

    ''' <summary>
    ''' Closing this form ends the whole application with End. The confirmation appears only while
    ''' the details panel is visible, and answering No cancels the close; from any other panel the
    ''' application ends without asking.
    ''' </summary>
    Private Sub frmVenue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
    ''' The supplier list is bound before DisplayData runs, because DisplayData selects the saved
    ''' supplier by its SupID and that lookup needs the value member already set.
    ''' </summary>
    Private Sub frmVenue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyCommand As OleDbDataAdapter
        Dim strSQL As String
        Dim DtSet As DataTable
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        strSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        MyCommand = New OleDbDataAdapter(strSQL, ConnectionString)

        DtSet = New DataTable

        MyCommand.Fill(DtSet)

        cboSupplier.DataSource = DtSet
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' A value that matches no SupID leaves nothing selected until DisplayData picks the saved
        ' supplier.
        cboSupplier.SelectedValue = -1

        DisplayData()

        ' Only the form's direct children are visited here; controls nested inside panels are not
        ' recoloured by this loop.
        Me.BackColor = Color.FromArgb(255, 240, 245)
        For Each ctl As Control In Controls
            If TypeOf ctl Is Label Then ctl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctl Is Panel Then ctl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctl Is Button Then ctl.BackColor = Color.FromArgb(194, 194, 194)
        Next

        ' Starts the details inputs read-only, as DisplayData has just done; btnUpdate_Click is
        ' what enables them.
        For Each ctl As Control In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then ctl.Enabled = False
            If TypeOf ctl Is ComboBox Then ctl.Enabled = False
            If TypeOf ctl Is CheckBox Then ctl.Enabled = False
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Loads the stored venue record into the details panel and resets the form to display state.
    ''' Inputs are disabled, panel buttons enabled, Update and Delete shown, and Save and Cancel
    ''' hidden. It is called at load and after save, cancel and delete, so any unsaved edits are
    ''' discarded.
    ''' </summary>
    Private Sub DisplayData()
        Dim MyCommand As OleDbDataAdapter
        Dim strSQL As String
        Dim DtSet As DataTable
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' The inner join returns a venue row only when its SupID matches a supplier, so a venue
        ' whose supplier row is gone shows as an empty record.
        strSQL = "SELECT Venue.*, Suppliers.SupNam FROM Venue INNER JOIN Suppliers ON Venue.SupID = Suppliers.SupID;"

        MyCommand = New OleDbDataAdapter(strSQL, ConnectionString)

        DtSet = New DataTable
        mMode = ""

        MyCommand.Fill(DtSet)

        ' Only the first row is read; btnSave_Click deletes every Venue row before inserting, so
        ' it leaves at most one.
        If DtSet.Rows.Count <> 0 Then

            With DtSet.Rows(0)
                cboSupplier.SelectedValue = .Item("SupID")
                ' Flags are stored as the strings "Y" and "N" by btnSave_Click; any value other
                ' than "Y" shows as unchecked.
                If .Item("Accom") = "Y" Then
                    chkOver.Checked = True
                Else
                    chkOver.Checked = False
                End If
                txtOver.Text = .Item("AccomNot")
                If .Item("Con") = "Y" Then
                    chkConfetti.Checked = True
                Else
                    chkConfetti.Checked = False
                End If
                txtConfetti.Text = .Item("ConNot")
                If .Item("Mar") = "Y" Then
                    chkMarquee.Checked = True
                Else
                    chkMarquee.Checked = False
                End If
                txtMarquee.Text = .Item("MarNot")
                ' An empty date string means the date is not set. Setting Checked also fires
                ' chkCons_CheckedChanged, which sets the same visibility, and the picker is given
                ' a value only when a date was stored.
                If .Item("ConDat") = "" Then
                    chkCons.Checked = False
                    datCons.Visible = False
                Else
                    chkCons.Checked = True
                    datCons.Visible = True
                    datCons.Value = .Item("ConDat")
                End If
                If .Item("ProvBkDat") = "" Then
                    chkProv.Checked = False
                    datProv.Visible = False
                Else
                    chkProv.Checked = True
                    datProv.Visible = True
                    datProv.Value = .Item("ProvBkDat")
                End If
                If .Item("BkCon") = "" Then
                    chkConf.Checked = False
                    datConf.Visible = False
                Else
                    chkConf.Checked = True
                    datConf.Visible = True
                    datConf.Value = .Item("BkCon")
                End If
                txtNotes.Text = .Item("VenueNotes")
            End With

        Else
            ' No saved record: every input is blanked and each date picker hidden, so the panel
            ' shows a new, empty entry.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            chkOver.Checked = False
            txtOver.Text = ""
            chkConfetti.Checked = False
            txtConfetti.Text = ""
            chkMarquee.Checked = False
            txtMarquee.Text = ""
            chkCons.Checked = False
            datCons.Visible = False
            chkProv.Checked = False
            datProv.Visible = False
            chkConf.Checked = False
            datConf.Visible = False
            txtNotes.Text = ""
        End If

        ' Display state: inputs read-only and the panel's buttons usable; btnUpdate_Click reverses
        ' each of these settings.
        For Each ctl As Control In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then ctl.Enabled = False
            If TypeOf ctl Is ComboBox Then ctl.Enabled = False
            If TypeOf ctl Is CheckBox Then ctl.Enabled = False
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = False
            If TypeOf ctl Is Button Then ctl.Enabled = True
        Next

        ' These are set after the loop so that these choices win if any of the buttons sits inside
        ' the panel.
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
    ''' Shows the to-do list form at this form's position and size, then disposes this form;
    ''' btnMainMenu_Click, btnMainMenu4_Click and btnMainMenu5_Click do the same from the other
    ''' panels.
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
        ' Back from the reports panel to the details panel.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Both the details and reports panels end up visible, with details on top; picBoxHELP_Click
    ''' checks the details panel first, so help opens the details topic.
    ''' </summary>
    Private Sub frmVenue_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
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
        ' The other panels are hidden so that picBoxHELP_Click, which chooses help by the first
        ' visible panel, opens the reports topic.
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        ' Back from the notes panel to the details panel.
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
    ''' Writes the notes box into VenueNotes. The UPDATE has no WHERE clause and so sets every Venue
    ''' row, which btnSave_Click keeps to at most one.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim myCommand As New OleDbCommand
        Dim myConnection As Object
        Dim myAdapter As OleDbCommand
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim StrSql As String

        myConnection = New OleDbConnection(ConnectionString)

        StrSql = "UPDATE Venue SET VenueNotes = ?"

        myAdapter = New OleDbCommand(StrSql, myConnection)
        myConnection.Open()
        myCommand = New OleDbCommand(StrSql, myConnection)
        myCommand.Parameters.AddWithValue("@VenueNotes", txtNotes.Text)
        Dim iRows As Integer
        ' The Finally closes the connection even when the update throws; the exception still
        ' propagates and no message is shown.
        Try
            iRows = myCommand.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try
        ' Zero rows means no venue record exists yet, so the notes were stored nowhere.
        If iRows = 0 Then
            MessageBox.Show("Please save the venue details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        Dim frm As frmPreview

        ' Saves the notes first so the report reads the current text. The save handler's early
        ' exit does not stop this handler, so the preview still opens when there is no venue
        ' record to hold the notes.
        btnSaveNotes.PerformClick()

        ' The report file and an empty formula are passed through globals, set before the preview
        ' form is created.
        gsReportFile = "notvenue.rpt"
        gsFormula = ""
        frm = New frmPreview
        frm.Show()
    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim MyCommand As OleDbDataAdapter
        Dim strSQL As String
        Dim DtSet As DataTable
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim lCatID As Long

        lCatID = 1

        ' The category number is built into the SQL text; only the path and description in the
        ' other handlers are sent as parameters.
        strSQL = "Select * from ToDoFiles WHERE CatID = " & lCatID
        MyCommand = New OleDbDataAdapter(strSQL, ConnectionString)

        DtSet = New DataTable
        MyCommand.Fill(DtSet)
        If DtSet.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DtSet
            ' Column positions follow the table's column order from SELECT *. The first two are
            ' hidden, and the third and fourth hold the path and description that
            ' grdDocs_CellClick reads back. Reordering the table's columns would shift all of
            ' these.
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
        ' Clearing the boxes means btnDeleteDoc_Click and btnViewDoc_Click ask for a new selection
        ' first.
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
        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Attaches a file by storing its path and description under category 1. The checks run in
    ''' order: a path is entered, the file exists on disk, and a description is given. The first
    ''' check that fails shows a message and stops.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim myCommand As New OleDbCommand
        Dim myConnection As Object
        Dim myAdapter As OleDbCommand
        Dim lCatID As Long
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim StrSql As String

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & _
                            "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        myConnection = New OleDbConnection(ConnectionString)
        ' From here on, a runtime error in any statement moves on to the next statement. A
        ' failed database step is reported instead of the success message.
        On Error Resume Next
        lCatID = 1
        ' Deleting any row with the same path first means attaching that path again replaces its
        ' description instead of adding a second row.
        StrSql = "DELETE * FROM ToDoFiles WHERE CatID = " & 1 & " AND FilePath = ?"

        myAdapter = New OleDbCommand(StrSql, myConnection)
        myConnection.Open()
        myCommand = New OleDbCommand(StrSql, myConnection)
        myCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        myCommand.ExecuteNonQuery()
        myConnection.Close()

        ' OLE DB parameters are positional, so the two AddWithValue calls must stay in the order
        ' of the ? marks, whatever names they carry.
        StrSql = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & lCatID & ", ?, ?)"

        myAdapter = New OleDbCommand(StrSql, myConnection)
        myConnection.Open()
        myCommand = New OleDbCommand(StrSql, myConnection)
        myCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        myCommand.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        myCommand.ExecuteNonQuery()
        myConnection.Close()

        ' Err keeps the latest error raised since On Error Resume Next, so a failed delete is
        ' still reported even if the insert then succeeds.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' On Error Resume Next is still in force here, so a failure while refreshing the grid
        ' passes without a message.
        Dim MyCommand2 As OleDbDataAdapter
        Dim strSQL2 As String
        Dim DtSet2 As DataTable
        Dim ConnectionString2 As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim lCatID2 As Long

        ' Removing the old columns before rebinding makes the grid build its columns afresh from
        ' the new table, so the indexes below refer to them.
        grdDocs.Columns.Clear()

        lCatID2 = 1

        strSQL2 = "Select * from ToDoFiles WHERE CatID = " & lCatID2
        MyCommand2 = New OleDbDataAdapter(strSQL2, ConnectionString2)

        DtSet2 = New DataTable
        MyCommand2.Fill(DtSet2)
        If DtSet2.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DtSet2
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
        Dim myCommand As New OleDbCommand
        Dim myConnection As Object
        Dim myAdapter As OleDbCommand
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim StrSql As String

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        myConnection = New OleDbConnection(ConnectionString)

        StrSql = "DELETE * FROM ToDoFiles WHERE CatID = " & 1 & " AND FilePath = ?"

        myAdapter = New OleDbCommand(StrSql, myConnection)
        myConnection.Open()
        myCommand = New OleDbCommand(StrSql, myConnection)
        myCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        ' The connection closes even if the delete throws, but the exception propagates and skips
        ' the grid refresh.
        Try
            myCommand.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try

        Dim MyCommand2 As OleDbDataAdapter
        Dim strSQL2 As String
        Dim DtSet2 As DataTable
        Dim ConnectionString2 As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        grdDocs.Columns.Clear()

        strSQL2 = "Select * from ToDoFiles WHERE CatID = " & 1
        MyCommand2 = New OleDbDataAdapter(strSQL2, ConnectionString2)

        DtSet2 = New DataTable
        MyCommand2.Fill(DtSet2)

        If DtSet2.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DtSet2
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        ' The deleted path is cleared so it is not left as the current selection.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the path and description from the row holding the current cell into the boxes that
    ''' the save, delete and view buttons read.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' Checks that a path is entered and the file exists, then hands the path to the shell, which
    ''' opens it with the program registered for its file type.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & _
                            "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Opens the help topic for the first visible panel, checked in the order details, attached
    ''' files, notes, reports; if none is visible, nothing opens.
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
    ''' Each checked option opens its own preview with its report file; with none checked nothing is
    ''' printed.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frm As frmPreview

        If rad1.Checked = True Then
            gsReportFile = "venue.rpt"
            gsFormula = ""
            frm = New frmPreview
            frm.Show()
        End If

        If rad2.Checked = True Then
            gsReportFile = "supvenue.rpt"
            gsFormula = ""
            frm = New frmPreview
            frm.Show()
        End If

        If rad3.Checked = True Then
            gsReportFile = "cosvenue.rpt"
            gsFormula = ""
            frm = New frmPreview
            frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' The date picker is shown only while its box is ticked; this also runs when DisplayData sets
    ''' Checked from the stored record.
    ''' </summary>
    Private Sub chkCons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCons.CheckedChanged
        If chkCons.Checked = True Then
            datCons.Visible = True
        Else
            datCons.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the provisional booking date picker.
    ''' </summary>
    Private Sub chkProv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProv.CheckedChanged
        If chkProv.Checked = True Then
            datProv.Visible = True
        Else
            datProv.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the booking confirmation date picker.
    ''' </summary>
    Private Sub chkConf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConf.CheckedChanged
        If chkConf.Checked = True Then
            datConf.Visible = True
        Else
            datConf.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the stored venue record with the panel's contents. It needs a supplier, turns each
    ''' tick box into "Y" or "N" and each date into a string (empty when unticked), then deletes all
    ''' Venue rows and inserts one new row.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SelectedValue is Nothing when the list has no selection, as after Load, or after
        ' DisplayData finds no record.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim myCommand As New OleDbCommand
        Dim myConnection As Object
        Dim myAdapter As OleDbCommand
        Dim StrSql As String
        Dim ConnectionString As String = _
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim strAcc As String
        Dim strCon As String
        Dim strMar As String
        Dim strCD As String
        Dim strPBD As String
        Dim strBC As String

        myConnection = New OleDbConnection(ConnectionString)

        If chkOver.Checked Then
            strAcc = "Y"
        Else
            strAcc = "N"
        End If

        If chkConfetti.Checked Then
            strCon = "Y"
        Else
            strCon = "N"
        End If

        If chkMarquee.Checked Then
            strMar = "Y"
        Else
            strMar = "N"
        End If

        If chkCons.Checked Then
            ' ToShortDateString gives the date in the current culture without the time, and at
            ' most its first 10 characters are kept. An empty string means the date is not
            ' set, which DisplayData reads back as an unchecked box.
            strCD = datCons.Value.ToShortDateString()
            strCD = Microsoft.VisualBasic.Left(strCD, 10)
        Else
            strCD = ""
        End If

        If chkProv.Checked Then
            strPBD = datProv.Value.ToShortDateString()
            strPBD = Microsoft.VisualBasic.Left(strPBD, 10)
        Else
            strPBD = ""
        End If

        If chkConf.Checked Then
            strBC = datConf.Value.ToShortDateString()
            strBC = Microsoft.VisualBasic.Left(strBC, 10)
        Else
            strBC = ""
        End If

        StrSql = "DELETE * FROM Venue"

        myAdapter = New OleDbCommand(StrSql, myConnection)

        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        myConnection.Open()
        Dim oTrans As OleDbTransaction = myConnection.BeginTransaction()
        ' Both commands must be given oTrans, because OLE DB rejects a command run on a connection
        ' with a pending transaction that does not carry that transaction.
        myCommand = New OleDbCommand(StrSql, myConnection, oTrans)
        Try
            myCommand.ExecuteNonQuery()

            StrSql = "INSERT INTO Venue (SupID, Accom, AccomNot, Con, ConNot, Mar, MarNot, VenueNotes, " & _
                "ConDat, ProvBkDat, BkCon) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            myAdapter = New OleDbCommand(StrSql, myConnection)
            myCommand = New OleDbCommand(StrSql, myConnection, oTrans)
            ' Values must follow the column list above, since OLE DB ignores the parameter names;
            ' reordering these calls would put values in the wrong columns.
            myCommand.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
            myCommand.Parameters.AddWithValue("@Accom", strAcc)
            myCommand.Parameters.AddWithValue("@AccomNot", txtOver.Text)
            myCommand.Parameters.AddWithValue("@Con", strCon)
            myCommand.Parameters.AddWithValue("@ConNot", txtConfetti.Text)
            myCommand.Parameters.AddWithValue("@Mar", strMar)
            myCommand.Parameters.AddWithValue("@MarNot", txtMarquee.Text)
            myCommand.Parameters.AddWithValue("@VenueNotes", txtNotes.Text)
            myCommand.Parameters.AddWithValue("@ConDat", strCD)
            myCommand.Parameters.AddWithValue("@ProvBkDat", strPBD)
            myCommand.Parameters.AddWithValue("@BkCon", strBC)
            myCommand.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            myConnection.Close()
        End Try
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Passes each stored date string, empty when unticked, with a tag naming its Venue column;
        ' btnDelete_Click passes empty strings under the same tags.
        UpdateCountDownCalendar(strCD, "AUTO", "Venue.ConDat", "", 0L)
        UpdateCountDownCalendar(strPBD, "AUTO", "Venue.ProvBkDat", "", 0L)
        UpdateCountDownCalendar(strBC, "AUTO", "Venue.BkCon", "", 0L)

        ' Returns to the details panel in display state, reloaded from the database so the view
        ' shows what was actually stored.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        DisplayData()

    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' CLng turns a missing selection (Nothing) into 0. This form is hidden instead of disposed
        ' and registered in gFrmReturnTo, so it can be shown again as it was; new suppliers appear
        ' once cboSupplier_DropDown reloads the list.
        glSupID = CLng(cboSupplier.SelectedValue)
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
        ' Opens the costs form for category mlCatID, hiding this form and recording it in
        ' gFrmReturnTo as btnSuppliers_Click does.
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
    ''' Reloads the supplier list each time it drops down, so suppliers added on the suppliers form
    ''' appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim MyCommand As OleDbDataAdapter
        Dim strSQL As String
        Dim DtSet As DataTable
        Dim ConnectionString As String = _
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        strSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        MyCommand = New OleDbDataAdapter(strSQL, ConnectionString)

        DtSet = New DataTable

        MyCommand.Fill(DtSet)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = DtSet
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' When nothing was selected, oSupID is Nothing and -1 keeps the list without a selection,
        ' as in Load.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub

    ''' <summary>
    ''' Switches the details panel to edit state. Inputs are enabled and the panel's buttons
    ''' disabled, then Save and Cancel are shown and enabled after the loop, while Update and Delete
    ''' are hidden.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        For Each ctl As Control In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then ctl.Enabled = True
            If TypeOf ctl Is ComboBox Then ctl.Enabled = True
            If TypeOf ctl Is CheckBox Then ctl.Enabled = True
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = True
            If TypeOf ctl Is Button Then ctl.Enabled = False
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
        ' Discards edits by reloading the stored record, which also returns the panel to display
        ' state.
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
                           "This cannot be undone.", _
                           "Confetti and Cake Professional", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then _
            Exit Sub

        Dim myCommand As New OleDbCommand
        Dim myConnection As Object
        Dim myAdapter As OleDbCommand
        Dim StrSql As String
        Dim ConnectionString As String = _
            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        myConnection = New OleDbConnection(ConnectionString)

        StrSql = "DELETE * FROM Venue"

        myAdapter = New OleDbCommand(StrSql, myConnection)

        myConnection.Open()
        myCommand = New OleDbCommand(StrSql, myConnection)
        ' An exception from the delete still closes the connection but propagates, skipping the
        ' calendar updates and the refresh.
        Try
            myCommand.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try

        UpdateCountDownCalendar("", "AUTO", "Venue.ConDat", "", 0L)
        UpdateCountDownCalendar("", "AUTO", "Venue.ProvBkDat", "", 0L)
        UpdateCountDownCalendar("", "AUTO", "Venue.BkCon", "", 0L)

        DisplayData()


    End Sub

End Class
