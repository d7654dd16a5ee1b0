' Manages the supplier form's list, add, edit and notes screens by showing one panel at a time and
' moving between them on button clicks and grid double-clicks. The form-level mMode holds "ADD" or
' "EDIT" from the moment the maintenance panel opens until btnSave uses it to choose between
' AddSupplier and UpdateSupplier; after that it is cleared and DisplayData reloads the list. Grid
' column 11 carries each supplier's SupID and is the key for every lookup, update and notes save,
' while column 13 carries the notes text. Each database step opens its own Jet OLE DB connection
' to the file named by gsDBFile.
Option Explicit On


Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' The action depends on the column double-clicked: 0 opens the current row for editing, 6
    ''' starts a mail message, 7 opens the web address and 10 runs a web search on column 3's text.
    ''' The edit branch reads CurrentRow and runs before the header-row check further down.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim sSrchTerm As String = "" 'used for Web & Email  

        If e.ColumnIndex = 0 Then 'Supplier Name clicked = EDIT
            If DataGridView1.RowCount < 1 Then
                MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Column 11 holds SupID.
            Dim miSupID As Long = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)

            'Populate the controls with the data from the selected record
            Dim strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            ' Rows(0) assumes the query matched one supplier. CStr throws on a DBNull field, so
            ' every field copied below must hold a value for the load to finish.
            Dim strSQL As String = "Select * from Suppliers WHERE SupID = " & miSupID
            Dim da As New OleDbDataAdapter(strSQL, strConnection)
            Dim dt As New DataTable()

            da.Fill(dt)
            Dim myrow As DataRow
            myrow = dt.Rows(0)

            txtSupNam.Text = CStr(myrow.Item("SupNam"))
            txtSupAdd.Text = CStr(myrow.Item("SupAdd"))
            txtSupPcd.Text = CStr(myrow.Item("SupPcd"))
            txtSupTel.Text = CStr(myrow.Item("SupTel"))
            txtSupFax.Text = CStr(myrow.Item("SupFax"))
            txtSupMail.Text = CStr(myrow.Item("SupMail"))
            txtSupWeb.Text = CStr(myrow.Item("SupWeb"))
            txtSupCon.Text = CStr(myrow.Item("SupCon"))
            txtSupAddCon.Text = CStr(myrow.Item("SupAddCon"))
            ' Assigning CatID to SelectedValue selects the matching category entry. The combo is
            ' then disabled, so the category stays as loaded while editing, and UpdateSupplier
            ' writes that same value back.
            cboCategory.SelectedValue = myrow.Item("CatID")

            ' btnSave reads this mode to decide whether the form's contents become an UPDATE or an
            ' INSERT.
            mMode = "EDIT"
            cboCategory.Enabled = False
            pnlSupMnt.Visible = True
            pnlSupMnt.BringToFront()
            pnlSuppliers.Visible = False
            pnlSupplierReports.Visible = False
        End If

        ' The header row reports RowIndex -1 and has no cells to read, so the link columns below
        ' stop here.
        If e.RowIndex < 0 Then Exit Sub 'Header row has no data

        If e.ColumnIndex = 6 Then 'The supplier email 
            ' Convert.ToString turns a DBNull or Nothing cell into "", so an empty address opens
            ' nothing.
            If Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(6).Value) <> "" Then 'Row is not empty 
                sSrchTerm = DataGridView1.Rows(e.RowIndex).Cells(6).Value
                System.Diagnostics.Process.Start("mailto:" & sSrchTerm)
            End If
        End If

        If e.ColumnIndex = 7 Then 'The suppliers webpage
            If Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(7).Value) <> "" Then 'Row is not empty 
                sSrchTerm = DataGridView1.Rows(e.RowIndex).Cells(7).Value
                ' The cell text is passed unchanged, so the shell picks the handler from its form,
                ' such as the default browser for an http address.
                Process.Start(sSrchTerm)
            End If
        End If

        If e.ColumnIndex = 10 Then 'Google Button
            If DataGridView1.Rows(e.RowIndex).Cells(3).Value <> "" Then
                ' For example, the text "A & B" is escaped by Uri.EscapeDataString to
                ' "A%20%26%20B", so the ampersand cannot split the query string.
                sSrchTerm = DataGridView1.Rows(e.RowIndex).Cells(3).Value
                ' The text in column 3 goes, URL-encoded, into the q parameter of the search URL.
                System.Diagnostics.Process.Start("http://www.google.com/search?num=100&hl=en&safe=off&q=" & Uri.EscapeDataString(sSrchTerm) & "&btnG=Search&meta=")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanks every maintenance field and enables the category combo, so a new supplier starts
    ''' empty and a category can be chosen. btnSave checks for a category only in this mode.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        'Set the controls for the ADD mode
        mMode = "ADD"
        txtSupNam.Text = ""
        txtSupAdd.Text = ""
        txtSupPcd.Text = ""
        txtSupTel.Text = ""
        txtSupFax.Text = ""
        txtSupMail.Text = ""
        txtSupWeb.Text = ""
        txtSupCon.Text = ""
        txtSupAddCon.Text = ""
        cboCategory.SelectedValue = -1
        cboCategory.Enabled = True

        pnlSupMnt.Visible = True
        pnlSupMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Clearing mMode means a later save does nothing until Add or Edit sets it again. DisplayData
    ''' reloads the list so that any changes show.
    ''' </summary>
    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierReports.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Loads the current row the same way a double-click on column 0 does. It first treats a SupID
    ''' of 0 in column 11 as meaning no supplier is selected.
    ''' </summary>
    Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Nothing assigned to a Long gives 0.
        Dim miSupID As Long = Nothing
        If DataGridView1.CurrentRow.Cells(11).Value() <> 0 Then
            miSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        miSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)

        'Populate the controls with the data from the selected record
        Dim strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim strSQL As String = "Select * from Suppliers WHERE SupID = " & miSupID
        Dim da As New OleDbDataAdapter(strSQL, strConnection)
        Dim dt As New DataTable()

        da.Fill(dt)
        Dim myrow As DataRow
        myrow = dt.Rows(0)

        txtSupNam.Text = CStr(myrow.Item("SupNam"))
        txtSupAdd.Text = CStr(myrow.Item("SupAdd"))
        txtSupPcd.Text = CStr(myrow.Item("SupPcd"))
        txtSupTel.Text = CStr(myrow.Item("SupTel"))
        txtSupFax.Text = CStr(myrow.Item("SupFax"))
        txtSupMail.Text = CStr(myrow.Item("SupMail"))
        txtSupWeb.Text = CStr(myrow.Item("SupWeb"))
        txtSupCon.Text = CStr(myrow.Item("SupCon"))
        txtSupAddCon.Text = CStr(myrow.Item("SupAddCon"))
        cboCategory.SelectedValue = myrow.Item("CatID")

        mMode = "EDIT"
        cboCategory.Enabled = False

        pnlSupMnt.Visible = True
        pnlSupMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Both branches write the record, confirm, return to the list and reload it. mMode is cleared
    ''' at the end even when neither mode matched.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If mMode = "ADD" Then
            ' A SelectedValue of 0 counts as no category chosen. Edit mode skips this check
            ' because the combo is locked to the category that was loaded.
            If cboCategory.SelectedValue = 0 Then
                MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCategory.Focus()
                Exit Sub
            End If

            AddSupplier()
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""
            pnlSuppliers.Visible = True
            pnlSuppliers.BringToFront()
            pnlSupMnt.Visible = False
            pnlSupplierReports.Visible = False
            DisplayData()

        ElseIf mMode = "EDIT" Then
            UpdateSupplier()
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""
            pnlSuppliers.Visible = True
            pnlSuppliers.BringToFront()
            pnlSupMnt.Visible = False
            pnlSupplierReports.Visible = False
            DisplayData()
        End If
        mMode = ""
    End Sub

    ''''''''''''''''''''''''ADD''''''''''''''''''''''''''''
    Public Sub AddSupplier()

        Dim strCatID As String
        Dim strConnect1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strCatID = "SELECT Suppliers.SupID FROM Suppliers WHERE CatID = ?"
        Dim daCatID As New OleDbDataAdapter(strCatID, strConnect1)
        daCatID.SelectCommand.Parameters.AddWithValue("?", cboCategory.SelectedValue)


        Dim dtCatID As New DataTable()
        daCatID.Fill(dtCatID)

        Dim cmdInsertRecord As New OleDbCommand()
        Dim conMyConnection As Object
        Dim strInsertSQL As String

        conMyConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' OLE DB binds "?" placeholders by position, not by name. The ten AddWithValue calls below
        ' must therefore stay in the same order as this column list, with CatID last.
        strInsertSQL = "INSERT INTO Suppliers (SupNam, SupAdd, SupPcd, SupTel, SupFax, SupMail, SupWeb, SupCon, SupAddCon, CatID) VALUES (?,?,?,?,?,?,?,?,?,?)"

        Dim myCommand As New OleDbCommand(strInsertSQL, conMyConnection)

        ' The connection opens before the Try, and the Finally closes it whether or not
        ' ExecuteNonQuery throws. An exception still reaches btnSave, so the success message is
        ' not shown in that case.
        conMyConnection.Open()
        Try

        cmdInsertRecord = New OleDbCommand(strInsertSQL, conMyConnection)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupNam.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupAdd.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupPcd.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupTel.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupFax.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupMail.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupWeb.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupCon.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", txtSupAddCon.Text)
        cmdInsertRecord.Parameters.AddWithValue("?", cboCategory.SelectedValue)
        cmdInsertRecord.ExecuteNonQuery()
        Finally
        conMyConnection.Close()
        End Try

        Dim strConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Sorting by SupID descending puts the largest SupID in row 0. It is stored in miSupID,
        ' which here is the form-level field because this method declares no local by that name.
        ' CInt narrows the value to Integer.
        Dim strSQL As String = "Select * from Suppliers Order By SupID DESC;"
        Dim da As New OleDbDataAdapter(strSQL, strConnection)
        Dim dt As New DataTable()

        da.Fill(dt)
        Dim myrow As DataRow
        myrow = dt.Rows(0)
        miSupID = CInt(myrow.Item("SupID"))

    End Sub

    ''' <summary>
    ''' The record to change is chosen from grid column 11 of the current row at save time, so that
    ''' row must still be the one that was loaded into the form.
    ''' </summary>
    Public Sub UpdateSupplier()
        Dim myCommand As OleDbCommand
        Dim cmdUpdateRecord As New OleDbCommand()

        Dim myConnection As Object
        Dim strUpdateSQL As String

        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' The ten placeholders take the form values in order, and the key is added as a literal;
        ' for example, SupID 42 ends the statement with "WHERE SupID = 42;".
        strUpdateSQL = "Update Suppliers SET SupNam = ?, SupAdd = ?, SupPcd = ?, SupTel = ?, SupFax = ?, SupMail = ?, SupWeb = ?, SupCon = ?, SupAddCon = ?, CatID = ? WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value) & ";"
        myCommand = New OleDbCommand(strUpdateSQL, myConnection)
        myConnection.Open()
        Try
        cmdUpdateRecord = New OleDbCommand(strUpdateSQL, myConnection)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupNam.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupAdd.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupPcd.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupTel.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupFax.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupMail.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupWeb.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupCon.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtSupAddCon.Text)
        cmdUpdateRecord.Parameters.AddWithValue("?", cboCategory.SelectedValue)
        cmdUpdateRecord.ExecuteNonQuery()
        Finally
        myConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies this form's position and size to the main menu so it appears in the same place, then
    ''' disposes this form.
    ''' </summary>
    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Like btnBack2, but it also hides the notes panel, because this button is reached from the
    ''' notes screen.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Same hand-off as btnMainMenu3: the menu takes this form's bounds before this form is
    ''' disposed.
    ''' </summary>
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Writes txtNotes into the SupNotes field of the supplier keyed by column 11 of the current
    ''' row. The single placeholder is bound to the notes text.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim myCommand As OleDbCommand
        Dim cmdUpdateRecord As New OleDbCommand()
        Dim myConnection As Object
        Dim strUpdateSQL As String

        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        strUpdateSQL = "Update Suppliers SET SupNotes = ? WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        myCommand = New OleDbCommand(strUpdateSQL, myConnection)
        myConnection.Open()
        Try
        cmdUpdateRecord = New OleDbCommand(strUpdateSQL, myConnection)
        cmdUpdateRecord.Parameters.AddWithValue("?", txtNotes.Text)
        cmdUpdateRecord.ExecuteNonQuery()
        Finally
        myConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    ''' <summary>
    ''' Uses the same empty-grid and zero-SupID checks as the edit button. It then fills the notes
    ''' panel from the grid itself, with the name from column 0 and the notes from column 13.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        'Notes 
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim miSupID As Long = Nothing
        If DataGridView1.CurrentRow.Cells(11).Value() <> 0 Then
            miSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        miSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)


        lblSupNam.Text = DataGridView1.CurrentRow.Cells(0).Value
        ' Convert.ToString shows a supplier whose notes are DBNull as an empty box instead of
        ' throwing.
        txtNotes.Text = Convert.ToString(DataGridView1.CurrentRow.Cells(13).Value)

        pnlSupplierNotes.Visible = True
        pnlSupplierNotes.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        ' The export panel is hidden as well, so the notes panel is the only panel showing.
        pnlExport.Visible = False
        pnlSupplierReports.Visible = False

    End Sub


End Class
