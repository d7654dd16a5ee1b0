' Handles the supplier directory form's category, supplier-copy and estimate screens by showing
' one panel and hiding the rest, with the string mMode shared across handlers as the current edit
' state ("AddCat", "ADD", "EDIT", or empty when idle). A new category is inserted into the control
' database, the base database and every client database marked as created, and then the three
' category combo boxes are rebound from the control database. Copying suppliers pairs each ticked
' row of grdSuppliers with each ticked row of grdClients, re-reads the supplier from the control
' database and inserts it into that client's database file. Estimates are listed either all
' together or filtered by a date range, and saving one runs an add or an update according to
' mMode.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Devices
Imports System.Data.OleDb

Partial Public Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves category maintenance for the supplier list and clears mMode so no add is left
    ''' pending.
    ''' </summary>
    Private Sub btnBackCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackCat.Click
        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlCatMnt.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the main menu over the same screen area, then disposes this form; the bounds are
    ''' copied from Me before Dispose, while they can still be read.
    ''' </summary>
    Private Sub btnMainMenu7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu7.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Swaps the Add button for Save and unlocks the text box, so btnSavCat is only reachable after
    ''' this sets mMode to "AddCat".
    ''' </summary>
    Private Sub btnAddCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCat.Click
        btnAddCat.Visible = False
        btnSavCat.Visible = True
        btnSavCat.BringToFront()
        mMode = "AddCat"
        txtCatMnt.Enabled = True
        txtCatMnt.Focus()
        txtCatMnt.Text = ""
    End Sub

    ''' <summary>
    ''' Only an exactly empty string is rejected here, so a name made only of spaces is saved as
    ''' typed.
    ''' </summary>
    Private Sub btnSavCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavCat.Click
        If txtCatMnt.Text = "" Then
            MessageBox.Show("Please enter the new category", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCatMnt.Focus()
            Exit Sub
        End If
        Dim conn As Object
        Dim SQLstring As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim query As OleDb.OleDbCommand
        Dim command1 As New OleDb.OleDbCommand()

        ' First of the three insert targets, the control database. The "?" placeholder is
        ' positional in OLE DB, so the "@CatNam" name is not matched; only the order in which
        ' parameters are added counts.
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        SQLstring = "Insert INTO Category (CatNam)" & " VALUES(?);"
        query = New OleDb.OleDbCommand(SQLstring, conn)
        conn.Open()
        ' command1 is the command that gets executed, on the connection opened just above.
        command1 = New OleDbCommand(SQLstring, conn)
        command1.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
        command1.ExecuteNonQuery()
        conn.Close()
        ' DoEvents lets the form repaint between the separate database writes.
        Application.DoEvents()

        Dim command2 As New OleDb.OleDbCommand()
        ' Second target, the base database, which gets the same category text through a new
        ' connection.
        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsBaseDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        SQLstring = "Insert INTO Category (CatNam)" & " VALUES(?);"
        query = New OleDb.OleDbCommand(SQLstring, conn)
        conn.Open()
        command2 = New OleDbCommand(SQLstring, conn)
        command2.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
        command2.ExecuteNonQuery()
        conn.Close()
        Application.DoEvents()

        ' Need to load all databases whether or not in use at any given time because info needed when new DB starts
        Dim strSource As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Only client databases whose DBCreated flag is 'Y' receive the category; each DBName is
        ' taken as a file name under gsAppPath.
        Dim strSQL As String = "SELECT * FROM ClientDBs WHERE DBCreated = 'Y';"
        Dim dataAdapter As OleDbDataAdapter
        dataAdapter = New OleDbDataAdapter(strSQL, strSource)
        Dim dataTable As DataTable
        dataTable = New DataTable
        dataAdapter.Fill(dataTable)
        Dim dbRow As DataRow
        For Each dbRow In dataTable.Rows
            ' For example, a DBName of "a.mdb" is opened as gsAppPath & "\a.mdb". No transaction
            ' spans the files, so if one insert throws, the rows already written to earlier files
            ' stay in place.
            Dim strNam As String = dbRow.Item("DBName").ToString ' connect to next DB
            Dim strSource2 As String = gsAppPath & "\" & strNam
            Dim command3 As New OleDb.OleDbCommand()
            conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strSource2 & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            SQLstring = "Insert INTO Category (CatNam)" & " VALUES(?);"
            query = New OleDb.OleDbCommand(SQLstring, conn)
            conn.Open()
            command3 = New OleDbCommand(SQLstring, conn)
            command3.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
            command3.ExecuteNonQuery()
            conn.Close()
            Application.DoEvents()

        Next

        ' Reached only after every insert has succeeded; it returns to the supplier list and
        ' clears mMode.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlCatMnt.Visible = False
        mMode = ""

        Dim cn As String
        Dim sql As String

        ' The combo lists are reloaded from the control database alone and sorted by name, so the
        ' new category appears in alphabetical position.
        cn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Load Category Combo boxes
        sql = "SELECT CatID, CatNam" & " FROM Category ORDER BY CatNam;"
        adapter = New OleDb.OleDbDataAdapter(sql, cn)
        Dim table1 As DataTable = New DataTable()
        adapter.Fill(table1)
        ' cboCategory is bound to table1 and the other two to their own copies, so each combo has
        ' its own currency manager on this form. Moving the position in one leaves the others.
        cboCategory.DataSource = table1
        cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        ' -1 is looked up as a CatID in the bound table, so unless a row has that ID the combo is
        ' left with no selection.
        cboCategory.SelectedValue = -1

        cboCategory2.DataSource = table1.Copy()
        cboCategory2.DisplayMember = "CatNam"
        cboCategory2.ValueMember = "CatID"
        cboCategory2.SelectedValue = -1

        cboCategory3.DataSource = table1.Copy()
        cboCategory3.DisplayMember = "CatNam"
        cboCategory3.ValueMember = "CatID"
        cboCategory3.SelectedValue = -1
    End Sub

    ''' <summary>
    ''' Opens category maintenance in a view-only state, with the text box locked and Add showing,
    ''' until btnAddCat is pressed.
    ''' </summary>
    Private Sub btnCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategory.Click
        txtCatMnt.Enabled = False
        btnAddCat.Visible = True
        btnSavCat.Visible = False
        pnlCatMnt.Visible = True
        pnlCatMnt.BringToFront()
        pnlSuppliers.Visible = False
        txtCatMnt.Text = ""
    End Sub

    ''' <summary>
    ''' Formats only column 14 of DataGridView1. A non-numeric value, including Nothing or DBNull,
    ''' is first replaced by "0.00", which then compares equal to 0 and stays "0.00". Any other
    ''' value goes through FormatNumber with two decimals, so 1234.5 becomes "1,234.50" under the
    ''' culture's default grouping.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If e.ColumnIndex = 14 Then
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"
            End If
            If Not e.Value Is Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                e.Value = (FormatNumber(e.Value, 2))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the copy screen and returns to the supplier list, then calls DisplayData once the
    ''' panels are reset.
    ''' </summary>
    Private Sub btnBack6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack6.Click
        mMode = ""
        pnlCopySup.Visible = False
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Same hand-back to the main menu as btnMainMenu7.
    ''' </summary>
    Private Sub btnMainMenu8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu8.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The columns are cleared first so that a repeat call rebuilds from the bound table and does
    ''' not add a second Copy column.
    ''' </summary>
    Sub FillSupplierGrid()   ' Build grid to display supplier data
        grdSuppliers.Columns.Clear()

        Dim SQLstring2 As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim cn1 As String

        cn1 = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Load suppliers into grid
        SQLstring2 = "SELECT SupID, CatID, SupNam, SupAdd, SupPcd, SupTel, SupCon " & " FROM Suppliers ORDER BY SupNam;"

        adapter = New OleDb.OleDbDataAdapter(SQLstring2, cn1)
        Dim table2 As DataTable = New DataTable()
        adapter.Fill(table2)
        grdSuppliers.DataSource = table2
        grdSuppliers.Font = New Font("Arial", 10)

        ' Indexes 0 to 6 follow the SELECT list order here, because they are set before the Copy
        ' column is inserted.
        grdSuppliers.Columns(0).Visible = False
        grdSuppliers.Columns(1).Visible = False

        grdSuppliers.Columns(0).HeaderText = "SupID"
        grdSuppliers.Columns(1).HeaderText = "CatID"
        grdSuppliers.Columns(2).HeaderText = "Name"
        grdSuppliers.Columns(3).HeaderText = "Address"
        grdSuppliers.Columns(4).HeaderText = "Postcode"
        grdSuppliers.Columns(5).HeaderText = "Tel No."
        grdSuppliers.Columns(6).HeaderText = "Main contact"

        grdSuppliers.Columns(2).Width = 180
        grdSuppliers.Columns(3).Width = 180
        grdSuppliers.Columns(4).Width = 80
        grdSuppliers.Columns(5).Width = 80
        grdSuppliers.Columns(6).Width = 155

        grdSuppliers.Columns(0).ReadOnly = True
        grdSuppliers.Columns(1).ReadOnly = True
        grdSuppliers.Columns(2).ReadOnly = True
        grdSuppliers.Columns(3).ReadOnly = True
        grdSuppliers.Columns(4).ReadOnly = True
        grdSuppliers.Columns(5).ReadOnly = True
        grdSuppliers.Columns(6).ReadOnly = True
        grdSuppliers.Enabled = True
        ' Address text wraps in its cells; since the Address column is 180 wide, longer addresses
        ' take more lines.
        grdSuppliers.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' Inserted first, the Copy column is at index 0 and the bound columns move up by one.
        Dim cCopy As New DataGridViewCheckBoxColumn()
        cCopy.HeaderText = "Copy"
        cCopy.Width = 80
        grdSuppliers.Columns.Insert(0, cCopy)

        ' Every bound column is already marked read-only and keeps that setting, so lifting the
        ' grid-level lock leaves only the Copy check box editable.
        grdSuppliers.ReadOnly = False

    End Sub

    ''' <summary>
    ''' n tracks the row index alongside the For Each so that cells can be read by position. After
    ''' the Copy column shift, cell 1 is SupID, cell 2 is CatID and cell 3 is the supplier name.
    ''' </summary>
    Private Sub btnCopySup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopySup.Click
        Dim n As Decimal = 0
        Dim i As Long
        Dim lngCopySupID As Long
        Dim strClient As String
        Dim strSupp As String
        For Each objRow As DataGridViewRow In grdSuppliers.Rows
            ' Only rows whose Copy box is ticked go on, and a row with a blank supplier name is
            ' skipped.
            If grdSuppliers.Rows(CInt(n)).Cells(0).Value = True Then
                If Not Convert.IsDBNull(grdSuppliers.Rows(CInt(n)).Cells(0).Value) Then
                    strSupp = grdSuppliers.Rows(CInt(n)).Cells(3).Value
                    If strSupp <> "" Then
                        lngCopySupID = grdSuppliers.Rows(CInt(n)).Cells(1).Value
                        i = grdSuppliers.Rows(CInt(n)).Cells(2).Value
                        Dim j As Decimal = 0
                        ' Inner loop over grdClients, indexed by j in the same way; cell 0 is its
                        ' tick box and cell 2 is used as a database file name under gsAppPath.
                        For Each objRow2 As DataGridViewRow In grdClients.Rows
                            If grdClients.Rows(CInt(j)).Cells(0).Value = True Then
                                If Not Convert.IsDBNull(grdClients.Rows(CInt(j)).Cells(0).Value) Then
                                    strClient = grdClients.Rows(CInt(j)).Cells(2).Value
                                    If strClient <> "" Then
                                        Dim strSource3 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
                                        ' Load supplier records
                                        Dim strSQL As String = "Select * from Suppliers WHERE SupID = " & lngCopySupID
                                        Dim dataAdapter4 As OleDbDataAdapter
                                        dataAdapter4 = New OleDbDataAdapter(strSQL, strSource3)
                                        Dim dataTable4 As DataTable
                                        dataTable4 = New DataTable
                                        dataAdapter4.Fill(dataTable4)
                                        Dim SelectedRows4 As DataRow = dataTable4.Rows(0)
                                        Dim strSource2 As String = gsAppPath & "\" & strClient
                                        Dim command9 As New OleDb.OleDbCommand()
                                        Dim conn As Object
                                        Dim strInsert As String
                                        conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strSource2 & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
                                        ' SupID is not in the insert list. CatID is the value
                                        ' taken from the grid row, copied unchanged rather than
                                        ' looked up by category name in the target database.
                                        strInsert = "INSERT INTO Suppliers (SupNam, SupAdd, SupPcd, SupTel, SupFax, SupMail, SupWeb, SupCon, SupAddCon, CatID) " & _
                                        "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                                        Dim query As OleDb.OleDbCommand = New OleDbCommand(strInsert, conn)
                                        conn.Open()
                                        command9 = New OleDbCommand(strInsert, conn)
                                        ' ToString turns a DBNull field into an empty string, so
                                        ' null columns are written as empty text.
                                        command9.Parameters.AddWithValue("@SupNam", SelectedRows4.Item("SupNam").ToString)
                                        command9.Parameters.AddWithValue("@SupAdd", SelectedRows4.Item("SupAdd").ToString)
                                        command9.Parameters.AddWithValue("@SupPcd", SelectedRows4.Item("SupPcd").ToString)
                                        command9.Parameters.AddWithValue("@SupTel", SelectedRows4.Item("SupTel").ToString)
                                        command9.Parameters.AddWithValue("@SupFax", SelectedRows4.Item("SupFax").ToString)
                                        command9.Parameters.AddWithValue("@SupMail", SelectedRows4.Item("SupMail").ToString)
                                        command9.Parameters.AddWithValue("@SupWeb", SelectedRows4.Item("SupWeb").ToString)
                                        command9.Parameters.AddWithValue("@SupCon", SelectedRows4.Item("SupCon").ToString)
                                        command9.Parameters.AddWithValue("@SupAddCon", SelectedRows4.Item("SupAddCon").ToString)
                                        command9.Parameters.AddWithValue("@CatID", i)
                                        command9.ExecuteNonQuery()
                                        conn.Close()
                                        Application.DoEvents()
                                    End If
                                End If
                            End If
                            j += 1
                        Next objRow2
                    End If
                End If
            End If
            n += 1
        Next objRow
        ' This message appears even when no supplier or client was ticked and nothing was
        ' inserted.
        MessageBox.Show("Suppliers copied successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Binds the supplier picker, unsorted, from the control database, then builds the estimate
    ''' grid and shows the estimates panel.
    ''' </summary>
    Private Sub btnEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEstimate.Click
        Dim SQLstring As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim cn As String
        Dim table As DataTable

        cn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        SQLstring = "SELECT SupID, SupNam FROM Suppliers;"

        adapter = New OleDb.OleDbDataAdapter(SQLstring, cn)
        table = New DataTable()
        adapter.Fill(table)
        cboSupNam.DataSource = table
        cboSupNam.DisplayMember = "SupNam"
        cboSupNam.ValueMember = "SupID"
        cboSupNam.SelectedValue = -1

        FillEstimateGrid()
        pnlSupEst.Visible = True
        pnlSupEst.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False
        grdSupEst.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds grdSupEst from Estimates joined to Suppliers, sorted by supplier name and then
    ''' date; callers run it again after a save so the grid reflects the current filter.
    ''' </summary>
    Sub FillEstimateGrid() ' Build grid to display supplier data
        grdSupEst.Columns.Clear()
        Dim SQLstring2 As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim cn1 As String

        cn1 = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Load suppliers into grid
        SQLstring2 = "SELECT Estimates.EstID, Suppliers.SupNam, Estimates.CatNam, Estimates.EstVal, Estimates.EstDat, Estimates.EstNotes " & _
        "FROM Estimates INNER JOIN Suppliers ON Estimates.SupID = Suppliers.SupID ORDER BY SupNam, EstDat;"

        ' optAllInv selects the unfiltered list; otherwise the two date pickers bound an inclusive
        ' Between range.
        If optAllInv.Checked = True Then
            SQLstring2 = "SELECT Estimates.EstID, Suppliers.SupNam, Estimates.CatNam, Estimates.EstVal, Estimates.EstDat, Estimates.EstNotes " & _
                                        "FROM Estimates INNER JOIN Suppliers ON Estimates.SupID = Suppliers.SupID ORDER BY SupNam, EstDat;"
        Else
            Dim strFromDate As String = Strings.Left(datInvFromDat.Value.ToString, 10)
            If Mid(strFromDate, 9, 1) = " " Then
                strFromDate = Strings.Left(strFromDate, 8)
            End If
            Dim strToDate As String = Strings.Left(datInvToDat.Value.ToString, 10)
            If Mid(strToDate, 9, 1) = " " Then
                strToDate = Strings.Left(strToDate, 8)
            End If
            ' Jet reads # literals as month/day/year. The escaped slash keeps a literal "/"
            ' whatever the culture's date separator is, so month 3, day 5 becomes 03/05/ followed
            ' by the year. The format drops the picker's time of day.
            SQLstring2 = "SELECT Estimates.EstID, Suppliers.SupNam, Estimates.CatNam, Estimates.EstVal, Estimates.EstDat, Estimates.EstNotes " & _
                "FROM Estimates INNER JOIN Suppliers ON Estimates.SupID = Suppliers.SupID  WHERE " & _
            "(((Estimates.EstDat) Between #" & Format(datInvFromDat.Value, "MM\/dd\/yyyy") & "# AND #" & Format(datInvToDat.Value, "MM\/dd\/yyyy") & "#)) ORDER BY SupNam, EstDat;"
        End If

        adapter = New OleDb.OleDbDataAdapter(SQLstring2, cn1)
        Dim table2 As DataTable = New DataTable()
        adapter.Fill(table2)
        grdSupEst.DataSource = table2
        grdSupEst.Font = New Font("Arial", 10)

        ' Column indexes follow the SELECT list, so column 0 is EstID and is hidden.
        grdSupEst.Columns(0).Visible = False

        grdSupEst.Columns(0).HeaderText = "EstID"
        grdSupEst.Columns(1).HeaderText = "Supplier"
        grdSupEst.Columns(2).HeaderText = "Category"
        grdSupEst.Columns(3).HeaderText = "Value"
        grdSupEst.Columns(4).HeaderText = "Estimate Date"
        grdSupEst.Columns(5).HeaderText = "Notes"

        grdSupEst.Columns(1).Width = 200
        grdSupEst.Columns(2).Width = 140
        grdSupEst.Columns(3).Width = 140
        grdSupEst.Columns(4).Width = 140
        grdSupEst.Columns(5).Width = 277

        grdSupEst.Columns(0).ReadOnly = True
        grdSupEst.Columns(1).ReadOnly = True
        grdSupEst.Columns(2).ReadOnly = True
        grdSupEst.Columns(3).ReadOnly = True

        grdSupEst.Columns(4).ReadOnly = True
        grdSupEst.Columns(5).ReadOnly = True

        grdSupEst.Enabled = True
        ' Every bound column stays read-only, so clearing the grid-level lock does not make any
        ' estimate editable in place.
        grdSupEst.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Same hand-back to the main menu as the other main-menu buttons.
    ''' </summary>
    Private Sub btnMainMeun9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMeun9.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves the estimates screen for the supplier list, hiding the copy panel as well, and calls
    ''' DisplayData after the panels are reset.
    ''' </summary>
    Private Sub btnBack7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack7.Click
        mMode = ""
        pnlCopySup.Visible = False
        pnlSupEst.Visible = False
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Switches from the estimate list to the estimate report options.
    ''' </summary>
    Private Sub btnEstRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEstRep.Click
        mMode = ""
        pnlSupEst.Visible = False
        pnlEstReports.Visible = True
        pnlEstReports.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
    End Sub

    Private Sub btnMainMenu10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu10.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns from the estimate report options to the estimate list.
    ''' </summary>
    Private Sub btnBack8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack8.Click
        mMode = ""
        pnlEstReports.Visible = False
        pnlSupEst.Visible = True
        pnlSupEst.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
    End Sub

    ''' <summary>
    ''' Acts only when radAllEst is ticked; gsReportFile and gsFormula are set before frmPreview is
    ''' created, and with any other option the button does nothing.
    ''' </summary>
    Private Sub btnPrintEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintEst.Click
        If radAllEst.Checked = True Then
            gsReportFile = "allest.rpt"
            gsFormula = ""
            Dim frmPreviewReport As New frmPreview
            frmPreviewReport.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same hand-back to the main menu as the other main-menu buttons.
    ''' </summary>
    Private Sub btnMainMenu11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu11.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves estimate maintenance for the estimate list without saving.
    ''' </summary>
    Private Sub btnBack9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack9.Click
        mMode = ""
        pnlEstMnt.Visible = False
        pnlSupEst.Visible = True
        pnlSupEst.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
    End Sub

    ''' <summary>
    ''' mMode decides the action: "ADD" validates and inserts, "EDIT" updates, and any other value
    ''' saves nothing. Each branch shows the success message only after its call returns, then
    ''' refreshes the grid.
    ''' </summary>
    Private Sub btnSavEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavEst.Click
        If mMode = "ADD" Then
            ' SelectedValue is an Object, so an empty selection (Nothing) also compares equal to 0
            ' and is rejected along with a zero ID.
            If cboCategory2.SelectedValue = 0 Then
                MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCategory2.Focus()
                Exit Sub
            End If
            If cboSupNam.SelectedValue = 0 Then
                MessageBox.Show("A supplier must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboSupNam.Focus()
                Exit Sub
            End If
            AddSupplierEstimate()
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)
            mMode = ""
            pnlSupEst.Visible = True
            pnlSupEst.BringToFront()
            pnlEstMnt.Visible = False
            pnlSupMnt.Visible = False
            pnlSupplierReports.Visible = False
            FillEstimateGrid()
        ElseIf mMode = "EDIT" Then
            UpdateSupplierEstimate()
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)
            mMode = ""
            pnlSupEst.Visible = True
            pnlSupEst.BringToFront()
            pnlEstMnt.Visible = False
            pnlSupMnt.Visible = False
            pnlSupplierReports.Visible = False
            FillEstimateGrid()
        End If
        ' Clears mMode on every path, including when neither branch ran.
        mMode = ""
    End Sub

End Class
