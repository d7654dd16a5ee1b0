Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' No connection is kept between events: each handler builds its connection string from gsDBFile
''' and either opens and closes its own OleDbConnection or lets a data adapter open and close one
''' during Fill.
''' </summary>
Public Class frmHen
    ''' <summary>
    ''' Each path that puts the item panel back into view mode sets this to "": DisplayData, both
    ''' back buttons and btnSave.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' Runs every time the form becomes active, including after it becomes visible again on
    ''' returning from the suppliers or costs form, so gsReportType holds "Client" whenever this
    ''' form is in use.
    ''' </summary>
    Private Sub frmHen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        gsReportType = "Client"
    End Sub

    ''' <summary>
    ''' The order matters: the supplier list is bound before DisplayData runs, because DisplayData
    ''' selects the saved supplier by SupID and that lookup needs the bound list.
    ''' </summary>
    Private Sub frmHen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim MyConnection As String
        Dim ctlControl As Control

        mlCatID = 25
        Label1.Text = "Hen Night"
        lblSupNam.Text = "Hen Night"
        lblSupNam2.Text = "Hen Night"
        Label3.Text = "Hen Night Reports"
        ' Builds a two-line heading, your name and then "Wedding of <bride> and <groom>", and adds
        ' a third line only when a wedding date is known.
        lblBrideGroom.Text = gsYourName & _
         vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, lblWeddingDate is blanked. With a date, the date line is appended
        ' to lblBrideGroom instead, e.g. "on 01/06/2024 (40 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & _
             "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ' Populate the supplier combo
        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        ' Sorting by SupNam sets the order of the drop-down; SupID is the bound value, and btnSave
        ' stores it.
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        MyDataAdapter = New OleDbDataAdapter(sSQL, MyConnection)
        MyDataTable = New DataTable
        MyDataAdapter.Fill(MyDataTable)
        cboSupplier.DataSource = MyDataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Starts the list with no supplier chosen; DisplayData then selects the stored SupID when
        ' a Hen row exists.
        cboSupplier.SelectedValue = -1

        DisplayData()

        ' Only the form's direct children are visited, so labels and buttons nested inside panels
        ' are not recoloured by this loop.
        BackColor = Color.FromArgb(255, 240, 245)
        For Each ctlControl In Controls
            If TypeOf ctlControl Is System.Windows.Forms.Label Then
                ctlControl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctlControl Is System.Windows.Forms.Panel Then
                ctlControl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctlControl Is System.Windows.Forms.Button Then
                ctlControl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next ctlControl
        ' Locks the item panel's inputs the same way DisplayData does, so the form opens in view
        ' mode.
        For Each ctlControl In pnlToDoItem.Controls
            If TypeOf ctlControl Is System.Windows.Forms.TextBox Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.ComboBox Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.CheckBox Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.DateTimePicker Then
                ctlControl.Enabled = False
            End If
        Next ctlControl
    End Sub

    Private Sub frmHen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim iReply As Integer

        ' The question is asked only while the item panel is showing. From any other panel the
        ' handler goes straight to End, which stops the whole application, not just this form.
        If pnlToDoItem.Visible Then
            iReply = MessageBox.Show _
             ("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
             "Any unsaved work will be lost.", "Confetti and Cake Professional", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Setting Cancel keeps the form open and skips the End below.
            If iReply = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' close all forms and ensure VB is closed also
        End
    End Sub

    ''' <summary>
    ''' Reloads the Hen record and sets the view mode of the item panel: inputs disabled, the
    ''' panel's buttons enabled, Update and Delete shown, Save and Cancel hidden. Load, Save, Cancel
    ''' and Delete all finish by calling it, so it is the one place that defines this state.
    ''' </summary>
    Private Sub DisplayData()
        Dim sSQL As String
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim MyConnection As String
        Dim ctlControl As Control

        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        ' Because of the INNER JOIN, a Hen row whose SupID has no matching Suppliers row is not
        ' returned, and the form then shows the empty-field branch.
        sSQL = "SELECT Hen.*, Suppliers.SupNam FROM Hen INNER JOIN Suppliers ON Hen.SupID = Suppliers.SupID;"
        MyDataAdapter = New OleDbDataAdapter(sSQL, MyConnection)
        MyDataTable = New DataTable
        mMode = ""
        MyDataAdapter.Fill(MyDataTable)

        ' Only row 0 is used. btnSave deletes every Hen row before inserting, so after a save
        ' through this form there is at most one row.
        If MyDataTable.Rows.Count <> 0 Then
            With MyDataTable.Rows(0)
                ' Selects the list entry whose SupID matches, using the ValueMember set in Load or
                ' in the DropDown handler.
                cboSupplier.SelectedValue = .Item("SupID")
                txtChosen.Text = .Item("Chosen")
                txtDest.Text = .Item("Dest")
                txtGuests.Text = .Item("Guests")
                txtOrganiser.Text = .Item("Organiser")

                ' Empty text in a date column means "no date", so the box is unticked and the
                ' picker hidden. Otherwise the stored text is converted to a Date with the current
                ' culture, which is also the culture btnSave formatted it with.
                If .Item("BkDat") = "" Then
                    chkBkDat.Checked = False
                    datBkDat.Visible = False
                Else
                    chkBkDat.Checked = True
                    datBkDat.Visible = True
                    datBkDat.Value = .Item("BkDat")
                End If

                If .Item("DepDat") = "" Then
                    chkDepDat.Checked = False
                    datDepDat.Visible = False
                Else
                    chkDepDat.Checked = True
                    datDepDat.Visible = True
                    datDepDat.Value = .Item("DepDat")
                End If

                If .Item("RetDat") = "" Then
                    chkRetDat.Checked = False
                    datRetDat.Visible = False
                Else
                    chkRetDat.Checked = True
                    datRetDat.Visible = True
                    datRetDat.Value = .Item("RetDat")
                End If

                ' PartyNotes is saved both by btnSave, as part of the whole row, and by
                ' btnSaveNotes on its own.
                txtNotes.Text = .Item("PartyNotes")

            End With
        Else
            ' Empty branch: every field is cleared and each date is shown as unticked, so nothing
            ' left over from earlier is displayed.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtChosen.Text = ""
            txtDest.Text = ""
            txtGuests.Text = ""
            txtOrganiser.Text = ""
            chkBkDat.Checked = False
            datBkDat.Visible = False
            chkDepDat.Checked = False
            datDepDat.Visible = False
            chkRetDat.Checked = False
            datRetDat.Visible = False
            txtNotes.Text = ""
        End If

        ' Disables every input in the panel and re-enables every button in it, undoing the button
        ' lock that btnUpdate applies.
        For Each ctlControl In pnlToDoItem.Controls
            If TypeOf ctlControl Is System.Windows.Forms.TextBox Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.ComboBox Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.CheckBox Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.DateTimePicker Then
                ctlControl.Enabled = False
            End If
            If TypeOf ctlControl Is System.Windows.Forms.Button Then
                ctlControl.Enabled = True
            End If
        Next ctlControl

        ' These four are set after the loop, so their state overrides whatever the loop did to
        ' them.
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
    ''' Shows the to-do list form at this form's position and size, then disposes this form.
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
    ''' Returns from the reports panel by hiding only pnlReports and bringing the item panel to the
    ''' front.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Both panels end up visible with the item panel in front. picBoxHELP tests pnlToDoItem first,
    ''' so help opens the item topic here.
    ''' </summary>
    Private Sub frmHen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True

    End Sub

    ''' <summary>
    ''' The same hand-over to frmToDoList as btnMainMenu2.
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
    ''' Hides the item, attachment and notes panels so that the help lookup in picBoxHELP reaches
    ''' pnlReports.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False

    End Sub

    ''' <summary>
    ''' Leaves the notes panel without saving. Any typed notes stay in txtNotes until DisplayData
    ''' reloads it, and btnSave would write them with the rest of the row.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' The same hand-over to frmToDoList as btnMainMenu2.
    ''' </summary>
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub

    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim sSQL As String
        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyConn
        Dim MyConnection As String
        Dim iRows As Integer

        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        MyConn = New OleDbConnection(MyConnection)
        ' There is no WHERE clause, so the notes go onto every Hen row. With no Hen row saved yet
        ' nothing changes, and the user is told so.
        sSQL = "UPDATE Hen SET PartyNotes = ?"
        Dim MyCommand2 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        ' The connection is opened before the Try, so a failure to open is not covered by the
        ' Finally block.
        MyConn.Open()
        MyCommand = New OleDbCommand(sSQL, MyConn)
        MyCommand.Parameters.AddWithValue("?", txtNotes.Text)
        Try
            ' ExecuteNonQuery returns the number of rows updated; the check below uses it to tell
            ' whether a Hen row exists.
            iRows = MyCommand.ExecuteNonQuery()
        Finally
            ' Finally closes the connection even if the update throws, but the exception still
            ' leaves the handler, so neither message box appears.
            MyConn.Close()
        End Try
        If iRows = 0 Then
            MessageBox.Show("Please save the hen night details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    ''' <summary>
    ''' Hides the other three panels so that the help lookup in picBoxHELP reaches pnlNotes.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' PerformClick runs the save handler to completion, including its message box, before the
    ''' preview is opened. The preview opens whichever message the save showed.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        'Update the data first
        btnSaveNotes.PerformClick()

        ' Print the report
        gsReportFile = "nothen.rpt"
        ' The report is chosen by setting globals just before frmPreview is created, the same way
        ' btnPrint does it.
        gsFormula = ""
        Dim frm As New frmPreview
        frm.Show()

    End Sub

    ''' <summary>
    ''' Lists the files attached under mlCatID and switches to the attachments panel, clearing both
    ''' input boxes so that no earlier selection is carried in.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim sSQL As String
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim MyConnection As String

        ' Create the adapter and command
        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        ' SELECT * fixes the grid's column order. Columns 0 and 1 are hidden, and columns 2 and 3
        ' are the path and description that grdDocs_CellClick reads by the same indexes.
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        MyDataAdapter = New OleDbDataAdapter(sSQL, MyConnection)
        MyDataTable = New DataTable
        MyDataAdapter.Fill(MyDataTable)
        ' With no attachments the grid is hidden, so its columns are never indexed on an empty
        ' result.
        If MyDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = MyDataTable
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

        ' Clear the data boxes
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
        ' FileName is copied only when a file is chosen, so Cancel leaves the box as it is. The
        ' File.Exists check in btnSaveDoc rejects any name that is not an existing file.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks are made in a fixed order (a path given, the file exists on disk, a description
    ''' given), and the first that fails shows its message and stops before the database is touched.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim sSQL As String
        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyConn
        Dim MyConnection As String
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & _
             vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Create the adapter and command
        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        MyConn = New OleDbConnection(MyConnection)
        ' From here to the end of the procedure a failing statement is skipped and the next one
        ' runs, but a failed save is reported instead of the success message.
        On Error Resume Next

        ' First delete the file if it exists
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        Dim MyCommand2 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        MyConn.Open()
        MyCommand = New OleDbCommand(sSQL, MyConn)
        MyCommand.Parameters.AddWithValue("?", txtFilePath.Text)
        ' Deleting before inserting makes the save a replace. Attaching C:\party.doc twice under
        ' the same mlCatID, the second time with a new description, leaves one row with the new
        ' description.
        MyCommand.ExecuteNonQuery()
        MyConn.Close()

        ' Save this document record
        sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & _
         mlCatID & ", ?, ?)"
        Dim MyCommand3 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        MyConn.Open()
        MyCommand = New OleDbCommand(sSQL, MyConn)
        MyCommand.Parameters.AddWithValue("?", txtFilePath.Text)
        MyCommand.Parameters.AddWithValue("?", txtDocDes.Text)
        ' The insert runs even if the delete failed, because Resume Next carries on to the next
        ' statement.
        MyCommand.ExecuteNonQuery()
        MyConn.Close()
        ' Err keeps the last error raised since On Error Resume Next, even after later statements
        ' succeed. A failure in the delete is therefore reported here even when the insert worked.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be attached." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Update the grid
        grdDocs.Columns.Clear()

        ' Create the adapter and command
        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        MyDataAdapter = New OleDbDataAdapter(sSQL, MyConnection)
        MyDataTable = New DataTable
        MyDataAdapter.Fill(MyDataTable)
        If MyDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = MyDataTable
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
        Dim sSQL As String
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyConn
        Dim MyConnection As String

        ' The path usually comes from a grid click. A typed path that matches no row deletes
        ' nothing and shows no message.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' First delete the file if it exists
        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        MyConn = New OleDbConnection(MyConnection)
        Dim MyCommand2 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        MyConn.Open()
        MyCommand = New OleDbCommand(sSQL, MyConn)
        MyCommand.Parameters.AddWithValue("?", txtFilePath.Text)
        Try
            ' Finally closes the connection even if the delete throws; in that case the grid
            ' refresh and the clearing of the boxes below are skipped.
            MyCommand.ExecuteNonQuery()
        Finally
            MyConn.Close()
        End Try

        ' Update the grid
        grdDocs.Columns.Clear()

        ' Create the adapter and command
        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        MyDataAdapter = New OleDbDataAdapter(sSQL, MyConnection)
        MyDataTable = New DataTable
        MyDataAdapter.Fill(MyDataTable)
        ' When the last attachment is removed the query returns no rows, so the grid is hidden.
        If MyDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = MyDataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        'Clear the data boxes
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        ' Copies the row's File name and Description columns into the boxes that btnViewDoc,
        ' btnSaveDoc and btnDeleteDoc act on.
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The existence check comes first, so Process.Start is only given a path that names an
            ' existing file.
            If Not System.IO.File.Exists(txtFilePath.Text) Then
                MessageBox.Show("The selected file to view does not exist." & _
                 vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Starts the path through the Windows shell, so the file opens in whatever program
                ' its type is associated with.
                System.Diagnostics.Process.Start(txtFilePath.Text)
            End If
        End If

    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        ' Picks the help topic from the first visible panel, in the order item, attachments,
        ' notes, reports. Since Shown leaves pnlReports visible behind the item panel, changing
        ' this order would change which topic opens; if no panel is visible, no help is shown.
        If pnlToDoItem.Visible = True Then
            System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible = True Then
            System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible = True Then
            System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible = True Then
            System.Windows.Forms.Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Three separate checks, each opening its own preview. Radio buttons in the same container
        ' allow only one to be checked, so at most one preview opens, and none if no option is
        ' selected.
        If rad1.Checked = True Then
            gsReportFile = "hen.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()
        End If

        If rad2.Checked = True Then
            gsReportFile = "suphen.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()
        End If

        If rad3.Checked = True Then
            gsReportFile = "coshen.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()
        End If

    End Sub

    ''' <summary>
    ''' This fires both on a user click and when DisplayData sets Checked in code, so the picker's
    ''' visibility always follows the box.
    ''' </summary>
    Private Sub chkDepDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDepDat.CheckedChanged
        If chkDepDat.Checked Then
            datDepDat.Visible = True
        Else
            datDepDat.Visible = False
        End If

    End Sub

    Private Sub chkRetDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRetDat.CheckedChanged
        If chkRetDat.Checked Then
            datRetDat.Visible = True
        Else
            datRetDat.Visible = False
        End If

    End Sub

    Private Sub chkBkDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBkDat.CheckedChanged
        If chkBkDat.Checked Then
            datBkDat.Visible = True
        Else
            datBkDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the whole record by replacing it: the single Hen row is deleted and a new one
    ''' inserted from the panel's fields, then the three dates are sent to the countdown calendar.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sSQL As String
        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyConn
        Dim MyConnection As String
        Dim sBkdat As String, sDepdat As String, sRetdat As String

        ' SelectedValue is Nothing when no list entry is selected, for example after DisplayData
        ' found no Hen row; the insert needs a SupID, so saving stops here.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        MyConn = New OleDbConnection(MyConnection)

        ' Each of the three dates is handled the same way: ticked gives formatted text, unticked
        ' gives "".
        If chkBkDat.Checked Then
            ' A ticked date is stored as text: at most the first 10 characters of the current
            ' culture's short date, without the time, e.g. "dd/MM/yyyy". An unticked date is stored
            ' as "", which DisplayData reads back as no date.
            sBkdat = datBkDat.Value.ToShortDateString()
            sBkdat = Strings.Left(sBkdat, 10)
        Else
            sBkdat = ""
        End If
        If chkDepDat.Checked Then
            sDepdat = datDepDat.Value.ToShortDateString()
            sDepdat = Strings.Left(sDepdat, 10)
        Else
            sDepdat = ""
        End If
        If chkRetDat.Checked Then
            sRetdat = datRetDat.Value.ToShortDateString()
            sRetdat = Strings.Left(sRetdat, 10)
        Else
            sRetdat = ""
        End If

        ' Delete the existing data first
        sSQL = "DELETE * FROM Hen"
        Dim MyCommand2 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        MyConn.Open()
        Dim oTrans As OleDbTransaction = MyConn.BeginTransaction()
        MyCommand = New OleDbCommand(sSQL, MyConn, oTrans)
        Try
            MyCommand.ExecuteNonQuery()

            ' And the insert
            sSQL = "INSERT INTO Hen(SupID, Chosen, Dest, Guests, Organiser, PartyNotes, BkDat, DepDat, RetDat) "
            sSQL = sSQL & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
            Dim MyCommand3 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
            MyCommand = New OleDbCommand(sSQL, MyConn, oTrans)
            ' OleDb binds the ? placeholders by position and ignores the names, so these nine
            ' AddWithValue calls must stay in the column order of the INSERT list.
            MyCommand.Parameters.AddWithValue("?", cboSupplier.SelectedValue)
            MyCommand.Parameters.AddWithValue("?", txtChosen.Text)
            MyCommand.Parameters.AddWithValue("?", txtDest.Text)
            MyCommand.Parameters.AddWithValue("?", txtGuests.Text)
            MyCommand.Parameters.AddWithValue("?", txtOrganiser.Text)
            MyCommand.Parameters.AddWithValue("?", txtNotes.Text)
            MyCommand.Parameters.AddWithValue("?", sBkdat)
            MyCommand.Parameters.AddWithValue("?", sDepdat)
            MyCommand.Parameters.AddWithValue("?", sRetdat)
            MyCommand.ExecuteNonQuery()
            ' Commit is reached only if both statements succeed. If either throws, the Finally
            ' block closes the connection with the transaction uncommitted, and the success
            ' message and the calendar update are skipped.
            oTrans.Commit()
        Finally
            MyConn.Close()
        End Try
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Call routine to update the calendar
        UpdateCountDownCalendar(sBkdat, "AUTO", "Hen.BkDat", "", 0)
        UpdateCountDownCalendar(sDepdat, "AUTO", "Hen.DepDat", "", 0)
        UpdateCountDownCalendar(sRetdat, "AUTO", "Hen.RetDat", "", 0)

        ' Hide the edit panel
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        ' Reloads what was just written and returns the panel to view mode.
        DisplayData()

    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' The current supplier is handed over through glSupID. The form is only hidden, not
        ' disposed, and gFrmReturnTo is set to it before frmSuppliers is shown.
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

        ' Hands this form's category to the costs form through glCatID, using the same
        ' hide-and-return steps as btnSuppliers.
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

    Private Sub cboSupplier_DropDown(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim sSQL As String
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim MyConnection As String

        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        ' Reloading on every drop-down makes the list match the Suppliers table at the moment it
        ' opens, including rows added since Load.
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        MyDataAdapter = New OleDbDataAdapter(sSQL, MyConnection)
        MyDataTable = New DataTable
        MyDataAdapter.Fill(MyDataTable)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = MyDataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If(oSupID, -1) gives oSupID unless it is Nothing. With no supplier chosen it gives -1,
        ' as Load sets.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Enters edit mode, the reverse of the end of DisplayData. Inputs are enabled and every button
    ''' in the panel is disabled, so the only way out is Save or Cancel.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctlControl As Control

        For Each ctlControl In pnlToDoItem.Controls
            If TypeOf ctlControl Is System.Windows.Forms.TextBox Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is System.Windows.Forms.ComboBox Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is System.Windows.Forms.CheckBox Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is System.Windows.Forms.DateTimePicker Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is System.Windows.Forms.Button Then
                ctlControl.Enabled = False
            End If
        Next ctlControl

        ' These are set after the loop so that Save and Cancel end up visible and enabled even if
        ' the loop disabled them.
        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True
        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Discards the edits by reloading the stored row, which also restores view mode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DisplayData()

    End Sub

    ''' <summary>
    ''' Clears the record completely. Every Hen row is removed and all three calendar dates are sent
    ''' as "", then DisplayData shows the empty form.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim sSQL As String
        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyConn
        Dim MyConnection As String

        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
         "This cannot be undone.", "Confetti and Cake Professional", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        MyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
         ";Jet OLEDB:Database Password=DB_PASSWORD;"
        MyConn = New OleDbConnection(MyConnection)
        sSQL = "DELETE * FROM Hen"
        Dim MyCommand2 As OleDbCommand = New OleDbCommand(sSQL, MyConn)
        ' The connection is opened before the Try. If the delete throws, Finally still closes it,
        ' and the calendar calls and the reload are skipped.
        MyConn.Open()
        MyCommand = New OleDbCommand(sSQL, MyConn)
        Try
            MyCommand.ExecuteNonQuery()
        Finally
            MyConn.Close()
        End Try

        'Remove from countdown calendar
        UpdateCountDownCalendar("", "AUTO", "Hen.BkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Hen.DepDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Hen.RetDat", "", 0)

        DisplayData()
    End Sub

End Class
