' Drives a finance screen that lists invoices and expenses from the control database in two
' read-only grids, with totals and a profit/loss figure shown in labels above them. On load the
' invoice and expense options are set to "all" before DisplayData runs, and DisplayData calls
' GetInvExpGridData to rebuild both grids from the current option and date-picker settings. Only
' while the global gbFormLoading is True does DisplayData also run the unpaid and overdue invoice
' sums, so later refreshes keep those two labels as they were. The other buttons switch between
' the panels on the form, open a report preview, or hand control back to the main menu form.
Partial Public Class frmFinances
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form gains focus, so the global report type and the name label are reset
    ''' whenever the user returns to this form.
    ''' </summary>
    Private Sub frmFinances_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Company"
        lblBrideGroom.Text = gsYourName
    End Sub

    ''' <summary>
    ''' End stops the whole application, so closing this form exits the program rather than
    ''' returning to another form.
    ''' </summary>
    Private Sub frmFinances_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    Private Sub frmFinances_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The options must be set before DisplayData runs, because GetInvExpGridData reads them to
        ' choose which query fills each grid.
        optAllInv.Checked = True
        optAllExp.Checked = True

        ' Raising the flag around DisplayData makes this first load also fill the unpaid and
        ' overdue labels.
        gbFormLoading = True
        DisplayData()
        gbFormLoading = False

        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Me.Controls holds only the form's direct children, so labels and buttons nested inside
        ' panels keep their own colours; the panels themselves are recoloured.
        For Each ctrlCtrl As Control In Me.Controls
            If TypeOf ctrlCtrl Is Label Then
                ctrlCtrl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctrlCtrl Is Panel Then
                ctrlCtrl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctrlCtrl Is Button Then
                ctrlCtrl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refreshes both grids and their totals on every call; the remaining steps run only while
    ''' gbFormLoading is True.
    ''' </summary>
    Private Sub DisplayData()

        GetInvExpGridData()

        If gbFormLoading = True Then

            pnlClients.Visible = True
            btnPrtFin.Visible = True
            btnBack.Visible = True

            grdInv.ReadOnly = True
            grdExp.ReadOnly = True

            Dim strOWnRecs As String
            Dim dacOWnRecs As System.Data.OleDb.OleDbDataAdapter
            Dim tblOWnRecs As DataTable
            Dim rowOWnRecs As DataRow
            Dim strConnection As String
            strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            ' A SUM with no GROUP BY always returns exactly one row, so Rows(0) exists even when
            ' no invoice matches; the sum is then NULL, which is turned into 0 below.
            strOWnRecs = "SELECT Sum([InvExpVal]) AS TotUnpInv FROM Invoices WHERE (((Invoices.InvPaidDat)=#1/1/1980#));"
            dacOWnRecs = New System.Data.OleDb.OleDbDataAdapter(strOWnRecs, strConnection)
            tblOWnRecs = New DataTable
            dacOWnRecs.Fill(tblOWnRecs)
            rowOWnRecs = tblOWnRecs.Rows(0)
            Dim decTotUnp As Decimal
            If IsDBNull(rowOWnRecs("TotUnpInv")) Then decTotUnp = 0 Else decTotUnp = rowOWnRecs("TotUnpInv")
            ' FormatNumber with 2 decimals renders, for example, 1234.5 as 1,234.50 under the
            ' current culture's separators.
            lblTotUnpInv.Text = "Total Unpaid Invoices: " & FormatNumber(decTotUnp, 2, , , )

            strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            Dim sToday As String
            sToday = Today
            ' Jet reads #...# date literals as month/day/year, and the backslash makes each slash
            ' literal, so the culture's own date separator cannot change the text.
            sToday = Format(Today, "MM\/dd\/yyyy")
            ' Overdue means due before today and still carrying the same InvPaidDat value that the
            ' unpaid total above matches on.
            strOWnRecs = "SELECT Sum([InvExpVal]) AS TotOverdueInv FROM Invoices WHERE InvDueDat < #" & sToday & "# AND  (((Invoices.InvPaidDat)=#1/1/1980#));"
            dacOWnRecs = New System.Data.OleDb.OleDbDataAdapter(strOWnRecs, strConnection)
            tblOWnRecs = New DataTable
            dacOWnRecs.Fill(tblOWnRecs)
            rowOWnRecs = tblOWnRecs.Rows(0)
            Dim decTotOverdue As Decimal
            If IsDBNull(rowOWnRecs("TotOverdueInv")) Then decTotOverdue = 0 Else decTotOverdue = rowOWnRecs("TotOverdueInv")
            lblOverdueInv.Text = "Total Overdue Unpaid Invoices: " & FormatNumber(decTotOverdue, 2, , , )


        End If
    End Sub

    ''' <summary>
    ''' Runs after the form is first displayed, leaving the client panel on top and the notes panel
    ''' hidden.
    ''' </summary>
    Private Sub frmFinances_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlFinancialNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Handles two buttons; the main menu takes this form's position and size so the switch happens
    ''' in place, and this form is then disposed.
    ''' </summary>
    Private Sub btnMainMenu_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click, Button2.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clearing mMode and refreshing restores the client panel with fresh grid data; the unpaid and
    ''' overdue labels are refreshed only if gbFormLoading is True at that moment.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlTimesheet.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Same hand-over as the other main menu buttons: show the menu at this form's bounds, then
    ''' dispose this form.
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
    ''' Fills grdInv and grdExp from the chosen queries and writes the totals and profit/loss
    ''' labels; everything is rebuilt on each call.
    ''' </summary>
    Sub GetInvExpGridData()

        Dim dacOutstandGrid As System.Data.OleDb.OleDbDataAdapter
        Dim dacOutstandTot As System.Data.OleDb.OleDbDataAdapter
        Dim dacExpenseGrid As System.Data.OleDb.OleDbDataAdapter
        Dim dacExpenseTot As System.Data.OleDb.OleDbDataAdapter
        Dim strOutstandGrid, strOutstandTot As String
        Dim strExpenseGrid As String
        Dim strExpenseTot As String
        Dim strConnection As String
        Dim sFromDat, sToDat As String
        Dim datBatchGridTData As DataTable
        Dim datOutstandTotTData As DataTable
        Dim datExpenseGridTData As DataTable
        Dim datExpenseTotTData As DataTable
        Dim rowOutstandTData As DataRow
        Dim rowExpenseTData As DataRow
        Dim decTotInvNum As Decimal
        Dim decTotExpNum As Decimal

        ' Clearing the columns first stops the previous binding's columns from surviving when the
        ' data source is replaced.
        grdInv.Columns.Clear()
        strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFromDat = Strings.Left(datInvFromDat.Value.ToString, 10)
        If Mid(sFromDat, 9, 1) = " " Then sFromDat = Strings.Left(sFromDat, 8)

        sToDat = Strings.Left(datInvToDat.Value.ToString, 10)
        If Mid(sToDat, 9, 1) = " " Then sToDat = Strings.Left(sToDat, 8)

        ' The unpaid option is checked first, then "all"; any other selection filters on the
        ' invoice date range from the two pickers, with Between including both end dates.
        If optUnpInv.Checked = True Then
            strOutstandGrid = "SELECT ClientDBs.DBDesc, Invoices.InvExpID, Invoices.InvExpDat, Invoices.InvExpVal, Invoices.InvExpNot, Invoices.InvDueDat, Invoices.InvPaidDat " & _
               "FROM Invoices LEFT JOIN ClientDBs ON Invoices.DBID = ClientDBs.DBID WHERE (((Invoices.InvPaidDat)=#1/1/1980#));"
        ElseIf optAllInv.Checked = True Then
            strOutstandGrid = "SELECT ClientDBs.DBDesc, Invoices.InvExpID, Invoices.InvExpDat, Invoices.InvExpVal, Invoices.InvExpNot, Invoices.InvDueDat, Invoices.InvPaidDat " & _
               "FROM Invoices LEFT JOIN ClientDBs ON Invoices.DBID = ClientDBs.DBID;"
        Else
            strOutstandGrid = "SELECT ClientDBs.DBDesc, Invoices.InvExpID, Invoices.InvExpDat, Invoices.InvExpVal, Invoices.InvExpNot, Invoices.InvDueDat, Invoices.InvPaidDat " & _
                 "FROM Invoices LEFT JOIN ClientDBs ON Invoices.DBID = ClientDBs.DBID " & _
                  "WHERE (((Invoices.InvExpDat) Between #" & Format(datInvFromDat.Value, "MM\/dd\/yyyy") & "# AND #" & Format(datInvToDat.Value, "MM\/dd\/yyyy") & "#))"
        End If

        ' The column indexes used below follow the SELECT order: 0 client description, 1 ID, 2
        ' date, 3 value, 4 notes, 5 due date, 6 paid date, so reordering the fields shifts every
        ' header and width.
        dacOutstandGrid = New System.Data.OleDb.OleDbDataAdapter(strOutstandGrid, strConnection)
        datBatchGridTData = New DataTable
        dacOutstandGrid.Fill(datBatchGridTData)

        grdInv.Visible = True
        grdInv.DataSource = datBatchGridTData
        ' The ID column is kept in the data but hidden from the user.
        grdInv.Columns(1).Visible = False
        grdInv.Columns(0).HeaderText = "Client"
        grdInv.Columns(2).HeaderText = "Date"
        grdInv.Columns(3).HeaderText = "Value"
        grdInv.Columns(4).HeaderText = "Notes"
        grdInv.Columns(5).HeaderText = "Due date"
        grdInv.Columns(6).HeaderText = "Paid date"
        grdInv.Font = New Font("Arial", 10)
        ' N0 shows values with no decimals, so 1234.56 appears as 1,235 in the grid while the
        ' labels show two decimals.
        grdInv.Columns(3).DefaultCellStyle.Format = "N0"
        grdInv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdInv.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True


        grdInv.Columns(2).Width = 90
        grdInv.Columns(3).Width = 80
        grdInv.Columns(5).Width = 90
        grdInv.Columns(6).Width = 90
        grdInv.ReadOnly = True

        grdInv.Sort(grdInv.Columns(2), System.ComponentModel.ListSortDirection.Ascending)

        ' This total sums every row of Invoices, whatever option or date range filtered the grid
        ' above.
        strOutstandTot = "SELECT sum(InvExpVal) as wkTotInv FROM Invoices"
        dacOutstandTot = New System.Data.OleDb.OleDbDataAdapter(strOutstandTot, strConnection)
        datOutstandTotTData = New DataTable
        dacOutstandTot.Fill(datOutstandTotTData)
            ' If no row is returned decTotInvNum keeps its default of 0.
            If datOutstandTotTData.Rows.Count <> 0 Then
                rowOutstandTData = datOutstandTotTData.Rows(0)
                If IsDBNull(rowOutstandTData(0)) Then
                    decTotInvNum = 0
                Else
                    decTotInvNum = rowOutstandTData(0)
                End If
            End If
            lblTotInv.Text = "Total Invoices Value: " & FormatNumber(decTotInvNum, 2, , , )

        grdExp.Columns.Clear()
        strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sFromDat = Strings.Left(datExpFromDat.Value.ToString, 10)
        If Mid(sFromDat, 9, 1) = " " Then sFromDat = Strings.Left(sFromDat, 8)

        sToDat = Strings.Left(datExpToDat.Value.ToString, 10)
        If Mid(sToDat, 9, 1) = " " Then sToDat = Strings.Left(sToDat, 8)

        ' Expenses have only two modes: all rows, or rows whose date lies between the two expense
        ' pickers inclusive.
        If optAllExp.Checked = True Then
            strExpenseGrid = "SELECT ClientDBs.DBDesc, Expenses.InvExpID, Expenses.InvExpDat, Expenses.InvExpVal, Expenses.InvExpNot " & _
               "FROM Expenses LEFT JOIN ClientDBs ON Expenses.DBID = ClientDBs.DBID;"
        Else
            strExpenseGrid = "SELECT ClientDBs.DBDesc, Expenses.InvExpID, Expenses.InvExpDat, Expenses.InvExpVal, Expenses.InvExpNot " & _
                 "FROM Expenses LEFT JOIN ClientDBs ON Expenses.DBID = ClientDBs.DBID " & _
                  "WHERE (((Expenses.InvExpDat) Between #" & Format(datExpFromDat.Value, "MM\/dd\/yyyy") & "# AND #" & Format(datExpToDat.Value, "MM\/dd\/yyyy") & "#))"
        End If

        ' Column indexes follow the SELECT order: 0 client, 1 ID, 2 date, 3 value, 4 notes.
        dacExpenseGrid = New System.Data.OleDb.OleDbDataAdapter(strExpenseGrid, strConnection)
        datExpenseGridTData = New DataTable
        dacExpenseGrid.Fill(datExpenseGridTData)

        grdExp.Visible = True
        grdExp.DataSource = datExpenseGridTData
        grdExp.Columns(1).Visible = False
        grdExp.Columns(0).HeaderText = "Client"
        grdExp.Columns(2).HeaderText = "Date"
        grdExp.Columns(3).HeaderText = "Value"
        grdExp.Columns(4).HeaderText = "Notes"
        grdExp.Font = New Font("Arial", 10)
        grdExp.Columns(3).DefaultCellStyle.Format = "N0"
        grdExp.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdExp.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        grdExp.Columns(2).Width = 90
        grdExp.Columns(3).Width = 80
        grdExp.ReadOnly = True

        grdExp.Sort(grdExp.Columns(2), System.ComponentModel.ListSortDirection.Ascending)

        ' Like the invoice total, this sums the whole Expenses table rather than only the rows
        ' shown in grdExp.
        strExpenseTot = "SELECT sum(InvExpVal) as wkTotExp FROM Expenses"
        dacExpenseTot = New System.Data.OleDb.OleDbDataAdapter(strExpenseTot, strConnection)
        datExpenseTotTData = New DataTable
        dacExpenseTot.Fill(datExpenseTotTData)
        If datExpenseTotTData.Rows.Count <> 0 Then
            rowExpenseTData = datExpenseTotTData.Rows(0)
            If IsDBNull(rowExpenseTData(0)) Then
                decTotExpNum = 0
            Else
                decTotExpNum = rowExpenseTData(0)
            End If
        End If
        lblTotExp.Text = "Total Expenses Value: " & FormatNumber(decTotExpNum, 2, , , )
        ' Profit/loss is total invoices minus total expenses, so 5000 invoiced against 3200 spent
        ' shows 1,800.00, and a larger expense total gives a negative figure.
        lblProLos.Text = "Profit/Loss: " & FormatNumber(decTotInvNum - decTotExpNum, 2, , , )

    End Sub

    ''' <summary>
    ''' The report file and selection formula are placed in globals before the preview form is
    ''' created and shown.
    ''' </summary>
    Private Sub btnPrintTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintTimesheet.Click
        gsReportFile = "clitime.rpt"
        gsFormula = "{ClientDBs.DBID} <> 0"
        Dim frmReport As frmPreview
        frmReport = New frmPreview
        frmReport.Show()
    End Sub


    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim dacDocs As System.Data.OleDb.OleDbDataAdapter
        Dim strDocs As String
        Dim strConnection As String
        Dim RecordID As Integer
        Dim datDocsTData As DataTable
        Dim bHappy As Boolean


        grdDocs.Columns.Clear()
        strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' SELECT * ties the hidden column 0 and the two renamed headers to the table's own column
        ' order.
        strDocs = "Select * from FinancialFiles ORDER BY FilePath"

        dacDocs = New System.Data.OleDb.OleDbDataAdapter(strDocs, strConnection)
        datDocsTData = New DataTable
        dacDocs.Fill(datDocsTData)

        ' With no stored files the grid is hidden instead of showing an empty table.
        If datDocsTData.Rows.Count <> 0 Then

            grdDocs.Visible = True
            grdDocs.DataSource = datDocsTData
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

        ' The attachment panel is brought to the front and the other panels hidden, and the two
        ' input boxes are cleared ready for a new entry.
        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlClients.Visible = False
        pnlFinancialNotes.Visible = False
        pnlTimesheet.Visible = False
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Returns from the attachment panel to the main menu in the same way, matching its bounds
    ''' before this form is disposed.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

End Class
