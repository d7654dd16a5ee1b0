' Runs the wedding-party gifts screen. It holds one editable record of gift names and counts, the
' supplier, purchase and delivery dates and notes, with attached files, notes and report choices
' each on their own panel. DisplayData reads the record and puts the panel in read mode, and
' btnUpdate unlocks the inputs. btnSave replaces the table's contents with one row inside a
' transaction and then calls DisplayData again, as Cancel and Delete also do. Every database call
' opens its own Jet OLE DB connection to the file named by gsDBFile, and leaving for another form
' passes control through shared globals.
Imports System.Data.OleDb

Public Class frmGiftParty

    ''' <summary>
    ''' Cleared to an empty string by DisplayData, btnSave and the Back buttons of the notes and
    ''' attachments panels; no shown code sets it to anything else.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' Runs each time the form becomes active, including on return from the suppliers or costs
    ''' form, so the shared report type is set back to "Client" whenever this screen is in front.
    ''' </summary>
    Private Sub frmGiftParty_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        gsReportType = "Client"


    End Sub


    Private Sub frmGiftParty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must be set before any attachment query, since btnAttFil and the document handlers build
        ' their WHERE clause from it.
        mlCatID = 23

        Label1.Text = "Gifts For Members of Wedding Party"

        lblSupNam.Text = "Gifts For Members of Wedding Party"
        lblSupNam2.Text = "Gifts For Members of Wedding Party"
        Label3.Text = "Gifts For Members of Wedding Party Reports"

        lblBrideGroom.Text = gsYourName & vbNewLine & "Wedding of " & gsBride & " and " & gsGroom

        ' The wedding-date line is added to lblBrideGroom only when a date is known; with no date,
        ' lblWeddingDate is blanked instead and the name label keeps its two lines.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbNewLine & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        Dim gsDBString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        Dim gsSQLString As String = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        Dim DBAdapter As New OleDbDataAdapter(gsSQLString, gsDBString)

        Dim DBTable As New DataTable

        DBAdapter.Fill(DBTable)


        ' Binding the table makes SupID the value behind each name, so SelectedValue reads and
        ' writes supplier IDs directly. DisplayData, called next, either selects the saved
        ' supplier or clears the list.
        cboSupplier.DataSource = DBTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = -1


        DisplayData()


        'Colour Changes

        Me.BackColor = Color.FromArgb(255, 240, 245)

        ' Me.Controls holds only the form's direct children, so labels and buttons inside panels
        ' keep their designer colours; only top-level labels, panels and buttons are repainted.
        For Each oSpecCtrl As Control In Me.Controls

            If TypeOf oSpecCtrl Is Label Then
                oSpecCtrl.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf oSpecCtrl Is Panel Then
                oSpecCtrl.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf oSpecCtrl Is Button Then
                oSpecCtrl.BackColor = Color.FromArgb(194, 194, 194)
            End If


        Next

        ' The form opens with the record's inputs locked; DisplayData repeats this lock and also
        ' re-enables the panel's buttons.
        For Each CTRL As Control In pnlToDoItem.Controls

            If TypeOf CTRL Is TextBox Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is ComboBox Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is CheckBox Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is DateTimePicker Then
                CTRL.Enabled = False
            End If

        Next

        'End Colour Changes


    End Sub

    Private Sub frmGiftParty_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Closing asks for confirmation only when the record panel is showing; from any other
        ' panel there is no prompt. On both paths that go on, End stops the whole program at once
        ' rather than closing just this window.
        If pnlToDoItem.Visible = True Then

            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbNewLine & _
                               "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.No Then
                ' Cancelling the close keeps the form and any unsaved edits on screen.
                e.Cancel = True
                Exit Sub
            Else
                End
            End If

        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' Fills the record panel from GiftParty and returns it to read mode. The table is treated as
    ''' holding one record: only the first row is shown, which matches btnSave deleting every row
    ''' before inserting one. The INNER JOIN drops a GiftParty row whose SupID has no match in
    ''' Suppliers, and then the blank branch runs as if no record existed.
    ''' </summary>
    Private Sub DisplayData()

        Dim gsDBString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"


        Dim gsSQLString As String = "SELECT GiftParty.*, Suppliers.SupNam FROM GiftParty INNER JOIN Suppliers ON GiftParty.SupID = Suppliers.SupID;"

        Dim DBAdapter As New OleDbDataAdapter(gsSQLString, gsDBString)

        Dim DBTable As New DataTable

        Dim dbRow As DataRow

        mMode = ""

        DBAdapter.Fill(DBTable)

        If DBTable.Rows.Count <> 0 Then

            dbRow = DBTable.Rows(0)


            ' Works because the combo's ValueMember is SupID; cboSupplier_DropDown re-binds the
            ' list but puts this selection back.
            cboSupplier.SelectedValue = dbRow.Item("SupID")

            ' Stored gift counts are shown as text here; btnSave turns them back into numbers with
            ' Val.
            txtBMGiftNum.Text = dbRow.Item("BMGiftNum")
            txtBestGiftNum.Text = dbRow.Item("BestGiftNum")
            txtUshGiftNum.Text = dbRow.Item("UshGiftNum")
            txtMotBGiftNum.Text = dbRow.Item("MotBGiftNum")
            txtMotGGiftNum.Text = dbRow.Item("MotGGiftNum")
            txtOtherGiftNum.Text = dbRow.Item("OtherGiftNum")

            txtBMGiftNam.Text = dbRow.Item("BMGiftNam")
            txtBestGiftNam.Text = dbRow.Item("BestGiftNam")
            txtUshGiftNam.Text = dbRow.Item("UshGiftNam")
            txtMotBGiftNam.Text = dbRow.Item("MotBGiftNam")
            txtMotGGiftNam.Text = dbRow.Item("MotGGiftNam")
            txtOtherGiftNam.Text = dbRow.Item("OtherGiftNam")

            ' Dates are stored as text, with an empty string meaning no date, which is what
            ' btnSave writes for an unchecked box. A non-empty value is converted to a Date when
            ' assigned to the picker. Setting Checked also raises chkPurDat_CheckedChanged, which
            ' sets the same visibility.
            If dbRow.Item("PurDat") = "" Then
                chkPurDat.Checked = False
                datPurDat.Visible = False
            Else
                chkPurDat.Checked = True
                datPurDat.Visible = True
                datPurDat.Value = dbRow.Item("PurDat")
            End If

            If dbRow.Item("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = dbRow.Item("DelDat")
            End If

            cboDelCol.Text = dbRow.Item("DelCol")
            txtDelWho.Text = dbRow.Item("DelWho")

            txtDelInfo.Text = dbRow.Item("DelInfo")
            txtNotes.Text = dbRow.Item("GiftPartyNotes")

        Else

            ' Blank branch: there is no GiftParty row, or none joined to a supplier, so every
            ' input is emptied.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1

            txtBMGiftNum.Text = ""
            txtBestGiftNum.Text = ""
            txtUshGiftNum.Text = ""
            txtMotBGiftNum.Text = ""
            txtMotGGiftNum.Text = ""
            txtOtherGiftNum.Text = ""

            txtBMGiftNam.Text = ""
            txtBestGiftNam.Text = ""
            txtUshGiftNam.Text = ""
            txtMotBGiftNam.Text = ""
            txtMotGGiftNam.Text = ""
            txtOtherGiftNam.Text = ""

            ' Both date boxes start unchecked, so a Save without ticking them writes empty date
            ' text.
            chkPurDat.Checked = False
            datPurDat.Visible = False

            chkDelDat.Checked = False
            datDelDat.Visible = False

            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""

            txtDelInfo.Text = ""
            txtNotes.Text = ""

        End If

        'Disable controls

        For Each CTRL As Control In pnlToDoItem.Controls

            ' Inputs in the record panel are locked while any button inside it is re-enabled, the
            ' reverse of btnUpdate_Click.
            If TypeOf CTRL Is TextBox Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is ComboBox Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is CheckBox Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is DateTimePicker Then
                CTRL.Enabled = False
            End If

            If TypeOf CTRL Is Button Then
                CTRL.Enabled = True
            End If

        Next


        ' These four are set after the loop so their state overrides it: Update and Delete are
        ' offered, Save and Cancel are hidden.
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
    ''' Returns to the to-do list at this form's position and size, then disposes this form rather
    ''' than hiding it. btnMainMenu, btnMainMenu4 and btnMainMenu5 do the same.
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
    ''' Leaves the reports panel for the record panel; unlike the other Back buttons it does not
    ''' clear mMode.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()

        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' After the first display the record panel is on top and the reports panel stays visible
    ''' behind it. picBoxHELP_Click still picks the record topic because it checks the record panel
    ''' first.
    ''' </summary>
    Private Sub frmGiftParty_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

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
    ''' Shows reports and hides the other three panels, so picBoxHELP_Click then finds only the
    ''' reports panel visible.
    ''' </summary>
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
    ''' Writes only the notes column and leaves the rest of the record as it is. The connection is
    ''' closed in Finally even when the update throws; the exception then leaves the method and
    ''' neither message is shown.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim cmdInsert As New OleDbCommand()

        Dim conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' There is no WHERE clause, so every row in GiftParty gets the notes. When the table has
        ' no row, nothing is written and the user is told so.
        Dim sqlCommand As String = "UPDATE GiftParty SET GiftPartyNotes = ?"

        Dim objSQLCommand As New OleDbCommand(sqlCommand, conn)

        conn.Open()

        cmdInsert = New OleDbCommand(sqlCommand, conn)
        ' Jet binds ? markers by position, so the parameter name is only a label.
        cmdInsert.Parameters.AddWithValue("@GiftPartyNotes", txtNotes.Text)

        Dim RowsUpdated As Integer
        Try
            RowsUpdated = cmdInsert.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

        If RowsUpdated = 0 Then
            MessageBox.Show("Please save the wedding party gift details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        ' Shows the notes panel over the others; txtNotes already holds the stored notes loaded by
        ' DisplayData.
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False

        pnlToDoItem.Visible = False
        pnlReports.Visible = False

    End Sub

    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        ' Saves the notes first, so the printed notes match the text box. A warning from that save
        ' ends only the save handler, so the preview is still opened here.
        btnSaveNotes.PerformClick()

        ' Both globals are set before the preview form is created; every report on this screen
        ' passes an empty gsFormula.
        gsReportFile = "notgiftparty.rpt"
        gsFormula = ""
        Dim gfrmPreview As frmPreview

        gfrmPreview = New frmPreview()
        gfrmPreview.Show()

    End Sub

    Private Sub btnAttFil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        Dim DBString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"


        Dim SQLString As String = "Select * from ToDoFiles WHERE CatID = " & mlCatID

        Dim DBAdapter As New OleDbDataAdapter(SQLString, DBString)

        Dim DBTable As New DataTable

        DBAdapter.Fill(DBTable)

        If DBTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DBTable

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False

            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)

        Else
            ' With no attachments the grid is hidden rather than shown empty.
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

    Private Sub btnSelectFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' FileName is copied only when a file is chosen. Cancel leaves the box as it is, and the
        ' File.Exists checks in Save and View stop a name that does not exist.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Attaches a file by storing its path and a description; the file itself is not copied. The
    ''' three checks run in order: a path entered, the file present on disk, a description given.
    ''' Deleting any row with the same CatID and path before inserting makes a re-attached path
    ''' replace its description, so attaching one path twice with descriptions A then B leaves one
    ''' row with B.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        Dim SQLString As String
        Dim DBString As String
        Dim DBTable As DataTable
        Dim cmdInsert As New OleDbCommand()
        Dim conn As OleDbConnection

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbNewLine & _
                            "Please select a valid file", "Confetti and Cake Professional", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
           "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' From here to the end of the method, any failing statement is skipped and execution
        ' carries on, but a failed save is reported instead of the success message.
        On Error Resume Next

        ' mlCatID is joined into the SQL text while the path goes as a parameter, so quotes in the
        ' path do not change the statement.
        Dim SQLCommand As String = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"

        Dim objSQLCommand As New OleDbCommand(SQLCommand, conn)

        conn.Open()

        cmdInsert = New OleDbCommand(SQLCommand, conn)
        cmdInsert.Parameters.AddWithValue("@FilePath", txtFilePath.Text)

        cmdInsert.ExecuteNonQuery()

        conn.Close()

        ' The two ? markers take FilePath then DocDes, matching the order of the AddWithValue
        ' calls below.
        SQLCommand = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) " & _
                     "VALUES (" & mlCatID & ",?,?)"

        objSQLCommand = New OleDbCommand(SQLCommand, conn)

        conn.Open()

        cmdInsert = New OleDbCommand(SQLCommand, conn)
        cmdInsert.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        cmdInsert.Parameters.AddWithValue("@DocDes", txtDocDes.Text)

        cmdInsert.ExecuteNonQuery()

        conn.Close()

        ' Statements that succeed do not clear Err, so an error from the delete, either Open or
        ' the insert still shows here.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be attached." & vbNewLine & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' The old columns are removed before re-binding, so the hide and header settings below
        ' apply to the newly generated columns.
        grdDocs.Columns.Clear()

        DBString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                   "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        SQLString = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        Dim DBAdapter As New OleDbDataAdapter(SQLString, DBString)
        DBTable = New DataTable
        DBAdapter.Fill(DBTable)

        If DBTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DBTable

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
    ''' Removes the attachment row whose CatID and path match the text box and leaves the file on
    ''' disk untouched. A path with no matching row deletes nothing and gives no message. There is
    ''' no existence check, so a row whose file has been moved or removed can still be deleted.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        Dim SQLString As String
        Dim DBString As String
        Dim DBTable As DataTable
        Dim cmdInsert As New OleDbCommand()
        Dim conn As OleDbConnection

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
           "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Dim SQLCommand As String = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"

        Dim objSQLCommand As New OleDbCommand(SQLCommand, conn)

        conn.Open()

        cmdInsert = New OleDbCommand(SQLCommand, conn)
        cmdInsert.Parameters.AddWithValue("@FilePath", txtFilePath.Text)

        ' Close runs in Finally even if the delete throws; the exception then stops the method
        ' before the grid is reloaded.
        Try
            cmdInsert.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try

        grdDocs.Columns.Clear()

        DBString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                   "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        SQLString = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        Dim DBAdapter As New OleDbDataAdapter(SQLString, DBString)
        DBTable = New DataTable
        DBAdapter.Fill(DBTable)

        If DBTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = DBTable

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False

            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

        ' The boxes are emptied after the delete, so View and Delete need a new selection.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the clicked row's path and description into the entry boxes, which is how View and
    ''' Delete know which attachment to act on. It reads CurrentRow rather than e.RowIndex.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick

        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value

    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Not IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbNewLine & _
                            "Please select a valid file", "Confetti and Cake Professional", _
                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Process.Start with a document path hands it to the shell, which opens it with the
        ' program registered for its file type.
        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Picks the help topic from the first visible panel, checked in the order record, attachments,
    ''' notes, reports; if none is visible no help opens. The order matters after Shown, when the
    ''' record and reports panels are both visible.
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
    ''' Each checked radio button opens its own preview with that report file. The checks are
    ''' separate Ifs, so the reports opened follow whichever options are checked, and none checked
    ''' opens nothing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim gfrmPreview As frmPreview

        If rad1.Checked = True Then
            gsReportFile = "giftparty.rpt"
            gsFormula = ""

            gfrmPreview = New frmPreview()
            gfrmPreview.Show()

        End If

        If rad2.Checked = True Then
            gsReportFile = "supgiftparty.rpt"
            gsFormula = ""

            gfrmPreview = New frmPreview()
            gfrmPreview.Show()
        End If

        If rad3.Checked = True Then
            gsReportFile = "cosgiftparty.rpt"
            gsFormula = ""

            gfrmPreview = New frmPreview()
            gfrmPreview.Show()

        End If

    End Sub

    ''' <summary>
    ''' Only shows or hides the picker. btnSave decides from Checked whether the date is written, so
    ''' the value of a hidden picker is ignored.
    ''' </summary>
    Private Sub chkDelDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the single GiftParty record with the values on screen, updates the calendar entries
    ''' and returns to read mode through DisplayData. The supplier is the only required field; any
    ''' other blank field is saved as an empty string or, for counts, as zero.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim cmdInsert As New OleDbCommand()

        Dim conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")



        Dim sqlCommand As String
        Dim DelDat As String
        Dim PurDat As String

        ' SelectedValue is Nothing when no supplier is selected, which is how DisplayData leaves
        ' the list for a new record.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If chkPurDat.Checked = True Then
            ' The picker value is turned into short date text, without the time, using the current
            ' culture, and at most the first ten characters are kept.
            PurDat = datPurDat.Value.ToShortDateString()
            PurDat = Microsoft.VisualBasic.Left(PurDat, 10)
        Else
            PurDat = ""
        End If

        If chkDelDat.Checked = True Then
            DelDat = datDelDat.Value.ToShortDateString()
            DelDat = Microsoft.VisualBasic.Left(DelDat, 10)
        Else
            DelDat = ""
        End If

        ' No WHERE clause: every existing row is removed, which keeps the table at one record.
        sqlCommand = "DELETE * FROM GiftParty"

        Dim objSQLCommand As New OleDbCommand(sqlCommand, conn)

        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        conn.Open()
        Dim oTrans As OleDbTransaction = conn.BeginTransaction()

        cmdInsert = New OleDbCommand(sqlCommand, conn, oTrans)

        ' If either command throws, Close in Finally runs and the exception leaves the method, so
        ' the success message, calendar updates and refresh are skipped.
        Try
            cmdInsert.ExecuteNonQuery()

            ' Jet binds ? markers by position, so the AddWithValue calls below must follow this
            ' column list exactly; adding or moving a column means changing both places.
            sqlCommand = "INSERT INTO GiftParty (SupID, " & _
                                             "BMGiftNam, " & _
                                             "BMGiftNum, " & _
                                             "BestGiftNam, " & _
                                             "BestGiftNum, " & _
                                             "UshGiftNam, " & _
                                             "UshGiftNum, " & _
                                             "MotBGiftNam, " & _
                                             "MotBGiftNum, " & _
                                             "MotGGiftNam, " & _
                                             "MotGGiftNum, " & _
                                             "OtherGiftNam, " & _
                                             "OtherGiftNum, " & _
                                             "PurDat, " & _
                                             "DelDat, " & _
                                             "DelCol, " & _
                                             "DelWho, " & _
                                             "DelInfo, " & _
                                             "GiftPartyNotes) " & _
                                             "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

            objSQLCommand = New OleDbCommand(sqlCommand, conn)

            cmdInsert = New OleDbCommand(sqlCommand, conn, oTrans)
            cmdInsert.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
            cmdInsert.Parameters.AddWithValue("@BMGiftNam", txtBMGiftNam.Text)
            ' Val reads the leading number in the text and gives 0 when there is none: "12" gives
            ' 12, "3 boxes" gives 3, and an empty box or "many" gives 0. The result is a Double.
            cmdInsert.Parameters.AddWithValue("@BMGiftNum", Val(txtBMGiftNum.Text))
            cmdInsert.Parameters.AddWithValue("@BestGiftNam", txtBestGiftNam.Text)
            cmdInsert.Parameters.AddWithValue("@BestGiftNum", Val(txtBestGiftNum.Text))
            cmdInsert.Parameters.AddWithValue("@UshGiftNam", txtUshGiftNam.Text)
            cmdInsert.Parameters.AddWithValue("@UshGiftNum", Val(txtUshGiftNum.Text))
            cmdInsert.Parameters.AddWithValue("@MotBGiftNam", txtMotBGiftNam.Text)
            cmdInsert.Parameters.AddWithValue("@MotBGiftNum", Val(txtMotBGiftNum.Text))
            cmdInsert.Parameters.AddWithValue("@MotGGiftNam", txtMotGGiftNam.Text)
            cmdInsert.Parameters.AddWithValue("@MotGGiftNum", Val(txtMotGGiftNum.Text))
            cmdInsert.Parameters.AddWithValue("@OtherGiftNam", txtOtherGiftNam.Text)
            cmdInsert.Parameters.AddWithValue("@OtherGiftNum", Val(txtOtherGiftNum.Text))
            ' Dates go in as text, an empty string when the box is unchecked; DisplayData reads
            ' that empty string back as no date.
            cmdInsert.Parameters.AddWithValue("@PurDat", PurDat)
            cmdInsert.Parameters.AddWithValue("@DelDat", DelDat)
            cmdInsert.Parameters.AddWithValue("@DelCol", cboDelCol.Text)
            cmdInsert.Parameters.AddWithValue("@DelWho", txtDelWho.Text)
            cmdInsert.Parameters.AddWithValue("@DelInfo", txtDelInfo.Text)
            cmdInsert.Parameters.AddWithValue("@GiftPartyNotes", txtNotes.Text)

            cmdInsert.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            conn.Close()
        End Try


        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Each date text, empty when unchecked, is passed with its own GiftParty key, one call per
        ' date field.
        UpdateCountDownCalendar(PurDat, "AUTO", "GiftParty.PurDat", "", 0)
        UpdateCountDownCalendar(DelDat, "AUTO", "GiftParty.DelDat", "", 0)

        mMode = ""

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()

        pnlReports.Visible = False


        ' Reloading from the database shows what was actually stored and puts the panel back in
        ' read mode.
        DisplayData()

    End Sub

    Private Sub chkPurDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPurDat.CheckedChanged
        If chkPurDat.Checked = True Then
            datPurDat.Visible = True
        Else
            datPurDat.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Opens the suppliers form with the selected supplier ID in glSupID and this form as the
    ''' return target. This form is hidden, not disposed, so its state is kept for the return.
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
    ''' Same pattern as btnSuppliers_Click, passing this screen's category through glCatID instead
    ''' of a supplier.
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
    ''' Re-reads the supplier list each time the drop-down opens, so suppliers added since Load
    ''' appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown

        Dim gsDBString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        Dim gsSQLString As String = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        Dim DBAdapter As New OleDbDataAdapter(gsSQLString, gsDBString)

        Dim DBTable As New DataTable

        DBAdapter.Fill(DBTable)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = DBTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' When nothing was selected, the -1 that Load also uses is set.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Switches to edit mode, the reverse of DisplayData's lock: inputs in the record panel are
    ''' unlocked and its buttons disabled, then Save and Cancel are the only record buttons shown.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        For Each CTRL As Control In pnlToDoItem.Controls

            If TypeOf CTRL Is TextBox Then
                CTRL.Enabled = True
            End If

            If TypeOf CTRL Is ComboBox Then
                CTRL.Enabled = True
            End If

            If TypeOf CTRL Is CheckBox Then
                CTRL.Enabled = True
            End If

            If TypeOf CTRL Is DateTimePicker Then
                CTRL.Enabled = True
            End If

            If TypeOf CTRL Is Button Then
                CTRL.Enabled = False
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

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Drops unsaved edits by reloading the stored record, which also restores read mode.
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbNewLine & _
                           "This cannot be undone.", "Confetti and Cake Professional", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim sqlCommand As String
        Dim cmdInsert As New OleDbCommand()

        Dim conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Every row goes, which is the whole record under the one-row rule that btnSave keeps.
        sqlCommand = "DELETE * FROM GiftParty"

        Dim objSQLCommand As New OleDbCommand(sqlCommand, conn)

        conn.Open()

        cmdInsert = New OleDbCommand(sqlCommand, conn)

        Try
            cmdInsert.ExecuteNonQuery()
        Finally
            conn.Close()
        End Try


        UpdateCountDownCalendar("", "AUTO", "GiftParty.PurDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "GiftParty.DelDat", "", 0)

        DisplayData()

    End Sub
End Class
