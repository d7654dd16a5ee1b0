Imports System.IO

Public Class frmCake
    ''' <summary>
    ''' Set to an empty string by DisplayData, btnSave and the back buttons of the notes and
    ''' attachment panels.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' Runs each time this form becomes the active window, including when it is made visible again
    ''' after btnSuppliers_Click or btnCosts_Click hid it.
    ''' </summary>
    Private Sub frmCake_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
    End Sub

    ''' <summary>
    ''' The order matters here. The supplier list must be bound before DisplayData sets
    ''' cboSupplier.SelectedValue from the stored SupID. The colour loop then styles the form, and
    ''' the final loop locks the item panel.
    ''' </summary>
    Private Sub frmCake_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sConString As String
        Dim sSQL As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim ctl As Control

        ' Set first, so that every later attachment query and btnCosts_Click sees the value.
        mlCatID = 14

        Label1.Text = "Wedding Cake"
        lblSupNam.Text = "Wedding Cake"
        lblSupNam2.Text = "Wedding Cake"
        Label3.Text = "Wedding Cake Reports"


        ' Builds a two-line header: gsYourName on the first line and "Wedding of <bride> and
        ' <groom>" on the second.
        lblBrideGroom.Text = gsYourName & _
                vbCrLf & "Wedding of " & gsBride & " and " & gsGroom

        ' With no wedding date the header keeps its two lines. Otherwise a third line is added,
        ' such as "on <date> (30 days to go)" when glDaysLeft is 30.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ' The same connection string is rebuilt in each method that touches the database, and each
        ' connection is opened and closed within that method.
        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        daAdapter = New OleDb.OleDbDataAdapter(sSQL, sConString)
        dt = New DataTable
        daAdapter.Fill(dt)
        ' DataSource is assigned before DisplayMember and ValueMember, so that SelectedValue is
        ' matched against SupID while the list shows SupNam.
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Asks for the supplier whose SupID is -1. When no row has that value, the list is left
        ' with nothing selected until DisplayData picks the stored supplier.
        cboSupplier.SelectedValue = -1

        ' Called only after the binding above, because DisplayData selects the supplier by value.
        Call DisplayData()

        'Format Form
        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Me.Controls holds only the form's direct children. Labels and buttons nested inside
        ' panels keep their own colours, and only the panels themselves are recoloured.
        For Each ctl In Me.Controls
            If TypeOf ctl Is Label Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Panel Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Button Then
                ctl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next ctl


        'Disable controls in pnlToDoItem
        For Each ctl In pnlToDoItem.Controls
            ' This repeats the locking that DisplayData has just done. Buttons in the panel stay
            ' enabled, as DisplayData left them.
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
        Next


    End Sub

    ''' <summary>
    ''' The prompt appears only while the item panel is visible. When the notes, attachment or
    ''' report panel is in front, the program ends without asking.
    ''' </summary>
    Private Sub frmCake_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Me.pnlToDoItem.Visible = True Then
            Dim result As DialogResult = MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Answering No cancels the close. Otherwise End stops the whole application at once,
            ' not just this form.
            If result = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' Reads Cake joined to Suppliers. Because of the inner join, a Cake row whose SupID matches no
    ''' supplier is not returned, and the form then shows the empty branch. Only the first row is
    ''' used, since btnSave keeps at most one. The method always ends in view mode: inputs are
    ''' locked, the panel's buttons are enabled, Update and Delete are shown, and Save and Cancel
    ''' are hidden.
    ''' </summary>
    Private Sub DisplayData()

        Dim sConString As String
        Dim sSQL As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim dr As DataRow
        Dim ctl As Control

        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        sSQL = "SELECT Cake.*, Suppliers.SupNam " & _
     "FROM Cake INNER JOIN Suppliers " & _
     "ON Cake.SupID = Suppliers.SupID;"
        daAdapter = New OleDb.OleDbDataAdapter(sSQL, sConString)
        dt = New DataTable

        mMode = ""
        daAdapter.Fill(dt)

        If dt.Rows.Count <> 0 Then
            dr = dt.Rows(0)

            ' Selects the supplier by SupID, which relies on the list bound in Load or in
            ' cboSupplier_DropDown.
            cboSupplier.SelectedValue = dr.Item("SupID")
            ' Each column is copied straight into a control, so the row is expected to hold no
            ' Nulls. btnSave writes a value into every column.
            txtTierNum.Text = dr.Item("TierNum")
            txtTier1.Text = dr.Item("Tier1")
            txtTier2.Text = dr.Item("Tier2")
            txtTier3.Text = dr.Item("Tier3")
            txtTier4.Text = dr.Item("Tier4")
            txtTier5.Text = dr.Item("Tier5")
            ' Flags are stored as "Y" or "N". Any value other than "Y" leaves the box unchecked.
            If dr.Item("CakeSt") = "Y" Then
                chkCakeSt.Checked = True
            Else
                chkCakeSt.Checked = False
            End If
            ' txtCakeBoxNum is shown or hidden only by chkCakeBox_CheckedChanged, and that handler
            ' runs only when Checked actually changes value.
            If dr.Item("CakeBox") = "Y" Then
                chkCakeBox.Checked = True
            Else
                chkCakeBox.Checked = False
            End If
            txtCakeBoxNum.Text = dr.Item("CakeBoxNum")
            ' An empty string means the date was never set, so the picker is hidden. Otherwise the
            ' stored text, written by btnSave with ToShortDateString, is converted back to a Date
            ' under the current culture.
            If dr.Item("ConDat") = "" Then
                chkConDat.Checked = False
                datConDat.Visible = False
            Else
                chkConDat.Checked = True
                datConDat.Visible = True
                datConDat.Value = dr.Item("ConDat")
            End If
            If dr.Item("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                datProvBkDat.Visible = False
            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                datProvBkDat.Value = dr.Item("ProvBkDat")
            End If
            If dr.Item("BkCon") = "" Then
                chkBkCon.Checked = False
                datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = dr.Item("BkCon")
            End If
            If dr.Item("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = dr.Item("DelDat")
            End If

            ' DelCol is saved from cboDelCol.Text, so any typed value comes back here as text even
            ' if it is not one of the list items.
            cboDelCol.Text = dr.Item("DelCol")
            txtDelWho.Text = dr.Item("DelWho")
            txtDelInfo.Text = dr.Item("DelInfo")
            txtNotes.Text = dr.Item("CakeNotes")
        Else
            ' No stored entry exists, so every field is reset. The checkbox changes also hide the
            ' date pickers through their CheckedChanged handlers.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtTierNum.Text = ""
            txtTier1.Text = ""
            txtTier2.Text = ""
            txtTier3.Text = ""
            txtTier4.Text = ""
            txtTier5.Text = ""
            txtCakeBoxNum.Text = ""
            chkCakeBox.Checked = False
            chkCakeSt.Checked = False
            chkConDat.Checked = False
            datConDat.Visible = False
            chkProvBkDat.Checked = False
            datProvBkDat.Visible = False
            chkBkCon.Checked = False
            datBkCon.Visible = False
            chkDelDat.Checked = False
            datDelDat.Visible = False
            ' Clears the delivery/collection choice without touching any list items.
            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtDelInfo.Text = ""
            txtNotes.Text = ""

        End If

        'Disable controls in pnlToDoItem
        For Each ctl In pnlToDoItem.Controls
            ' This is the opposite of btnUpdate_Click. Inputs are locked and the panel's buttons
            ' are enabled again, so the user can move between panels while viewing.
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
        Next


        ' These lines come after the loop, so the four edit buttons end in view mode whatever the
        ' loop did to them if they sit in the panel.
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
    ''' Opens frmToDoList over the same screen area and then disposes this form, so any unsaved
    ''' edits here are dropped.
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
    ''' Returns from the reports panel to the item panel.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' The reports panel is left visible behind the item panel. picBoxHELP_Click tests the item
    ''' panel first, so help still opens the item topic.
    ''' </summary>
    Private Sub frmCake_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlReports.Visible = True
    End Sub

    ''' <summary>
    ''' Same as btnMainMenu2_Click.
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
    ''' The other three panels are hidden, so the reports panel is the one picBoxHELP_Click will
    ''' find.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        Me.pnlReports.Visible = True
        Me.pnlReports.BringToFront()
        Me.pnlToDoItem.Visible = False
        Me.pnlAttach.Visible = False
        Me.pnlNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Returns from the notes panel. The note text stays in txtNotes, so btnSave will also write
    ''' it.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlNotes.Visible = False
        Me.pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Same as btnMainMenu2_Click.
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
    ''' The UPDATE has no WHERE clause, so it sets CakeNotes on every Cake row, which is at most the
    ''' one row btnSave keeps. nRows starts at 0, so if no Cake row exists the warning below
    ''' appears. If ExecuteNonQuery throws, the Finally block closes the connection and the
    ''' exception leaves the method before nRows is checked.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim conn As Object
        Dim sSQL As String
        Dim nRows As Integer

        'Create command.
        Dim oOSInsertCommand As New OleDb.OleDbCommand

        'Create connection
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        'Form SQL string
        sSQL = "UPDATE Cake SET CakeNotes = ?"
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)

        'Open connection
        conn.Open()

        Try
            'Run command
            oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)
            ' OleDb binds "?" markers by position, not by name, so the "@CakeNotes" name is only a
            ' label.
            oOSInsertCommand.Parameters.AddWithValue("@CakeNotes", txtNotes.Text)
            nRows = oOSInsertCommand.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

        ' Zero rows changed means the Cake table is empty, so the notes have no entry to attach
        ' to.
        If nRows = 0 Then
            MessageBox.Show("Please save the cake details before saving notes.", "Confetti and Cake Professional", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")
    End Sub

    ''' <summary>
    ''' Shows the notes panel on its own in front.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        Me.pnlNotes.Visible = True
        Me.pnlNotes.BringToFront()
        Me.pnlAttach.Visible = False
        Me.pnlToDoItem.Visible = False
        Me.pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' The save handler is run first, so the stored notes match the text box when the report opens.
    ''' If no Cake row exists, its warning appears but the preview still opens.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        btnSaveNotes.PerformClick()

        ' Both globals are set before the preview form is created. The preview is opened modeless.
        gsReportFile = "notcake.rpt"
        gsFormula = ""
        Dim preview As New frmPreview
        preview.Show()
    End Sub

    ''' <summary>
    ''' Loads the attachments for mlCatID into the grid, or hides the grid when there are none. It
    ''' then brings the attachment panel to the front and clears the path and description boxes.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        Dim sConString As String
        Dim sSQL As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable


        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        daAdapter = New OleDb.OleDbDataAdapter(sSQL, sConString)
        dt = New DataTable
        daAdapter.Fill(dt)

        If dt.Rows.Count <> 0 Then

            grdDocs.Visible = True
            grdDocs.DataSource = dt

            ' This depends on the Select * column order putting the file path at index 2 and the
            ' description at index 3. grdDocs_CellClick reads the same two indexes.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

        Me.pnlAttach.Visible = True
        Me.pnlAttach.BringToFront()
        Me.pnlToDoItem.Visible = False
        Me.pnlNotes.Visible = False
        Me.pnlReports.Visible = False

        txtFilePath.Text = ""
        txtDocDes.Text = ""


    End Sub

    ''' <summary>
    ''' Same as btnMainMenu2_Click.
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
    ''' Returns from the attachment panel to the item panel.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        mMode = ""
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlNotes.Visible = False
        Me.pnlReports.Visible = False
        Me.pnlAttach.Visible = False
    End Sub

    ''' <summary>
    ''' Only an OK result changes the path. Cancelling leaves the box as it was.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Three checks must pass before any database work: the path must be non-empty, the file must
    ''' exist on disk, and a description must be entered. The method then deletes any row with the
    ''' same CatID and path before inserting, so each path appears once per category and saving it
    ''' again replaces its description.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        Dim sConString As String
        Dim sSQL As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Check if file exists

        If IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & _
                "Please select a valid file", "Confetti and Cake Professional", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Update database
        'Delete

        'Create command.
        Dim oOSInsertCommand As New OleDb.OleDbCommand

        'Create connection
        Dim conn
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        'Form SQL string
        On Error Resume Next
        ' From the On Error Resume Next above to the end of the method, a failing statement does
        ' not stop execution. The next statement simply runs.
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)

        'Open connection
        conn.Open()

        'Run command
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)
        ' This is the only "?" in the DELETE, so the single parameter binds to FilePath.
        oOSInsertCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        oOSInsertCommand.ExecuteNonQuery()

        conn.Close()

        ' Insert
        'Form SQL string
        sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ", ?, ?)"
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)

        'Run command
        conn.Open()

        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)
        ' The parameters must be added in this order, path then description, because OleDb matches
        ' "?" markers by position.
        oOSInsertCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        oOSInsertCommand.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        oOSInsertCommand.ExecuteNonQuery()

        conn.Close()

        ' Err is read only once, after both the delete and the insert have run.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        'Repopulate grid
        grdDocs.Columns.Clear()
        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        daAdapter = New OleDb.OleDbDataAdapter(sSQL, sConString)
        dt = New DataTable
        daAdapter.Fill(dt)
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

    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        Dim sConString As String
        Dim sSQL As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim result As DialogResult = MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only an explicit No stops here.
        If result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'Update database
        'Delete

        'Create command.
        Dim oOSInsertCommand As New OleDb.OleDbCommand

        'Create connection
        Dim conn
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        ' The path is passed as the single positional parameter, just as in btnSaveDoc_Click.
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"

        'Open connection
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)
        conn.Open()

        Try
            'Run command
            oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)
            oOSInsertCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            oOSInsertCommand.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

        'Repopulate grid
        grdDocs.Columns.Clear()
        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        daAdapter = New OleDb.OleDbDataAdapter(sSQL, sConString)
        dt = New DataTable
        daAdapter.Fill(dt)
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
    ''' Copies the file path and description from the current row into the edit boxes. View, save
    ''' and delete all act on txtFilePath.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' The path is checked the same way as in btnSaveDoc_Click before anything is opened.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Check if file exists

        If IO.File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & _
                "Please select a valid file", "Confetti and Cake Professional", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Opens the file through the shell, using the program associated with its file type.
        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' The help topic comes from the first visible panel, tested in this order: item, attachments,
    ''' notes, reports. If none is visible, no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If Me.pnlToDoItem.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf Me.pnlAttach.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf Me.pnlNotes.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf Me.pnlReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If

    End Sub

    ''' <summary>
    ''' Each checked radio button opens its own preview. Radio buttons in one group leave at most
    ''' one checked, so one preview opens, or none if nothing is checked.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If rad1.Checked = True Then
            gsReportFile = "cake.rpt"
            gsFormula = ""
            Dim preview As New frmPreview
            preview.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "supcake.rpt"
            gsFormula = ""
            Dim preview As New frmPreview
            preview.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "coscake.rpt"
            gsFormula = ""
            Dim preview As New frmPreview
            preview.Show()
        End If


    End Sub

    ''' <summary>
    ''' The picker is visible only while its box is checked. btnSave reads a picker's value only
    ''' when its box is checked.
    ''' </summary>
    Private Sub chkProvBkDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProvBkDat.CheckedChanged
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
    ''' Validates the supplier and converts the flags, counts and dates to the stored text forms. It
    ''' then replaces the whole Cake table with one row inside a transaction. Only after the commit
    ''' does it update the countdown entries, return to the item panel and reload through
    ''' DisplayData.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim conn As Object
        Dim sSQL As String
        Dim conDat As String
        Dim provBkDat As String
        Dim bkCon As String
        Dim delDat As String

        'Create command.
        Dim oOSInsertCommand As New OleDb.OleDbCommand

        'Create connection
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        Dim cakeSt As String = "N"
        Dim cakeBox As String = "N"

        'Check mandatory fields
        If cboSupplier.SelectedValue = 0 Then
            MessageBox.Show("A supplier must be specified.", "Confetti and Cake Professional", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboSupplier.Focus()
            Exit Sub
        End If

        ' Unchecked boxes keep the "N" default set above.
        If chkCakeSt.Checked = True Then
            cakeSt = "Y"
        End If
        If chkCakeBox.Checked = True Then
            cakeBox = "Y"
        End If
        ' An empty count becomes "0", and the text box itself is changed too, so the user sees the
        ' 0 after saving.
        If txtTierNum.Text = "" Then
            txtTierNum.Text = "0"
        End If
        If txtCakeBoxNum.Text = "" Then
            txtCakeBoxNum.Text = "0"
        End If
        If chkConDat.Checked = True Then
            conDat = datConDat.Value.ToShortDateString()
            ' The date is held as text, without the time part, and at most its first 10
            ' characters are kept.
            conDat = Microsoft.VisualBasic.Left(conDat, 10)
        Else
            ' An unchecked date is stored as an empty string, which DisplayData reads as "not
            ' set".
            conDat = ""
        End If
        If chkProvBkDat.Checked = True Then
            provBkDat = datProvBkDat.Value.ToShortDateString()
            provBkDat = Microsoft.VisualBasic.Left(provBkDat, 10)
        Else
            provBkDat = ""
        End If
        If chkBkCon.Checked = True Then
            bkCon = datBkCon.Value.ToShortDateString()
            bkCon = Microsoft.VisualBasic.Left(bkCon, 10)
        Else
            bkCon = ""
        End If
        If chkDelDat.Checked = True Then
            delDat = datDelDat.Value.ToShortDateString()
            delDat = Microsoft.VisualBasic.Left(delDat, 10)
        Else
            delDat = ""
        End If

        'Form SQL string
        sSQL = "DELETE * FROM Cake"
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)

        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        'Open connection
        conn.Open()
        Dim oTrans As OleDb.OleDbTransaction = conn.BeginTransaction()

        Try
            'Run command
            oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn, oTrans)
            oOSInsertCommand.ExecuteNonQuery()

            'Form SQL string
            sSQL = "INSERT INTO Cake (SupID, TierNum, Tier1, Tier2, Tier3, Tier4, Tier5, CakeSt, CakeBox, CakeBoxNum, ConDat, ProvBkDat, BkCon, DelDat, DelCol, DelWho, DelInfo, CakeNotes) "
            sSQL = sSQL & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)

            'Run command
            oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn, oTrans)
            ' There are 18 values in the same order as the column list, because OleDb matches the
            ' "?" markers by position.
            oOSInsertCommand.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
            oOSInsertCommand.Parameters.AddWithValue("@TierNum", txtTierNum.Text)
            oOSInsertCommand.Parameters.AddWithValue("@Tier1", txtTier1.Text)
            oOSInsertCommand.Parameters.AddWithValue("@Tier2", txtTier2.Text)
            oOSInsertCommand.Parameters.AddWithValue("@Tier3", txtTier3.Text)
            oOSInsertCommand.Parameters.AddWithValue("@Tier4", txtTier4.Text)
            oOSInsertCommand.Parameters.AddWithValue("@Tier5", txtTier5.Text)
            oOSInsertCommand.Parameters.AddWithValue("@CakeSt", cakeSt)
            oOSInsertCommand.Parameters.AddWithValue("@CakeBox", cakeBox)
            ' The box count is written even while txtCakeBoxNum is hidden.
            oOSInsertCommand.Parameters.AddWithValue("@CakeBoxNum", txtCakeBoxNum.Text)
            oOSInsertCommand.Parameters.AddWithValue("@ConDat", conDat)
            oOSInsertCommand.Parameters.AddWithValue("@ProvBkDat", provBkDat)
            oOSInsertCommand.Parameters.AddWithValue("@BkCon", bkCon)
            oOSInsertCommand.Parameters.AddWithValue("@DelDat", delDat)
            oOSInsertCommand.Parameters.AddWithValue("@DelCol", cboDelCol.Text)
            oOSInsertCommand.Parameters.AddWithValue("@DelWho", txtDelWho.Text)
            oOSInsertCommand.Parameters.AddWithValue("@DelInfo", txtDelInfo.Text)
            oOSInsertCommand.Parameters.AddWithValue("@CakeNotes", txtNotes.Text)
            oOSInsertCommand.ExecuteNonQuery()
            ' If any earlier step throws, Commit is skipped. The Finally block closes the
            ' connection and the exception leaves the method, so the message, the countdown
            ' updates and the refresh do not run.
            oTrans.Commit()
        Finally
            conn.Close()
        End Try
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        'Update CountDownCalendar
        Call UpdateCountDownCalendar(conDat, "AUTO", "Cake.ConDat", "", 0)
        Call UpdateCountDownCalendar(provBkDat, "AUTO", "Cake.ProvBkDat", "", 0)
        Call UpdateCountDownCalendar(bkCon, "AUTO", "Cake.BkCon", "", 0)
        Call UpdateCountDownCalendar(delDat, "AUTO", "Cake.DelDat", "", 0)

        'Exit
        mMode = ""
        ' Returns to the item panel. The DisplayData call then reloads the saved row and locks the
        ' controls again.
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlReports.Visible = False

        'Refresh Screen
        Call DisplayData()
    End Sub

    ''' <summary>
    ''' Shows or hides the picker to match the box, like chkProvBkDat_CheckedChanged.
    ''' </summary>
    Private Sub chkConDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConDat.CheckedChanged
        If chkConDat.Checked = True Then
            datConDat.Visible = True
        Else
            datConDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the delivery date picker.
    ''' </summary>
    Private Sub chkDelDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the box-count field only while the cake box flag is checked.
    ''' </summary>
    Private Sub chkCakeBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCakeBox.CheckedChanged
        If chkCakeBox.Checked = True Then
            txtCakeBoxNum.Visible = True
        Else
            txtCakeBoxNum.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passes the current supplier through glSupID and sets the return globals before showing
    ''' frmSuppliers. This form is hidden rather than disposed, so its state, including unsaved
    ''' edits, stays for when it is shown again.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        glSupID = Me.cboSupplier.SelectedValue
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
    ''' Same as btnSuppliers_Click, but passes mlCatID through glCatID and opens frmCosts.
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
    ''' Reloads the supplier list every time the list is opened, so rows changed in Suppliers since
    ''' the last load appear.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim sConString As String
        Dim sSQL As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable


        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        daAdapter = New OleDb.OleDbDataAdapter(sSQL, sConString)
        dt = New DataTable
        daAdapter.Fill(dt)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' When nothing was selected, oSupID is Nothing and -1 is used, which leaves the list with
        ' no selection.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Switches to edit mode. Inputs in the item panel are unlocked and the panel's buttons are
    ''' disabled, so the user cannot leave mid-edit through them.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctl As Control

        'Enable controls in pnlToDoItem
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

        Next

        'Show Save, hide update
        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True
        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Drops the edits without asking by reloading the stored row. DisplayData also puts the form
    ''' back in view mode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Refresh Screen
        Call DisplayData()
    End Sub

    ''' <summary>
    ''' Deletes every Cake row after confirmation, without a transaction. If the delete throws, the
    ''' countdown clearing and the refresh do not run.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim result As DialogResult = MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", _
            "Confetti and Cake Professional", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim conn As Object
        Dim sSQL As String

        'Create command.
        Dim oOSInsertCommand As New OleDb.OleDbCommand

        'Create connection
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        'Form SQL string
        sSQL = "DELETE * FROM Cake"
        oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)

        'Open connection
        conn.Open()

        Try
            'Run command
            oOSInsertCommand = New OleDb.OleDbCommand(sSQL, conn)
            oOSInsertCommand.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

        'Clear Countdown Calendar
        Call UpdateCountDownCalendar("", "AUTO", "Cake.ConDat", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "Cake.ProvBkDat", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "Cake.BkCon", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "Cake.DelDat", "", 0)

        'Refresh Screen
        Call DisplayData()

    End Sub
End Class
