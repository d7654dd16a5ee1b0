' Handles three areas of the main menu form: a list of client documents kept as paths in the
' ClientFiles table, the invoices and expenses logging panel, and loading the user's own details.
' A document path reaches the path box from the file dialog or a grid click, and from there it is
' opened with its associated program or removed from the table. The logging panel loads both
' tables into grids through GetInvExpGridData. The Update and Save buttons switch it between a
' read-only view and an edit mode, and saving rewrites each table from its grid. Totals and
' profit/loss labels are first filled from SQL sums, then recomputed from grid cells as value
' cells are formatted. The print buttons set shared report globals and open a preview form.
Option Strict Off
Option Explicit On 
Imports System.Data.Oledb
Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "Inv" or "Exp" depending on which grid last got focus, and is empty until either grid
    ''' has had focus; btnDeleteLine_Click uses it to pick a grid.
    ''' </summary>
    Public msInvExp As String

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grdInv As System.Windows.Forms.DataGridView
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents grdExp As System.Windows.Forms.DataGridView
    Friend WithEvents lblProLos As System.Windows.Forms.Label
    Friend WithEvents lblTotExp As System.Windows.Forms.Label
    Friend WithEvents lblTotInv As System.Windows.Forms.Label
    Friend WithEvents btnSaveInvExp As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLine As System.Windows.Forms.Button
    Friend WithEvents btnPrtExp As System.Windows.Forms.Button
    Friend WithEvents btnPrtInv As System.Windows.Forms.Button

    ''' <summary>
    ''' Removes the ClientFiles row for the path in the box after a Yes/No confirmation, then
    ''' reloads the documents grid from the table.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim filesTable As DataTable
        Dim adapter As OleDb.OleDbDataAdapter
        Dim command As OleDb.OleDbCommand
        Dim sqlCmd As String
        Dim dbCon As Object
        Dim dbAdapter As New OleDb.OleDbCommand
        Dim dbConStr As String
        dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Only the table row is deleted; the file on disk is not touched. Every row whose FilePath
        ' equals the box text is removed.
        sqlCmd = "DELETE * FROM ClientFiles WHERE FilePath = ?"
        command = New OleDbCommand(sqlCmd, dbCon)
        dbCon.Open()
        dbAdapter = New OleDbCommand(sqlCmd, dbCon)
        ' Jet OLE DB parameters bind by position to the ? marks, so the name given here is only a
        ' label.
        dbAdapter.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        dbAdapter.ExecuteNonQuery()
        dbCon.Close()

        ' Columns are cleared before rebinding so the grid rebuilds its columns from the fresh
        ' table.
        grdDocs.Columns.Clear()
        dbConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sqlCmd = "Select * from ClientFiles"
        adapter = New OleDbDataAdapter(sqlCmd, dbConStr)
        filesTable = New DataTable
        adapter.Fill(filesTable)
        ' When the table is empty the grid is hidden instead, which also avoids indexing columns
        ' that would not exist.
        If filesTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = filesTable
            ' Column 0 is hidden, column 1 holds the stored path and column 2 the description;
            ' grdDocs_CellClick reads the same positions.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        ' Both boxes are cleared so the removed path cannot be viewed or deleted again by
        ' accident.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The path is checked on disk because a stored ClientFiles row can outlive the file it
        ' points to.
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Process.Start with a file path opens it in the program Windows associates with its
        ' extension.
        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        ' Copies the clicked row's path and description into the boxes that the view and delete
        ' buttons read.
        txtFilePath.Text = grdDocs.CurrentRow.Cells(1).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(2).Value
    End Sub

    ''' <summary>
    ''' Opens the logging panel in read-only view; editing starts only through btnUpdate_Click.
    ''' </summary>
    Private Sub lblExpInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExpInv.Click

        Me.Text = "Confetti and Cake Professional - Expenses & Invoices Logging"
        ' Data is loaded before the panel is shown so the grids and total labels are filled when
        ' it appears.
        GetInvExpGridData()
        pnlExpInv.Visible = True
        pnlExpInv.BringToFront()
        pnlMain.Visible = False
        btnUpdate.Visible = True
        btnSaveInvExp.Visible = False
        btnDeleteLine.Visible = False
        btnBack.Visible = True
        grdInv.ReadOnly = True
        grdExp.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Returns to the main panel; the title is reset because lblExpInv_Click changed it.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Me.Text = "Confetti and Cake Professional - Main Menu"
        pnlMain.Visible = True
        pnlMain.BringToFront()
        pnlExpInv.Visible = False

    End Sub

    ''' <summary>
    ''' Writes both grids back to the database, reloads them and returns the panel to read-only
    ''' view.
    ''' </summary>
    Private Sub btnSaveInvExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInvExp.Click

        ' Each save commits its own transaction, so if the expenses save throws, the invoices are
        ' already committed and the reload and button changes below do not run.
        SaveInvData()
        SaveExpData()
        GetInvExpGridData()
        btnUpdate.Visible = True
        btnSaveInvExp.Visible = False
        btnDeleteLine.Visible = False
        btnBack.Visible = True
        grdInv.ReadOnly = True
        grdExp.ReadOnly = True
        btnPrtInv.Visible = True
        btnPrtExp.Visible = True

    End Sub
    ''' <summary>
    ''' Loads the Invoices and Expenses tables into their grids and sets the three labels from SQL
    ''' sums.
    ''' </summary>
    Public Sub GetInvExpGridData()

        grdInv.Columns.Clear()
        Dim dbConStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim sqlCmd As String = "Select * from Invoices"
        Dim adapter As New OleDbDataAdapter(sqlCmd, dbConStr)
        Dim invTable As New DataTable
        adapter.Fill(invTable)

        grdInv.Visible = True
        grdInv.DataSource = invTable
        ' Both grids share the layout Date, Value, Notes in columns 1 to 3, with column 0 hidden;
        ' the save methods and TotalColumn read values from column 2 by position.
        grdInv.Columns(0).Visible = False
        grdInv.Columns(1).HeaderText = "Date"
        grdInv.Columns(2).HeaderText = "Value"
        grdInv.Columns(3).HeaderText = "Notes"
        grdInv.Font = New System.Drawing.Font("Arial", 10)
        grdInv.Columns(2).DefaultCellStyle.Format = "N0"
        grdInv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdInv.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdInv.Columns(1).Width = 90
        grdInv.Columns(2).Width = 80
        grdInv.ReadOnly = True
        ' Rows are shown sorted by the date column; the save methods re-sort by column 0 before
        ' writing.
        grdInv.Sort(grdInv.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        ' SUM over an empty table still returns one row, but its value is NULL, which is why
        ' DBNull is checked and mapped to zero.
        sqlCmd = "SELECT sum(InvExpVal) as wkTotInv FROM Invoices"
        Dim adapter1 As New OleDbDataAdapter(sqlCmd, dbConStr)
        Dim dataSet1 As New DataTable
        adapter1.Fill(dataSet1)
        Dim wkTotExp, wkTotInv As Decimal
        If dataSet1.Rows.Count <> 0 Then
            Dim sumRow As DataRow
            sumRow = dataSet1.Rows(0)
            If Convert.IsDBNull(sumRow(0)) Then
                wkTotInv = 0.0
            Else
                wkTotInv = sumRow(0)
            End If
        End If
        lblTotInv.Text = "Total Invoices Value: " & FormatNumber(wkTotInv, 2)

        grdExp.Columns.Clear()
        dbConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sqlCmd = "Select * from Expenses"
        Dim adapter2 As New OleDbDataAdapter(sqlCmd, dbConStr)
        Dim dataSet2 As New DataTable
        adapter2.Fill(dataSet2)

        grdExp.Visible = True
        grdExp.DataSource = dataSet2
        grdExp.Columns(0).Visible = False
        grdExp.Columns(1).HeaderText = "Date"
        grdExp.Columns(2).HeaderText = "Value"
        grdExp.Columns(3).HeaderText = "Notes"
        grdExp.Font = New System.Drawing.Font("Arial", 10)
        grdExp.Columns(2).DefaultCellStyle.Format = "N0"
        grdExp.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdExp.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdExp.Columns(1).Width = 90
        grdExp.Columns(2).Width = 80
        grdExp.ReadOnly = True
        grdExp.Sort(grdExp.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        sqlCmd = "SELECT sum(InvExpVal) as wkTotExp FROM Expenses"
        Dim adapter3 As New OleDbDataAdapter(sqlCmd, dbConStr)
        Dim dataSet3 As New DataTable
        adapter3.Fill(dataSet3)
        If dataSet3.Rows.Count <> 0 Then
            Dim sumRow As DataRow
            sumRow = dataSet3.Rows(0)
            If Convert.IsDBNull(sumRow(0)) Then
                wkTotExp = 0.0
            Else
                wkTotExp = sumRow(0)
            End If
        End If
        lblTotExp.Text = "Total Expenses Value: " & FormatNumber(wkTotExp, 2)

        ' For example, invoices totalling 1500 and expenses totalling 400 show "Profit/Loss:
        ' 1,100.00"; a negative result means expenses exceed invoices.
        lblProLos.Text = "Profit/Loss: " & FormatNumber(wkTotInv - wkTotExp, 2)

    End Sub
    ''' <summary>
    ''' Replaces the whole Invoices table with the rows currently in grdInv. The delete and every
    ''' insert run in one transaction on dbCon, so the table changes only if the commit is reached.
    ''' </summary>
    Public Sub SaveInvData()

        Dim dbCon As Object
        Dim dbAdapter As New OleDb.OleDbCommand
        Dim dbCommand As OleDb.OleDbCommand
        Dim command1 As OleDb.OleDbCommand
        Dim dbCon1 As Object
        Dim sqlCmd As String
        Dim wkRow As Decimal
        Dim wkDesc, wkDat, wkNotes As String
        Dim wkDate As Date
        Dim wkVal As Double

        dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        wkRow = 0
        ' All existing rows are removed first; rows removed from the grid by btnDeleteLine_Click
        ' are dropped from the database this way.
        sqlCmd = "DELETE * FROM(Invoices)"
        command1 = New OleDbCommand(sqlCmd, dbCon)
        dbCon.Open()
        Dim oTrans As OleDbTransaction = dbCon.BeginTransaction()
        Try
        dbAdapter = New OleDbCommand(sqlCmd, dbCon, oTrans)
        dbAdapter.ExecuteNonQuery()

        wkRow = 0
        Dim dbCommand1 As New OleDb.OleDbCommand
        dbCon1 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Sorting by column 0 sets the order in which rows are written back.
        grdInv.Sort(grdInv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ' The loop variable is not read; the same row is reached through the wkRow index, which
        ' advances once per pass.
        For Each row As DataGridViewRow In grdInv.Rows
            wkDesc = Convert.ToString(grdInv.Rows(CInt(wkRow)).Cells(2).Value)
            wkNotes = Convert.ToString(grdInv.Rows(CInt(wkRow)).Cells(3).Value)
            wkDat = grdInv.Rows(CInt(wkRow)).Cells(1).Value
            wkNotes = Convert.ToString(grdInv.Rows(CInt(wkRow)).Cells(3).Value)
            If wkNotes = Nothing Then
                wkNotes = ""
            End If
            If Convert.IsDBNull(grdInv.Rows(CInt(wkRow)).Cells(2).Value) Then
                wkVal = 0.0
            Else
                wkVal = grdInv.Rows(CInt(wkRow)).Cells(2).Value
            End If

            ' A row is written when it has a non-zero value or a date text. A row with value 0 and
            ' no date, such as a blank new row, is skipped.
            If wkVal <> 0.0 Or wkDat <> "" Then
                ' A date text that cannot be converted throws here, and the delete above is rolled
                ' back with the rows already written.
                wkDate = Convert.ToDateTime(wkDat)
                sqlCmd = "INSERT INTO Invoices (InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, ?);"
                dbCommand = New OleDbCommand(sqlCmd, dbCon1)
                dbCon1.Open()
                ' Inserts go through dbCon inside oTrans. The stored date is the grid text in
                ' wkDat; wkDate serves only to make an unparseable date throw.
                dbCommand1 = New OleDbCommand(sqlCmd, dbCon, oTrans)
                dbCommand1.Parameters.AddWithValue("@InvExpDat", wkDat)
                dbCommand1.Parameters.AddWithValue("@InvExpVal", wkVal)
                dbCommand1.Parameters.AddWithValue("@InvExpNot", wkNotes)
                dbCommand1.ExecuteNonQuery()
                dbCon1.Close()
            End If

            wkRow = wkRow + 1
        Next
        ' The commit comes after every row is written, so a failure partway leaves the previous
        ' contents.
        oTrans.Commit()
        Finally
        ' Closing the connection in Finally runs whether or not the commit was reached.
        dbCon.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same steps as SaveInvData, applied to the Expenses table and grdExp: delete all rows,
    ''' re-insert the kept grid rows in one transaction, then commit.
    ''' </summary>
    Public Sub SaveExpData()

        Dim dbCon As Object
        Dim dbAdapter As New OleDb.OleDbCommand
        Dim dbCommand As OleDb.OleDbCommand
        Dim command1 As OleDb.OleDbCommand
        Dim dbCon1 As Object
        Dim sqlCmd As String
        Dim wkRow As Decimal
        Dim wkDesc, wkDat, wkNotes As String
        Dim wkDate As Date
        Dim wkVal As Double

        dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        wkRow = 0
        sqlCmd = "DELETE * FROM(Expenses)"
        command1 = New OleDbCommand(sqlCmd, dbCon)
        dbCon.Open()
        Dim oTrans As OleDbTransaction = dbCon.BeginTransaction()
        Try
        dbAdapter = New OleDbCommand(sqlCmd, dbCon, oTrans)
        dbAdapter.ExecuteNonQuery()

        wkRow = 0
        Dim dbCommand1 As New OleDb.OleDbCommand
        dbCon1 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Rows are written in column 0 order, as in SaveInvData.
        grdExp.Sort(grdExp.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        For Each row As DataGridViewRow In grdExp.Rows
            wkDesc = Convert.ToString(grdExp.Rows(CInt(wkRow)).Cells(2).Value)
            wkNotes = Convert.ToString(grdExp.Rows(CInt(wkRow)).Cells(3).Value)
            wkDat = grdExp.Rows(CInt(wkRow)).Cells(1).Value
            wkNotes = Convert.ToString(grdExp.Rows(CInt(wkRow)).Cells(3).Value)
            If wkNotes = Nothing Then
                wkNotes = ""
            End If
            If Convert.IsDBNull(grdExp.Rows(CInt(wkRow)).Cells(2).Value) Then
                wkVal = 0.0
            Else
                wkVal = grdExp.Rows(CInt(wkRow)).Cells(2).Value
            End If

            ' Rows with a zero value and an empty date are skipped. A date that cannot be
            ' converted throws, and the table is left as it was.
            If wkVal <> 0.0 Or wkDat <> "" Then
                wkDate = Convert.ToDateTime(wkDat)
                sqlCmd = "INSERT INTO Expenses (InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, ?);"
                dbCommand = New OleDbCommand(sqlCmd, dbCon1)
                dbCon1.Open()
                dbCommand1 = New OleDbCommand(sqlCmd, dbCon, oTrans)
                dbCommand1.Parameters.AddWithValue("@InvExpDat", wkDat)
                dbCommand1.Parameters.AddWithValue("@InvExpVal", wkVal)
                dbCommand1.Parameters.AddWithValue("@InvExpNot", wkNotes)
                dbCommand1.ExecuteNonQuery()
                dbCon1.Close()
            End If

            wkRow = wkRow + 1
        Next
        ' Nothing reaches the table unless every row was written without an exception.
        oTrans.Commit()
        Finally
        dbCon.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Formats the invoice Value column to two decimals for display, and refreshes the total labels
    ''' from the grid cells.
    ''' </summary>
    Private Sub grdInv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdInv.CellFormatting

        If (e.ColumnIndex = 2) Then
            ' A non-numeric or empty value is shown as "0.00". With Option Strict Off the "0.00"
            ' text then compares equal to 0 below, so it takes the zero branch.
            If Not IsNumeric(e.Value) Then
                e.Value = ("0.00")
            End If
            If e.Value IsNot Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                ' Totals are recomputed only when a non-zero value is formatted, so the labels
                ' follow edits in the grid, not the database sums.
                e.Value = FormatNumber(e.Value, 2)
                If grdInv.Rows.Count > 0 Then
                    TotalColumn()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sums column 2 of both grids and rewrites the three labels. Cells that are not numeric are
    ''' skipped, so a grid of 250, "abc" and 100 totals 350.00.
    ''' </summary>
    Public Sub TotalColumn()
        Dim wkRows, wkInvVal, wkExpVal As Decimal
        Dim wkCellValue As Decimal
        Dim wkDocDets As DataGridViewRow

        wkInvVal = 0.0
        wkExpVal = 0.0
        wkRows = 0.0
        For Each wkDocDets In grdInv.Rows
            If IsNumeric(grdInv.Rows(CInt(wkRows)).Cells(2).Value) Then
                wkCellValue = Convert.ToDecimal(grdInv.Rows(CInt(wkRows)).Cells(2).Value)
                wkInvVal = wkInvVal + wkCellValue
            End If
            wkRows = wkRows + 1
        Next
        wkRows = 0.0
        ' Both grids are summed on every call, so formatting in either grid refreshes all three
        ' labels.
        For Each wkDocDets In grdExp.Rows
            If IsNumeric(grdExp.Rows(CInt(wkRows)).Cells(2).Value) Then
                wkCellValue = Convert.ToDecimal(grdExp.Rows(CInt(wkRows)).Cells(2).Value)
                wkExpVal = wkExpVal + wkCellValue
            End If
            wkRows = wkRows + 1
        Next
        lblTotInv.Text = "Total Invoices Value: " & FormatNumber(wkInvVal, 2)
        lblTotExp.Text = "Total Expenses Value: " & FormatNumber(wkExpVal, 2)

        ' Profit/loss is invoices minus expenses, as in GetInvExpGridData.
        lblProLos.Text = "Profit/Loss: " & FormatNumber(wkInvVal - wkExpVal, 2)

    End Sub

    ''' <summary>
    ''' Same display and totals logic as grdInv_CellFormatting, for the expenses grid.
    ''' </summary>
    Private Sub grdExp_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdExp.CellFormatting

        If (e.ColumnIndex = 2) Then
            If Not IsNumeric(e.Value) Then
                e.Value = ("0.00")
            End If
            If e.Value IsNot Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                e.Value = FormatNumber(e.Value, 2)
                If grdExp.Rows.Count > 0 Then
                    TotalColumn()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enters edit mode: both grids become editable, and Back and the print buttons are hidden
    ''' until btnSaveInvExp_Click restores them.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        btnUpdate.Visible = False
        btnSaveInvExp.Visible = True
        btnDeleteLine.Visible = True
        btnBack.Visible = False
        grdInv.ReadOnly = False
        grdExp.ReadOnly = False
        btnPrtInv.Visible = False
        btnPrtExp.Visible = False

    End Sub

    ''' <summary>
    ''' Removes the current row from whichever grid last had focus. Only the grid changes; the
    ''' database follows on the next save, which rewrites the table.
    ''' </summary>
    Private Sub btnDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLine.Click

        If msInvExp = "" Then
            Exit Sub
        End If
        If msInvExp = "Inv" Then
            grdInv.Rows.Remove(grdInv.CurrentRow)
        End If
        If msInvExp = "Exp" Then
            grdExp.Rows.Remove(grdExp.CurrentRow)
        End If

    End Sub

    ''' <summary>
    ''' Records the expenses grid as the target for btnDeleteLine_Click.
    ''' </summary>
    Private Sub grdExp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdExp.GotFocus
        msInvExp = "Exp"

    End Sub

    ''' <summary>
    ''' Records the invoices grid as the target for btnDeleteLine_Click.
    ''' </summary>
    Private Sub grdInv_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdInv.GotFocus
        msInvExp = "Inv"

    End Sub

    ''' <summary>
    ''' Stores the notes box text in the database, then opens a preview for the client notes report.
    ''' </summary>
    Private Sub btnPrintClientNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintClientNotes.Click

        gsReportType = "Client"
        Dim dbCon As Object
        Dim dbAdapter As New OleDb.OleDbCommand
        Dim command As OleDb.OleDbCommand

        Dim sqlCmd As String

        dbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' The UPDATE has no WHERE clause, so CliNotes is set on every row of Details.
        sqlCmd = "Update Details SET CliNotes = ?"
        command = New OleDbCommand(sqlCmd, dbCon)
        dbCon.Open()
        dbAdapter = New OleDbCommand(sqlCmd, dbCon)
        dbAdapter.Parameters.AddWithValue("@CliNotes", txtNotes.Text)
        dbAdapter.ExecuteNonQuery()
        dbCon.Close()

        ' gsReportType, gsFormula and gsReportFile are set before frmPreview is created; the form
        ' is shown without blocking this one.
        gsFormula = ""
        gsReportFile = "clinotes.rpt"
        Dim objForm As New frmPreview()
        objForm.Show()

    End Sub

    Private Sub btnPrtInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtInv.Click

        gsReportType = "Client"
        gsFormula = ""
        ' Uses the same globals as the client notes report, with the invoice report file.
        gsReportFile = "inv.rpt"
        Dim objForm As New frmPreview()
        objForm.Show()

    End Sub

    Private Sub btnPrtExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtExp.Click

        gsReportType = "Client"
        gsFormula = ""
        ' Uses the same globals, with the expenses report file.
        gsReportFile = "exp.rpt"
        Dim objForm As New frmPreview()
        objForm.Show()

    End Sub

    ''' <summary>
    ''' Fills the details boxes from the first row of YourDetails and shows the details panel.
    ''' </summary>
    Private Sub btnCpyDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCpyDet.Click

        Me.Text = "Confetti and Cake Professional - Your Details"
        Dim detailsTable As DataTable
        Dim sqlCmd As String
        Dim adapter As OleDb.OleDbDataAdapter
        Dim dbConStr As String
        ' This connection uses gsCtrlDBFile, not gsDBFile, so these details come from a different
        ' database than the client data.
        dbConStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sqlCmd = "Select * from YourDetails"
        adapter = New OleDbDataAdapter(sqlCmd, dbConStr)
        detailsTable = New DataTable
        adapter.Fill(detailsTable)

        ' With no stored row every box is cleared; otherwise only the first row is read.
        If detailsTable.Rows.Count = 0 Then
            txtYouNam.Text = ""
            txtYouTel.Text = ""
            txtYouMob.Text = ""
            txtYouEmail.Text = ""
            txtYouWeb.Text = ""
            txtPwd.Text = ""
            txtPwd2.Text = ""
        Else
            Dim detailsRow As DataRow
            detailsRow = detailsTable.Rows(0)
            txtYouNam.Text = detailsRow("YourName")
            txtYouTel.Text = detailsRow("YourTel")
            txtYouMob.Text = detailsRow("YourMob")
            txtYouEmail.Text = detailsRow("YourEmail")
            txtYouWeb.Text = detailsRow("YourWeb")
            txtPwd.Text = detailsRow("YourPwd")
            ' The stored password is copied into the second box so both boxes start out matching.
            txtPwd2.Text = txtPwd.Text
        End If

        ' The main and activation panels are hidden so only the details panel shows, and focus
        ' goes to the name box.
        pnlYourDetails.Visible = True
        pnlYourDetails.BringToFront()
        pnlMain.Visible = False
        pnlActivation.Visible = False
        txtYouNam.Focus()

    End Sub
End Class
