' Backs a supplier directory form that shows a grid of suppliers (DataGridView1) and swaps between
' panels for maintenance, notes, attachments, export and reports by setting Visible and calling
' BringToFront. Edit and double-click load one Suppliers row from the Jet database into the
' maintenance fields and set mMode to "EDIT". Add clears those fields and sets mMode to "ADD".
' Save checks mMode to choose AddSupplier or UpdateSupplier, then returns to the grid and
' refreshes it through DisplayData. Every handler reads the selected supplier's ID from cell 11 of
' the current grid row, so all of them depend on that column layout; each database step builds its
' own connection from gsCtrlDBFile.
Imports System.Data.OleDb

Partial Public Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Chooses an action from the double-clicked column: 0 loads the supplier for editing, 6 opens
    ''' a mail message, 7 opens the web address, and 10 runs a web search on the value in cell 3.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        Dim txtBrowser As String = ""
        Dim iID As Long
        Dim strCnt As String
        Dim strCmd As String
        Dim objDataset As DataTable
        Dim odaAdapter As OleDbDataAdapter
        Dim drwRow As DataRow

        ' Column 0 loads the supplier the same way btnEdi does, but without btnEdi's check for a
        ' zero ID.
        If e.ColumnIndex = 0 Then
            If DataGridView1.RowCount < 1 Then
                MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If

            ' Cell 11 of the current row holds the SupID that the query below filters on.
            iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)

            strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            strCmd = "Select * from Suppliers WHERE SupID = " & iID
            odaAdapter = New OleDbDataAdapter(strCmd, strCnt)

            objDataset = New DataTable
            odaAdapter.Fill(objDataset)
            ' Rows(0) assumes the ID matched a record; an empty result table makes this index
            ' throw.
            drwRow = objDataset.Rows(0)
            ' Each field is converted late-bound into the text box, so a column holding DBNull
            ' raises a cast error instead of showing an empty box.
            txtSupNam.Text = drwRow("SupNam")
            txtSupAdd.Text = drwRow("SupAdd")
            txtSupPcd.Text = drwRow("SupPcd")
            txtSupTel.Text = drwRow("SupTel")
            txtSupFax.Text = drwRow("SupFax")
            txtSupMail.Text = drwRow("SupMail")
            txtSupWeb.Text = drwRow("SupWeb")
            txtSupCon.Text = drwRow("SupCon")
            txtSupAddCon.Text = drwRow("SupAddCon")
            ' Selects the combo item whose value equals the stored CatID.
            cboCategory.SelectedValue = drwRow("CatID")
            txtSupAvgCos.Text = drwRow("SupAvgCos")
            txtSupRat.Text = drwRow("SupRat")

            ' "EDIT" makes btnSave call UpdateSupplier. With the category locked, the CatID
            ' written back is the one loaded here.
            mMode = "EDIT"
            cboCategory.Enabled = False

            ' Shows the maintenance panel and hides the list and report panels; the notes, export
            ' and attachment panels keep their current state.
            pnlSupMnt.Visible = True
            pnlSupMnt.BringToFront()
            pnlSuppliers.Visible = False
            pnlSupplierReports.Visible = False
        End If

        If e.ColumnIndex = 6 Then
            ' RowIndex of -1 is the header row. Convert.ToString turns Nothing or DBNull into "",
            ' so an empty cell launches nothing.
            If e.RowIndex >= 0 AndAlso Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(6).Value) <> "" Then
                txtBrowser = CStr(DataGridView1.Rows(e.RowIndex).Cells(6).Value)
                ' The mailto: prefix makes the shell open the default mail handler with the
                ' address filled in.
                Process.Start("mailto:" & txtBrowser)
            End If
        End If

        If e.ColumnIndex = 7 Then
            If e.RowIndex >= 0 AndAlso Convert.ToString(DataGridView1.Rows(e.RowIndex).Cells(7).Value) <> "" Then
                txtBrowser = CStr(DataGridView1.Rows(e.RowIndex).Cells(7).Value)
                ' The cell text goes straight to the shell, which opens a web address in the
                ' default browser.
                Call Process.Start(txtBrowser)
            End If
        End If

        If e.ColumnIndex = 10 Then
            If DataGridView1.Rows(e.RowIndex).Cells(3).Value <> "" Then
                txtBrowser = CStr(DataGridView1.Rows(e.RowIndex).Cells(3).Value)
                ' EscapeDataString keeps spaces and ampersands from breaking the query string; for
                ' example "Cake & Co" becomes "Cake%20%26%20Co".
                Call Process.Start("http://www.google.com/search?num=100&hl=en&safe=off&q=" & Uri.EscapeDataString(txtBrowser) & "&btnG=Search&meta=")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Starts a new supplier: clears every maintenance field, sets the average cost to "0", and
    ''' unlocks the category so one can be picked.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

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
        txtSupAvgCos.Text = "0"
        txtSupRat.Text = ""
        ' If no item has the value -1, the combo has no selection, and SelectedValue is Nothing
        ' until the user picks a category.
        cboCategory.SelectedValue = -1
        cboCategory.Enabled = True

        pnlSupMnt.Visible = True
        pnlSupMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub
    ''' <summary>
    ''' Leaves the maintenance panel without saving. Any edits in the text boxes are dropped, and
    ''' the grid is reloaded.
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
    ''' Loads the current grid row's supplier into the maintenance panel for editing. A zero ID in
    ''' cell 11 counts as no selection.
    ''' </summary>
    Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click

        Dim strCnt As String
        Dim strCmd As String
        Dim objDataset As DataTable
        Dim odaAdapter As OleDbDataAdapter
        Dim drwRow As DataRow
        Dim iID As Long

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' This is a late-bound comparison, so an empty cell (Nothing) counts as 0 and shows the
        ' prompt.
        If DataGridView1.CurrentRow.Cells(11).Value <> 0 Then
            iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)

        strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strCmd = "Select * from Suppliers WHERE SupID = " & iID
        odaAdapter = New OleDbDataAdapter(strCmd, strCnt)

        objDataset = New DataTable
        odaAdapter.Fill(objDataset)
        drwRow = objDataset.Rows(0)
        txtSupNam.Text = drwRow("SupNam")
        txtSupAdd.Text = drwRow("SupAdd")
        txtSupPcd.Text = drwRow("SupPcd")
        txtSupTel.Text = drwRow("SupTel")
        txtSupFax.Text = drwRow("SupFax")
        txtSupMail.Text = drwRow("SupMail")
        txtSupWeb.Text = drwRow("SupWeb")
        txtSupCon.Text = drwRow("SupCon")
        txtSupAddCon.Text = drwRow("SupAddCon")
        txtSupAvgCos.Text = drwRow("SupAvgCos")
        txtSupRat.Text = drwRow("SupRat")
        cboCategory.SelectedValue = drwRow("CatID")

        mMode = "EDIT"
        cboCategory.Enabled = False

        pnlSupMnt.Visible = True
        pnlSupMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub
    ''' <summary>
    ''' Saves the maintenance panel by mMode: "ADD" inserts a row and "EDIT" updates one. Any other
    ''' mode does nothing except reset the mode.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If mMode = "ADD" Then
            ' In a late-bound comparison Nothing counts as 0, so this check also catches a combo
            ' with no selection. Only ADD needs the check, because EDIT keeps the category locked.
            If cboCategory.SelectedValue = 0 Then
                MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCategory.Focus()
                Exit Sub
            End If

            ' If AddSupplier throws, the exception leaves this handler before the success message
            ' and the panel switch.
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

        ' Clears the mode on every path, including when neither branch ran.
        mMode = ""

    End Sub
    ''' <summary>
    ''' Inserts a Suppliers row from the maintenance fields, then reads back the highest SupID into
    ''' miSupID.
    ''' </summary>
    Sub AddSupplier()

        Dim strCnt As String
        Dim strCmt As String
        Dim strTxt As String
        Dim strCmd As String
        Dim objDataSet As DataTable
        Dim odadAdapter As OleDbDataAdapter
        Dim odaAdapter As OleDbDataAdapter
        Dim drwRow As DataRow
        Dim cmdAccess As OleDbCommand

        strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strTxt = "SELECT Suppliers.SupID" _
               & " FROM Suppliers" _
               & " WHERE CatID = ?"

        odadAdapter = New OleDbDataAdapter(strTxt, strCnt)
        odadAdapter.SelectCommand.Parameters.AddWithValue("?", cboCategory.SelectedValue)

        objDataSet = New DataTable
        odadAdapter.Fill(objDataSet)
        If objDataSet.Rows.Count <> 0 Then
        End If

        Dim cmdOleDBCommand1 As New OleDbCommand
        Dim objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' OleDb binds "?" placeholders by position, not by name. The value array below must list
        ' the fields in exactly this column order.
        strCmt = "INSERT INTO Suppliers (SupNam, SupAdd, SupPcd, SupTel, SupFax, " _
               & "SupMail, SupWeb, SupCon, SupAddCon, CatID, SupAvgCos, SupRat) VALUES " _
               & "(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        'Add Supplier
        cmdAccess = New OleDbCommand(strCmt, objConnection)
        ' The connection opens before the Try, so the Finally block closes only a connection that
        ' did open.
        objConnection.Open()
        Try

        cmdOleDBCommand1 = New OleDbCommand(strCmt, objConnection)
        ' Text box values go in as strings, and the category goes in as whatever object the
        ' combo's SelectedValue holds. The array order matches the twelve columns in the INSERT.
        For Each objValue As Object In New Object() {txtSupNam.Text, txtSupAdd.Text, txtSupPcd.Text, txtSupTel.Text, txtSupFax.Text, txtSupMail.Text, txtSupWeb.Text, txtSupCon.Text, txtSupAddCon.Text, cboCategory.SelectedValue, txtSupAvgCos.Text, txtSupRat.Text}
            cmdOleDBCommand1.Parameters.AddWithValue("?", objValue)
        Next
        cmdOleDBCommand1.ExecuteNonQuery()
        Finally
        objConnection.Close()
        End Try

        strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Reading the first row of a descending SupID sort takes the highest ID as the new
        ' record's ID. For example, with IDs 1 to 41 present and 42 inserted, miSupID becomes 42.
        ' This works only if IDs grow with each insert.
        strCmd = "Select * from Suppliers Order By SupID DESC;"
        odaAdapter = New OleDbDataAdapter(strCmd, strCnt)
        objDataSet = New DataTable
        odaAdapter.Fill(objDataSet)
        drwRow = objDataSet.Rows(0)
        miSupID = drwRow("SupID")

    End Sub

    ''' <summary>
    ''' Writes all twelve maintenance fields back to the supplier in the grid's current row. The
    ''' grid is hidden while editing, so the current row is still the one that was loaded.
    ''' </summary>
    Sub UpdateSupplier()

        Dim cmdAccess As OleDbCommand
        Dim strCommand As String


        Dim cmdOleDBCommand1 As New OleDbCommand
        Dim objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' The eleven "?" values are bound by position from the array below. The SupID is built
        ' into the SQL text from cell 11 instead of being passed as a parameter.
        strCommand = "Update Suppliers SET SupNam = ?, SupAdd = ?" _
                   & ", SupPcd = ?, SupTel = ?" _
                   & ", SupFax = ?, SupMail = ?" _
                   & ", SupWeb = ?, SupCon = ?" _
                   & ", SupAddCon = ?" _
                   & ", CatID = ?" _
                   & ", SupAvgCos = ?" _
                   & ", SupRat = ?" _
                   & " WHERE SupID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value) & ";"

        cmdAccess = New OleDbCommand(strCommand, objConnection)

        objConnection.Open()
        Try
        cmdOleDBCommand1 = New OleDbCommand(strCommand, objConnection)
        ' The order here must match the SET list above: name, address, postcode, phone, fax, mail,
        ' web, contact, additional contact, category, average cost, rating.
        For Each objValue As Object In New Object() {txtSupNam.Text, txtSupAdd.Text, txtSupPcd.Text, txtSupTel.Text, txtSupFax.Text, txtSupMail.Text, txtSupWeb.Text, txtSupCon.Text, txtSupAddCon.Text, cboCategory.SelectedValue, txtSupAvgCos.Text, txtSupRat.Text}
            cmdOleDBCommand1.Parameters.AddWithValue("?", objValue)
        Next
        cmdOleDBCommand1.ExecuteNonQuery()
        Finally
        objConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Opens the main menu at this form's position and size, then disposes this form.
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
    ''' Returns from the notes panel to the list without saving the notes text. The grid is reloaded
    ''' from DisplayData.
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
    ''' Does the same as btnMainMenu3: places the main menu over this form, then disposes it.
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
    ''' Stores txtNotes in the SupNotes column of the supplier in the current grid row, passing the
    ''' text as the one positional parameter.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim cmdAccess As OleDbCommand
        Dim cmdOleDBCommand1 As New OleDbCommand
        Dim objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim strCommand As String

        strCommand = "Update Suppliers SET SupNotes = ?" _
                   & " WHERE SupID = " & _
                    Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value) & ""

        cmdAccess = New OleDbCommand(strCommand, objConnection)

        objConnection.Open()
        Try
        cmdOleDBCommand1 = New OleDbCommand(strCommand, objConnection)
        cmdOleDBCommand1.Parameters.AddWithValue("?", txtNotes.Text)
        cmdOleDBCommand1.ExecuteNonQuery()
        Finally
        objConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub
    ''' <summary>
    ''' Opens the notes panel for the current supplier. It takes the name and notes from the grid's
    ''' cells instead of querying the database.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click


        Dim iID As Long

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If DataGridView1.CurrentRow.Cells(11).Value <> 0 Then
            iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)

        ' Cell 0 holds the supplier name shown above the notes.
        lblSupNam.Text = DataGridView1.CurrentRow.Cells(0).Value
        ' Cell 13 holds the notes. Convert.ToString shows DBNull as an empty box.
        txtNotes.Text = Convert.ToString(DataGridView1.CurrentRow.Cells(13).Value)

        pnlSupplierNotes.Visible = True
        pnlSupplierNotes.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlExport.Visible = False
        pnlSupplierReports.Visible = False

    End Sub
    ''' <summary>
    ''' Deletes the current supplier after two checks: no Estimates row may reference its SupID, and
    ''' the user must confirm.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        Dim strCnt As String
        Dim strTxt As String
        Dim objDataSet As DataTable
        Dim odaAdapter As OleDbDataAdapter
        Dim cmdAccess As OleDbCommand
        Dim strCommand As String
        Dim iID As Long

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If DataGridView1.CurrentRow.Cells(11).Value <> 0 Then
            iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier you wish to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)


        strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Any single Estimates row with this SupID blocks the delete, and the check runs before
        ' the confirmation prompt.
        strTxt = "SELECT SupID FROM Estimates WHERE SupID = " & iID
        odaAdapter = New OleDbDataAdapter(strTxt, strCnt)

        objDataSet = New DataTable
        odaAdapter.Fill(objDataSet)
        If objDataSet.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  Estimates exist for this supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the Supplier?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim cmdOleDBCommand1 As New OleDbCommand
        Dim objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Jet SQL accepts "DELETE * FROM". The ID comes from cell 11 and has already been checked
        ' as non-zero.
        strCommand = "DELETE * FROM Suppliers WHERE SupID = " & iID

        cmdAccess = New OleDbCommand(strCommand, objConnection)

        objConnection.Open()
        cmdOleDBCommand1 = New OleDbCommand(strCommand, objConnection)
        cmdOleDBCommand1.ExecuteNonQuery()
        objConnection.Close()

        ' Reloads the grid so the deleted row disappears.
        DisplayData()

    End Sub
    ''' <summary>
    ''' Saves the notes first, exactly as btnSaveNotes does, then opens a preview of the notes
    ''' report for the same supplier.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        Dim cmdAccess As OleDbCommand
        Dim cmdOleDBCommand1 As New OleDbCommand
        Dim objConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim strCommand As String

        strCommand = "Update Suppliers SET SupNotes = ?" _
                   & " WHERE SupID = " & _
                    Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value) & ""

        cmdAccess = New OleDbCommand(strCommand, objConnection)

        objConnection.Open()
        Try
        cmdOleDBCommand1 = New OleDbCommand(strCommand, objConnection)
        cmdOleDBCommand1.Parameters.AddWithValue("?", txtNotes.Text)
        cmdOleDBCommand1.ExecuteNonQuery()
        Finally
        objConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)


        Dim iID As Long
        iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)

        Dim frmPreview As frmPreview

        ' The shared gsReportFile and gsFormula are set before frmPreview is created and shown.
        ' For SupID 42 the formula reads "{Suppliers.SupID} = 42".
        gsReportFile = "comsupnot.rpt"
        gsFormula = "{Suppliers.SupID} = " & iID
        frmPreview = New frmPreview
        frmPreview.Show()


    End Sub
    ''' <summary>
    ''' Opens the export panel. It needs at least one supplier row but no particular selection.
    ''' </summary>
    Private Sub btnExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExp.Click

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        pnlExport.Visible = True
        pnlExport.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False

    End Sub
    ''' <summary>
    ''' Opens the attachments panel for the current supplier. It lists that supplier's SupFiles rows
    ''' in grdDocs and clears the entry boxes for a new file.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        Dim strCnt As String
        Dim strTxt As String
        Dim iID As Long
        Dim objDataSet As DataTable
        Dim odaAdapter As OleDbDataAdapter

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If DataGridView1.CurrentRow.Cells(11).Value <> 0 Then
            iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        iID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)

        lblSupNam2.Text = DataGridView1.CurrentRow.Cells(0).Value

        ' Clearing the columns lets the grid rebuild them from the new table instead of keeping
        ' columns from an earlier supplier.
        grdDocs.Columns.Clear()

        strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strTxt = "Select * from SupFiles WHERE SupID = " & iID

        odaAdapter = New OleDbDataAdapter(strTxt, strCnt)
        objDataSet = New DataTable
        odaAdapter.Fill(objDataSet)

        ' With no files, the grid is hidden instead of being bound to an empty table.
        If objDataSet.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = objDataSet
            ' The layout below assumes SupFiles has the key first, then the file name, then the
            ' description.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlExport.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False

        ' Clears the file path and description boxes, so each visit starts a new attachment entry.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

End Class
