''' <summary>
''' Plans a wedding budget by category. On load it restores the saved AUTO or OWN choice, then
''' DisplayData builds an unbound grid from the Category, Budget and Costs tables, and TotalColumn
''' fills the total boxes. Update unlocks columns for editing, and CellValueChanged keeps Difference
''' equal to Budget minus Actual. Save and Reports call sbSaveData, which rewrites Budget and
''' BudgetOption from the grid. Print fills TempBudgetReport through FillTempTable and opens a
''' preview, while new categories go to the control, base and client databases.
''' </summary>
Public Class frmBudgetPlanner
    ''' <summary>
    ''' Set to "AddCat" while a new category is being typed on the category panel, and set back to
    ''' empty when that panel is left, the category is saved or the main menu is opened from it.
    ''' </summary>
    Public mMode As String
    ''' <summary>
    ''' Runs on every activation, not only the first, so the heading and the shared report type are
    ''' set again each time the form regains focus.
    ''' </summary>
    Private Sub frmBudgetPlanner_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
        ' The heading is built from the shared name globals, with a line break before the wedding
        ' line.
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date the date label is blanked; otherwise the date and the day count
        ' held in glDaysLeft are appended to the heading label as a third line, not written to the
        ' date label.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

    End Sub

    ''' <summary>
    ''' Closing the form by any route asks for confirmation first, because nothing is saved
    ''' automatically on exit.
    ''' </summary>
    Private Sub frmBudgetPlanner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Answering No sets e.Cancel so the form stays open. Answering Yes runs End, which stops
        ' the whole application at once rather than just closing this form.
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
        "Any unsaved work will be lost.", "Confetti and Cake Professional", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        Else
            End
        End If
    End Sub
    ''' <summary>
    ''' Load order matters. The AUTO/OWN radio is set from the database first, because DisplayData
    ''' reads radOwn to decide whether Actual is recomputed from Costs. Only after that is the grid
    ''' built.
    ''' </summary>
    Private Sub frmBudgetPlanner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Run the SQL statement
        Dim strConnect As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
          "Data Source=" & gsDBFile & ";" & _
          "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' BudgetOption holds the last saved mode. sbSaveData writes one row per grid row, all with
        ' the same value, so reading the first row is enough.
        Dim SQL As String = "SELECT * from BudgetOption;"
        Dim da As New OleDb.OleDbDataAdapter(SQL, strConnect)
        Dim dt As New DataTable()
        da.Fill(dt)
        ' Check if there are records to process
        Dim drRow As DataRow
        ' An empty BudgetOption table, as in a new database, defaults to AUTO. Any stored value
        ' other than "AUTO" selects OWN.
        If Not dt.Rows.Count = 0 Then
            drRow = dt.Rows(0)
            If drRow("BudgetOption").ToString = "AUTO" Then
                radAuto.Checked = True
            Else
                radOwn.Checked = True
            End If

        Else
            radAuto.Checked = True
        End If
        ' Setting a radio above raises its CheckedChanged handler. That handler returns at once
        ' while the grid has no columns, so this call is what builds the grid on first load.
        DisplayData()

        ' The colours are applied only to controls placed directly on the form. Me.Controls does
        ' not include labels or buttons nested inside the panels, so those keep their designer
        ' colours.
        BackColor = Color.FromArgb(255, 240, 245)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Label Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Panel Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Button Then
                ctl.BackColor = Color.FromArgb(194, 194, 194)
            End If

        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the whole grid from the database. Any values typed but not yet saved are discarded,
    ''' and the form returns to view mode: read-only, with Update shown and Save hidden. Every radio
    ''' and option handler relies on this to refresh the grid.
    ''' </summary>
    Private Sub DisplayData()
        Dim strConnect As String
        Dim SQL As String
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
      "Data Source=" & gsDBFile & ";" & _
      "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' Categories are read in name order, so grid rows appear alphabetically. Each category
        ' then costs one or two further queries inside the loop.
        SQL = "SELECT Category.CatNam, Category.CatID FROM Category ORDER BY CatNam;"
        ' The columns are cleared and recreated on every call, so column settings made elsewhere,
        ' such as per-column ReadOnly, do not survive a rebuild.
        DataGridView1.Columns.Clear()

        ' Run the SQL statement
        Dim da As New OleDb.OleDbDataAdapter(SQL, strConnect)
        Dim dt As New DataTable()
        da.Fill(dt)
        ' The grid is unbound. Rows are built cell by cell so that Budget can be shown from the
        ' Budget table and Actual from either Budget or Costs.
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Add("Item", "Item")
        DataGridView1.Columns.Add("Budget", "Budget")
        DataGridView1.Columns.Add("Actual", "Actual")
        DataGridView1.Columns.Add("Difference", "Difference")
        DataGridView1.Columns.Add("AmountPaid", "Amount Paid")
        DataGridView1.Columns.Add("AmountDue", "Amount Unpaid")
        ' CatID and Option are kept in hidden columns 6 and 7 so that sbSaveData can write each
        ' row back to the right category.
        DataGridView1.Columns.Add("CatID", "CatID")
        DataGridView1.Columns.Add("Option", "Option")


        Dim iRow As Int32
        iRow = 0
        Dim cell As DataGridViewCell
        Dim row As DataGridViewRow
        Dim dr As DataRow
        Dim drRow As DataRow

        ' dt.Rows(iRow) is the same row as dr, because iRow goes up by one on every pass,
        ' including passes whose row is skipped.
        For Each dr In dt.Rows
            drRow = dt.Rows(iRow)
            ' The row and its name cell are always created, but they reach the grid only when the
            ' display filter below accepts the category.
            row = New DataGridViewRow
            cell = New DataGridViewTextBoxCell
            cell.Value = drRow(0)
            row.Cells.Add(cell)

            Dim strSQL1 As String
            Dim da1 As OleDb.OleDbDataAdapter
            Dim dt1 As DataTable

            ' Only the first Budget row for the category is used. sbSaveData keeps one row per
            ' category by deleting before it inserts.
            strSQL1 = "SELECT * FROM Budget WHERE CatID = " & drRow("CatID")
            da1 = New OleDb.OleDbDataAdapter(strSQL1, strConnect)
            dt1 = New DataTable
            da1.Fill(dt1)

            Dim decBud As Decimal = 0
            Dim sOption As String = ""
            Dim decAct As Decimal = 0
            Dim decDif As Decimal = 0
            Dim decPaid As Decimal = 0
            Dim decDue As Decimal = 0

            ' A category with no Budget row shows zeros in mode AUTO. Null fields in a stored row
            ' get the same defaults, one field at a time.
            If dt1.Rows.Count = 0 Then
                decBud = 0
                sOption = "AUTO"
                decAct = 0
                decDif = 0
                decPaid = 0
                decDue = 0
            Else
                Dim drRow1 As DataRow
                drRow1 = dt1.Rows(0)
                If Convert.IsDBNull(drRow1("Bud")) Then
                    decBud = 0
                Else
                    decBud = drRow1("Bud")
                End If
                If Convert.IsDBNull(drRow1("Opt")) Then
                    sOption = "AUTO"
                Else
                    sOption = drRow1("Opt")
                End If
                If Convert.IsDBNull(drRow1("Act")) Then
                    decAct = 0
                Else
                    decAct = drRow1("Act")
                End If
                If Convert.IsDBNull(drRow1("Diff")) Then
                    decDif = 0
                Else
                    decDif = drRow1("Diff")
                End If
                If Convert.IsDBNull(drRow1("Paid")) Then
                    decPaid = 0
                Else
                    decPaid = drRow1("Paid")
                End If
                If Convert.IsDBNull(drRow1("ToPay")) Then
                    decDue = 0
                Else
                    decDue = drRow1("ToPay")
                End If

            End If
            ' The Not applies to the comparison only, so a row is shown when its budget is
            ' non-zero or when all categories are requested. For example, a category with no
            ' Budget row has a budget of 0 and appears only while optAll is checked.
            If Not decBud = 0 Or optAll.Checked Then
                cell = New DataGridViewTextBoxCell
                cell.Value = Convert.ToString(decBud) 'as text: Mono's grid parses what is typed into the type of the value shown, and a Decimal refuses "2,500.00"
                row.Cells.Add(cell)
                ' Not radOwn.Checked means AUTO, including before either radio is set. In that
                ' mode the stored Act is replaced by the sum of TotCos over the category's Costs
                ' rows, and a null sum, meaning no costs, gives 0.
                If Not radOwn.Checked Then 'Calculate Actual cost if AUTO
                    strSQL1 = "SELECT sum(Costs.TotCos) as wkTotCos FROM Costs WHERE Costs.CatID = " & drRow("CatID")
                    da1 = New OleDb.OleDbDataAdapter(strSQL1, strConnect)
                    dt1 = New DataTable
                    da1.Fill(dt1)
                    If Not dt1.Rows.Count = 0 Then
                        Dim drRow2 As DataRow
                        drRow2 = dt1.Rows(0)
                        If Convert.IsDBNull(drRow2(0)) Then
                            decAct = 0
                        Else
                            decAct = drRow2(0)
                        End If
                    End If
                End If

                cell = New DataGridViewTextBoxCell
                cell.Value = Convert.ToString(decAct)
                row.Cells.Add(cell)
                ' The stored Diff is not used. Difference is always recalculated here; for
                ' example, a budget of 2000 with costs summing to 2350 gives -350.
                decDif = decBud - decAct
                cell = New DataGridViewTextBoxCell
                ' Difference is stored as a Decimal while the other amounts are strings.
                ' CellFormatting and TotalColumn accept both, because they test with IsNumeric.
                cell.Value = decDif
                row.Cells.Add(cell)
                cell = New DataGridViewTextBoxCell
                cell.Value = Convert.ToString(decPaid)
                row.Cells.Add(cell)
                cell = New DataGridViewTextBoxCell
                cell.Value = Convert.ToString(decDue)
                row.Cells.Add(cell)
                cell = New DataGridViewTextBoxCell
                cell.Value = drRow("CatID")
                row.Cells.Add(cell)
                cell = New DataGridViewTextBoxCell
                cell.Value = sOption
                row.Cells.Add(cell)
                DataGridView1.Rows.Add(row)
            End If
            iRow = iRow + 1

        Next
        ' Column indexes here and in every other method follow the order of the Add calls above: 0
        ' Item, 1 Budget, 2 Actual, 3 Difference, 4 Paid, 5 Unpaid, 6 CatID, 7 Option.
        DataGridView1.Columns(0).Width = 230
        DataGridView1.Columns(1).Width = 130
        DataGridView1.Columns(2).Width = 130
        DataGridView1.Columns(3).Width = 130
        DataGridView1.Columns(4).Width = 130
        DataGridView1.Columns(5).Width = 130
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(0).ReadOnly = True
        ' These N0 formats are overridden for columns 1 to 5, because CellFormatting replaces each
        ' value with a two-decimal string before painting.
        DataGridView1.Columns(1).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(2).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(3).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(3).ReadOnly = True
        DataGridView1.Columns(4).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Font = New Font("Arial", 10)
        ' The rebuilt grid is always left in view mode. Only btnUpdate_Click makes it editable
        ' again.
        btnUpdate.Enabled = True
        btnUpdate.Visible = True
        btnSave.Enabled = False
        btnSave.Visible = False
        DataGridView1.ReadOnly = True

    End Sub
    ''' <summary>
    ''' Returns what has been paid for a category: total cost minus remaining balance, summed over
    ''' its Costs rows. For example, costs of 1000 and 500 with remaining balances of 300 and 0
    ''' return 1500 - 300 = 1200. It returns 0 for CatID 0 and for a category with no costs.
    ''' </summary>
    Function fnCalcPaid(ByVal wklCatID As Long) As Decimal
        fnCalcPaid = 0

        If wklCatID = 0 Then Exit Function

        Dim strSQL As String
        Dim strConnect As String
        Dim da17 As OleDb.OleDbDataAdapter
        Dim dt17 As DataTable


        'we have our category number - time for the costs to be added
        strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Run the SQL statement
        strSQL = "SELECT * FROM Costs WHERE CatID = " & wklCatID
        da17 = New OleDb.OleDbDataAdapter(strSQL, strConnect)
        dt17 = New DataTable
        da17.Fill(dt17)

        ' Running this existence check first means the two sums below always run over at least one
        ' row.
        If dt17.Rows.Count = 0 Then
            Exit Function
        End If
        'first cost type both due at some point so total those

        Dim wkTotCos As Decimal
        Dim wkRemBal As Decimal
        strSQL = "SELECT sum(Costs.TotCos) as wkTotCos FROM Costs WHERE Costs.CatID = " & wklCatID
        Dim da13 As New OleDb.OleDbDataAdapter(strSQL, strConnect)
        Dim dt13 As New DataTable()
        da13.Fill(dt13)
        If Not dt13.Rows.Count = 0 Then
            Dim dr13 As DataRow
            dr13 = dt13.Rows(0)
            If Convert.IsDBNull(dr13(0)) Then
                wkTotCos = 0
            Else
                wkTotCos = dr13(0)
            End If
        End If

        strSQL = "SELECT sum(Costs.RemBal) as wkRemBal FROM Costs WHERE Costs.CatID = " & wklCatID
        Dim da16 As OleDb.OleDbDataAdapter
        Dim dt16 As DataTable
        da16 = New OleDb.OleDbDataAdapter(strSQL, strConnect)
        dt16 = New DataTable
        da16.Fill(dt16)
        If Not dt16.Rows.Count = 0 Then
            Dim dr16 As DataRow
            dr16 = dt16.Rows(0)
            If Convert.IsDBNull(dr16(0)) Then
                wkRemBal = 0
            Else
                wkRemBal = dr16(0)
            End If
        End If
        ' Null sums count as 0 through the IsDBNull checks above, so the subtraction always has
        ' two values.
        fnCalcPaid = wkTotCos - wkRemBal
    End Function
    ''' <summary>
    ''' Handles display only. It changes what is painted and what FormattedValue returns, not the
    ''' stored cell Value. sbSaveData depends on this, because it reads FormattedValue.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4 Or e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then
            ' Blank or non-numeric text, such as a cleared cell, is shown as 0.00 rather than left
            ' empty.
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"
            End If
            ' With late binding, a string value such as "0" or "0.00" compares equal to 0, so zero
            ' amounts take this short path and do not trigger a recount.
            If Not e.Value Is Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                ' FormatNumber gives two decimals with the current culture's digit grouping. That
                ' grouped string is the form sbSaveData converts back.
                e.Value = FormatNumber(e.Value, 2)

                ' The totals are recomputed every time a non-zero amount cell is painted. This is
                ' many times per repaint, but it keeps the total boxes in step with edits without
                ' a separate event.
                If DataGridView1.Rows.Count > 0 Then
                    TotalColumn()

                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Sums the raw cell values, not the formatted text, of columns 1 to 5 over every grid row.
    ''' Cells that are not numeric, such as the empty cells of a new row, are skipped.
    ''' </summary>
    Sub TotalColumn()
        Dim wkRow As Decimal
        Dim wkTotBud As Decimal
        wkTotBud = 0
        Dim wkTotAct As Decimal
        wkTotAct = 0
        Dim wkTotDif As Decimal
        wkTotDif = 0
        Dim wkTotPai As Decimal
        wkTotPai = 0
        Dim wkTotDue As Decimal
        wkTotDue = 0

        wkRow = 0
        ' wkRow moves in step with the For Each, so it always indexes the current row.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If IsNumeric(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(1).Value) Then
                wkTotBud = wkTotBud + Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(1).Value)
            End If
            If IsNumeric(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(2).Value) Then
                wkTotAct = wkTotAct + Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(2).Value)
            End If
            If IsNumeric(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(3).Value) Then
                wkTotDif = wkTotDif + Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(3).Value)
            End If
            If IsNumeric(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(4).Value) Then
                wkTotPai = wkTotPai + Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(4).Value)
            End If
            If IsNumeric(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(5).Value) Then
                wkTotDue = wkTotDue + Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkRow)).Cells(5).Value)
            End If

            wkRow = wkRow + 1
        Next

        txtTotBud.Text = FormatNumber(wkTotBud, 2)
        txtTotAct.Text = FormatNumber(wkTotAct, 2)
        ' The difference total is shown as budget total minus actual total. For example, totals of
        ' 3000 and 3400 display -400.00.
        txtTotDif.Text = FormatNumber(wkTotBud - wkTotAct, 2)
        txtTotPai.Text = FormatNumber(wkTotPai, 2)
        txtTotDue.Text = FormatNumber(wkTotDue, 2)

    End Sub


    ''' <summary>
    ''' Opens the main menu over the same screen area as this form, then disposes this form so that
    ''' a fresh instance is created next time.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Goes back from the reports panel to the budget panel. Visibility alone decides which panel
    ''' picBoxHELP_Click treats as current.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlBudget.Visible = True
        pnlBudget.BringToFront()
        pnlBudgetReports.Visible = False

    End Sub

    ''' <summary>
    ''' Both panels are made visible but the budget panel is brought to the front. Help therefore
    ''' finds the budget panel first.
    ''' </summary>
    Private Sub frmBudgetPlanner_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        pnlBudget.Visible = True
        pnlBudget.BringToFront()
        pnlBudgetReports.Visible = True

    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Saves the grid before the reports are shown, so the reports read the values currently on
    ''' screen.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReports.Click
        sbSaveData()
        pnlBudgetReports.Visible = True
        pnlBudgetReports.BringToFront()
        pnlBudget.Visible = False


    End Sub
    ''' <summary>
    ''' Writes the grid back to the database. Each grid row gives one Budget row and one
    ''' BudgetOption row, and every row takes the mode from the radios, not from its hidden Option
    ''' cell. The connection is opened and closed around each step.
    ''' </summary>
    Sub sbSaveData()
        Dim strSQL As String
        Dim wkCmd As New OleDb.OleDbCommand
        Dim dbDest As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & gsDBFile & ";" & _
        "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        Dim wkCmdX As OleDb.OleDbCommand
        ' Saving replaces rather than updates. BudgetOption, and Budget when all categories are
        ' shown, are cleared first and then rebuilt from the grid in the loop below.
        strSQL = "DELETE * FROM Budget"
        wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
        dbDest.Open()
        wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
        ' The full Budget delete runs only when all categories are shown, because only then does
        ' the grid hold every category.
        If optAll.Checked Then wkCmd.ExecuteNonQuery()

        ' BudgetOption is always emptied. The loop below refills it, or the block after the loop
        ' does so when the grid is empty.
        strSQL = "DELETE * FROM BudgetOption"
        wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
        wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
        wkCmd.ExecuteNonQuery()
        dbDest.Close()

        Dim wkX As Decimal = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim wkBud As Decimal = 0
            Dim wkAct As Decimal = 0
            Dim wkDif As Decimal = 0
            Dim wkPai As Decimal = 0
            Dim wkDue As Decimal = 0
            Dim CatID As Long
            Dim strOpt As String
            ' CatID comes from the hidden column 6 filled by DisplayData. It is read from the raw
            ' Value, not the formatted text.
            CatID = DataGridView1.Rows(Convert.ToInt32(wkX)).Cells(6).Value
            ' FormattedValue is the two-decimal text from CellFormatting, and Convert.ToDecimal
            ' parses it in the current culture, so grouping separators are accepted.
            wkBud = Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkX)).Cells(1).FormattedValue)
            If radAuto.Checked Then
                strOpt = "AUTO"
            Else
                strOpt = "OWN"
            End If
            wkAct = Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkX)).Cells(2).FormattedValue)
            wkDif = Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkX)).Cells(3).FormattedValue)
            wkPai = Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkX)).Cells(4).FormattedValue)
            wkDue = Convert.ToDecimal(DataGridView1.Rows(Convert.ToInt32(wkX)).Cells(5).FormattedValue)
            ' Each category's old Budget rows are deleted just before its insert, so after this
            ' loop the table holds exactly one row per grid row. Categories hidden by "Display
            ' budgets set" are not written back and keep their stored rows. The
            ' values come from FormattedValue, the two-decimal string set in CellFormatting, and
            ' are converted back here: a budget of 1500 is shown as "1,500.00" and read back as
            ' 1500.
            strSQL = "INSERT INTO Budget (CatID, Bud, Act, Diff, Paid, ToPay, Opt) VALUES " & "(" & CatID & "," & wkBud.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & wkAct.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & wkDif.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & wkPai.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & wkDue.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & strOpt & "')"
            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
            dbDest.Open()
            wkCmd = New OleDb.OleDbCommand("DELETE * FROM Budget WHERE CatID = " & CatID, dbDest)
            wkCmd.ExecuteNonQuery()
            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
            wkCmd.ExecuteNonQuery()
            ' One BudgetOption row is added per grid row, all with the same value.
            ' frmBudgetPlanner_Load reads only the first of them.
            strSQL = "INSERT INTO BudgetOption (BudgetOption) VALUES " & "(""" & strOpt & """)"

            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
            wkCmd.ExecuteNonQuery()
            dbDest.Close()
            wkX = wkX + 1
        Next
        ' With no rows in the grid, for example all categories hidden by the filter, this still
        ' stores the chosen mode so that it is restored on the next load.
        If wkX = 0 Then
            strSQL = "INSERT INTO BudgetOption (BudgetOption) VALUES " & "(""" & IIf(radAuto.Checked, "AUTO", "OWN") & """)"
            dbDest.Open()
            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
            wkCmd.ExecuteNonQuery()
            dbDest.Close()
        End If

        ' Puts the form back in view mode and re-enables the navigation buttons that
        ' btnUpdate_Click disabled.
        DataGridView1.ReadOnly = True
        btnMainMenu.Enabled = True
        btnReports.Enabled = True
        btnCategory.Enabled = True
    End Sub

    ''' <summary>
    ''' Keeps Difference equal to Budget minus Actual while the user edits. Paid and Unpaid are
    ''' read, but only Difference is written back.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If e.RowIndex = -1 Or e.ColumnIndex = 3 Then Exit Sub 'Mono raises this again for the Difference set below, even when unchanged

        Dim decBudget As Decimal
        Dim decActual As Decimal
        Dim decDifference As Decimal
        Dim decPaid As Decimal
        ' Cells whose value is not numeric, including blank ones, leave the amount at its default
        ' of 0.
        If IsNumeric(DataGridView1.Rows(e.RowIndex).Cells(1).Value) Then
            decBudget = DataGridView1.Rows(e.RowIndex).Cells(1).Value
        End If
        If IsNumeric(DataGridView1.Rows(e.RowIndex).Cells(2).Value) Then
            decActual = DataGridView1.Rows(e.RowIndex).Cells(2).Value
        End If
        If IsNumeric(DataGridView1.Rows(e.RowIndex).Cells(4).Value) Then
            decPaid = DataGridView1.Rows(e.RowIndex).Cells(4).Value
        End If
        ' For example, Budget "1500" and Actual "1750" set Difference to -250. Writing it raises
        ' this event again for column 3, which the first line ignores.
        decDifference = decBudget - decActual
        Dim decDue As Decimal = decActual - decPaid
        DataGridView1.Rows(e.RowIndex).Cells(3).Value = decDifference
    End Sub


    ''' <summary>
    ''' CheckedChanged fires both when this radio is selected and when it is cleared, so a switch of
    ''' mode runs this handler and radOwn's, and the grid is rebuilt twice.
    ''' </summary>
    Private Sub radAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radAuto.CheckedChanged
        ' The grid has no columns during Load, before DisplayData first runs, so the handler does
        ' nothing then.
        If DataGridView1.Columns.Count = 0 Then Exit Sub
        If radAuto.Checked Then
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = False
            DataGridView1.Columns(4).ReadOnly = False
            DataGridView1.Columns(5).ReadOnly = False
            DataGridView1.Columns(6).ReadOnly = False
        End If

        ' DisplayData recreates the columns and leaves the grid read-only, so the edit rights set
        ' above last only until this call. btnUpdate_Click sets them again when editing starts.
        DisplayData()
        TotalColumn()
    End Sub

    ''' <summary>
    ''' Mirrors radAuto_CheckedChanged. Rebuilding under OWN shows the stored Act values instead of
    ''' the cost sums.
    ''' </summary>
    Private Sub radOwn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOwn.CheckedChanged
        If DataGridView1.Columns.Count = 0 Then Exit Sub
        If radOwn.Checked Then
            DataGridView1.Columns(2).ReadOnly = False
            DataGridView1.Columns(3).ReadOnly = False
            DataGridView1.Columns(4).ReadOnly = False
            DataGridView1.Columns(5).ReadOnly = False
            DataGridView1.Columns(6).ReadOnly = False
        End If

        DisplayData()
        TotalColumn()
    End Sub

    ''' <summary>
    ''' Chooses a help topic by the first visible panel, checked in the order budget, reports,
    ''' category. With none visible, no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlBudget.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\budget.htm")
        ElseIf pnlBudgetReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\budreps.htm")
        ElseIf pnlCatMnt.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorycategorymaint.htm")

        End If
    End Sub


    ''' <summary>
    ''' Clears the report scratch table, fills it for the chosen report and opens a preview. The
    ''' report file name and the formula are handed over through globals set just before the preview
    ''' form is created.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim strSQL As String
        Dim wkCmd As New OleDb.OleDbCommand
        Dim dbDest As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim wkCmdX As OleDb.OleDbCommand = Nothing
        strSQL = "DELETE * FROM TempBudgetReport"
        wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
        dbDest.Open()
        wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
        wkCmd.ExecuteNonQuery()
        dbDest.Close()
        ' DoEvents lets the form repaint between the delete and the slower fill that follows.
        Application.DoEvents()
        ' FillTempTable clears the same table again itself, except for the detail report, which
        ' returns before touching it.
        FillTempTable()

        ' A preview window is opened for each checked report option, each with its own frmPreview
        ' instance.
        If radBuddet.Checked Then
            gsReportFile = "buddet.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
        If radBgover.Checked Then
            gsReportFile = "bgover.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
        If radOtherover.Checked Then
            gsReportFile = "otherover.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
        If radBgpaid.Checked Then
            gsReportFile = "bgpaid.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
        If radOtherpaid.Checked Then
            gsReportFile = "otherpaid.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
        If radBgweek.Checked Then
            gsReportFile = "bgweek.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
        If radBgmonth.Checked Then
            gsReportFile = "bgmonth.rpt"
            gsFormula = ""
            Dim iFrm As New frmPreview
            iFrm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Builds TempBudgetReport rows from Costs joined to Category for the chosen report. Each Costs
    ''' row has six payment slots: deposit, remaining balance and four additional payments. Each
    ''' slot has an amount, a due date, a paid marker and a BG flag. Flagged slots feed the Bg
    ''' reports and unflagged ones the Other reports.
    ''' </summary>
    Sub FillTempTable()
        ' The detail report uses no rows from the scratch table, so it leaves early.
        If radBuddet.Checked Then Exit Sub

        Dim strSQL As String
        Dim wkCmd As New OleDb.OleDbCommand
        Dim dbDest As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim wkCmdX As OleDb.OleDbCommand = Nothing
        strSQL = "DELETE * FROM TempBudgetReport"
        wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
        dbDest.Open()
        wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
        wkCmd.ExecuteNonQuery()
        Application.DoEvents()


        ' The overview, week and month reports share this one fill of unpaid flagged slots. The
        ' later week and month branches are reached only when none of these is checked.
        If radBgover.Checked Or radBgweek.Checked Or radBgmonth.Checked Then
            Dim strConnect As String
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            Dim iRow As Int32
            Dim drRow As DataRow, dr As DataRow

            strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                  "Data Source=" & gsDBFile & ";" & _
                  "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            ' Selects cost rows with at least one slot flagged 'Y'. Category name and ID are
            ' listed first, so drRow(1) below is the category ID.
            strSQL = "SELECT Category.CatNam, Category.CatID, * FROM Costs INNER JOIN Category ON Costs.CatID = Category.CatID WHERE (((Costs.DepPayBG)='Y')) OR (((Costs.BalPayBG)='Y')) OR (((Costs.AddPay1BG)='Y')) OR (((Costs.AddPay2BG)='Y')) OR (((Costs.AddPay3BG)='Y')) OR (((Costs.AddPay4BG)='Y'));"
            da = New OleDb.OleDbDataAdapter(strSQL, strConnect)
            dt = New DataTable()
            da.Fill(dt)
            ' With no matching costs, the connection opened above is closed before leaving and the
            ' table stays empty.
            If dt.Rows.Count = 0 Then
                dbDest.Close()
                Exit Sub
            Else

                iRow = 0
                For Each dr In dt.Rows
                    drRow = dt.Rows(iRow)
                    ' A slot is listed only when it has a due date and a non-zero amount. Here
                    ' that means the deposit.
                    If drRow("DepDue") <> "" And drRow("DepVal") <> 0 Then
                        ' The slot must also be flagged and have an empty paid marker. For
                        ' example, a flagged deposit of 250 with no paid marker gives one row with
                        ' AmountDue 250 and PayType Deposit.
                        If drRow("DepPayBG") = "Y" And drRow("DepPaid") = "" Then
                            ' Only the category name goes in as a parameter. The ID and the amount
                            ' are placed into the text, the amount in invariant culture, and the
                            ' due date in quotes in the current culture's date format.
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("DepVal")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'Deposit'," & _
                                "'" & Convert.ToDateTime(drRow("DepDue")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            ' OleDb binds parameters by position, so this value fills the single ?
                            ' placeholder and the name given here does not matter.
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    ' The remaining balance follows the same rule as the deposit, with BalFullPaid
                    ' as its paid marker.
                    If drRow("BalDue") <> "" And drRow("RemBal") <> 0 Then
                        If drRow("BalPayBG") = "Y" And drRow("BalFullPaid") = "" Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("RemBal")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'Remaining Balance'," & _
                                "'" & Convert.ToDateTime(drRow("BalDue")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    ' The four additional payments repeat the pattern with their own amount, date,
                    ' marker and flag columns. The PayType text is a fixed string per slot.
                    If drRow("AddPay1Due") <> "" And drRow("AddPay1") <> 0 Then
                        If drRow("AddPay1BG") = "Y" And drRow("AddPay1Paid") = "" Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay1")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'1st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay1Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay2Due") <> "" And drRow("AddPay2") <> 0 Then
                        If drRow("AddPay2BG") = "Y" And drRow("AddPay2Paid") = "" Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay2")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'2st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay2Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay3Due") <> "" And drRow("AddPay3") <> 0 Then
                        If drRow("AddPay3BG") = "Y" And drRow("AddPay3Paid") = "" Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay3")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'3st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay3Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay4Due") <> "" And drRow("AddPay4") <> 0 Then
                        If drRow("AddPay4BG") = "Y" And drRow("AddPay4Paid") = "" Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay4")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'4st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay4Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    iRow = iRow + 1
                Next

            End If

        ElseIf radOtherover.Checked Then
            Dim strConnect As String
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            Dim iRow As Int32
            Dim drRow As DataRow, dr As DataRow

            strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                  "Data Source=" & gsDBFile & ";" & _
                  "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            ' Selects rows with at least one slot whose flag is not 'Y'. In SQL a null flag does
            ' not satisfy <>, so a row whose flags are all null is not selected.
            strSQL = "SELECT Category.CatNam, Category.CatID, * FROM Costs INNER JOIN Category ON Costs.CatID = Category.CatID WHERE (((Costs.DepPayBG)<>'Y')) OR (((Costs.BalPayBG)<>'Y')) OR (((Costs.AddPay1BG)<>'Y')) OR (((Costs.AddPay2BG)<>'Y')) OR (((Costs.AddPay3BG)<>'Y')) OR (((Costs.AddPay4BG)<>'Y'));"
            da = New OleDb.OleDbDataAdapter(strSQL, strConnect)
            dt = New DataTable()
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                dbDest.Close()
                Exit Sub
            Else

                iRow = 0
                For Each dr In dt.Rows
                    drRow = dt.Rows(iRow)
                    If drRow("DepDue") <> "" And drRow("DepVal") <> 0 Then
                        ' For this report a slot must be unflagged, unpaid and due on or before
                        ' today. For example, an unpaid unflagged deposit due tomorrow is left out
                        ' until its due date.
                        If drRow("DepPayBG") <> "Y" And drRow("DepPaid") = "" And Convert.ToDateTime(drRow("DepDue")) <= Today Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("DepVal")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'Deposit'," & _
                                "'" & Convert.ToDateTime(drRow("DepDue")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("BalDue") <> "" And drRow("RemBal") <> 0 Then
                        If drRow("BalPayBG") <> "Y" And drRow("BalFullPaid") = "" And Convert.ToDateTime(drRow("BalDue")) <= Today Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("RemBal")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'Remaining Balance'," & _
                                "'" & Convert.ToDateTime(drRow("BalDue")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay1Due") <> "" And drRow("AddPay1") <> 0 Then
                        If drRow("AddPay1BG") <> "Y" And drRow("AddPay1Paid") = "" And Convert.ToDateTime(drRow("AddPay1Due")) <= Today Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay1")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'1st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay1Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay2Due") <> "" And drRow("AddPay2") <> 0 Then
                        If drRow("AddPay2BG") <> "Y" And drRow("AddPay2Paid") = "" And Convert.ToDateTime(drRow("AddPay2Due")) <= Today Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay2")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'2st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay2Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay3Due") <> "" And drRow("AddPay3") <> 0 Then
                        If drRow("AddPay3BG") <> "Y" And drRow("AddPay3Paid") = "" And Convert.ToDateTime(drRow("AddPay3Due")) <= Today Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay3")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'3st Additional'," & _
                                "'" & Convert.ToDateTime(drRow("AddPay3Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    If drRow("AddPay4Due") <> "" And drRow("AddPay4") <> 0 Then
                        If drRow("AddPay4BG") <> "Y" And drRow("AddPay4Paid") = "" And Convert.ToDateTime(drRow("AddPay4Due")) <= Today Then
                            strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, AmountDue, PayType, DueDate) VALUES " & _
                                "(?," & drRow(1) & "," & Convert.ToDecimal(drRow("AddPay4")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'4st Additional'," & _
                               "'" & Convert.ToDateTime(drRow("AddPay4Due")) & "'" & ")"
                            wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                            wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                            wkCmd.ExecuteNonQuery()
                        End If
                    End If
                    iRow = iRow + 1
                Next

            End If
        ElseIf radBgpaid.Checked Then
            Dim strConnect As String
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            Dim iRow As Int32
            Dim drRow As DataRow, dr As DataRow

            strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                  "Data Source=" & gsDBFile & ";" & _
                  "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            ' Uses the same selection as the flagged overview, but it totals each cost row instead
            ' of listing each slot.
            strSQL = "SELECT Category.CatNam, Category.CatID, * FROM Costs INNER JOIN Category ON Costs.CatID = Category.CatID WHERE (((Costs.DepPayBG)='Y')) OR (((Costs.BalPayBG)='Y')) OR (((Costs.AddPay1BG)='Y')) OR (((Costs.AddPay2BG)='Y')) OR (((Costs.AddPay3BG)='Y')) OR (((Costs.AddPay4BG)='Y'));"
            da = New OleDb.OleDbDataAdapter(strSQL, strConnect)
            dt = New DataTable()
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                dbDest.Close()
                Exit Sub
            Else

                iRow = 0
                For Each dr In dt.Rows
                    drRow = dt.Rows(iRow)
                    ' The totals start at zero for every cost row, so each inserted row covers one
                    ' Costs row, not a whole category.
                    Dim decPaid As Decimal = 0
                    Dim decToPay As Decimal = 0
                    ' Each flagged slot with a non-zero amount goes to exactly one of the two
                    ' totals: Paid when its marker is set, ToPay when it is empty. For example, a
                    ' paid deposit of 200 and an open balance of 800 give Paid 200 and ToPay 800.
                    If drRow("DepPaid") <> "" And drRow("DepPayBG") = "Y" And drRow("DepVal") <> 0 Then
                        decPaid = decPaid + drRow("DepVal")
                    End If
                    If drRow("DepPaid") = "" And drRow("DepPayBG") = "Y" And drRow("DepVal") <> 0 Then
                        decToPay = decToPay + drRow("DepVal")
                    End If

                    If drRow("BalFullPaid") <> "" And drRow("BalPayBG") = "Y" And drRow("RemBal") <> 0 Then
                        decPaid = decPaid + drRow("RemBal")
                    End If
                    If drRow("BalFullPaid") = "" And drRow("BalPayBG") = "Y" And drRow("RemBal") <> 0 Then
                        decToPay = decToPay + drRow("RemBal")
                    End If
                    If drRow("AddPay1Paid") <> "" And drRow("AddPay1BG") = "Y" And drRow("AddPay1") <> 0 Then
                        decPaid = decPaid + drRow("AddPay1")
                    End If
                    If drRow("AddPay1Paid") = "" And drRow("AddPay1BG") = "Y" And drRow("AddPay1") <> 0 Then
                        decToPay = decToPay + drRow("AddPay1")
                    End If
                    If drRow("AddPay2Paid") <> "" And drRow("AddPay2BG") = "Y" And drRow("AddPay2") <> 0 Then
                        decPaid = decPaid + drRow("AddPay2")
                    End If
                    If drRow("AddPay2Paid") = "" And drRow("AddPay2BG") = "Y" And drRow("AddPay2") <> 0 Then
                        decToPay = decToPay + drRow("AddPay2")
                    End If
                    If drRow("AddPay3Paid") <> "" And drRow("AddPay3BG") = "Y" And drRow("AddPay3") <> 0 Then
                        decPaid = decPaid + drRow("AddPay3")
                    End If
                    If drRow("AddPay3Paid") = "" And drRow("AddPay3BG") = "Y" And drRow("AddPay3") <> 0 Then
                        decToPay = decToPay + drRow("AddPay3")
                    End If
                    If drRow("AddPay4Paid") <> "" And drRow("AddPay4BG") = "Y" And drRow("AddPay4") <> 0 Then
                        decPaid = decPaid + drRow("AddPay4")
                    End If
                    If drRow("AddPay4Paid") = "" And drRow("AddPay4BG") = "Y" And drRow("AddPay4") <> 0 Then
                        decToPay = decToPay + drRow("AddPay4")
                    End If

                    ' One row is inserted for every selected cost row, even when both totals are
                    ' zero.
                    strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, Paid, ToPay) VALUES " & _
                            "(?," & drRow(1) & "," & decPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & decToPay.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                    wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                    wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                    wkCmd.ExecuteNonQuery()

                    iRow = iRow + 1
                Next

            End If
        ElseIf radOtherpaid.Checked Then
            Dim strConnect As String
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            Dim iRow As Int32
            Dim drRow As DataRow, dr As DataRow

            strConnect = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                  "Data Source=" & gsDBFile & ";" & _
                  "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            ' Totals the unflagged slots, using the same selection as the other overview.
            strSQL = "SELECT Category.CatNam, Category.CatID, * FROM Costs INNER JOIN Category ON Costs.CatID = Category.CatID WHERE (((Costs.DepPayBG)<>'Y')) OR (((Costs.BalPayBG)<>'Y')) OR (((Costs.AddPay1BG)<>'Y')) OR (((Costs.AddPay2BG)<>'Y')) OR (((Costs.AddPay3BG)<>'Y')) OR (((Costs.AddPay4BG)<>'Y'));"
            da = New OleDb.OleDbDataAdapter(strSQL, strConnect)
            dt = New DataTable()
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                dbDest.Close()
                Exit Sub
            Else

                iRow = 0
                For Each dr In dt.Rows
                    drRow = dt.Rows(iRow)
                    Dim decPaid As Decimal = 0
                    Dim decToPay As Decimal = 0
                    ' The same split as the flagged totals, but counting only slots whose flag is
                    ' not 'Y'.
                    If drRow("DepPaid") <> "" And drRow("DepPayBG") <> "Y" And drRow("DepVal") <> 0 Then
                        decPaid = decPaid + drRow("DepVal")
                    End If
                    If drRow("DepPaid") = "" And drRow("DepPayBG") <> "Y" And drRow("DepVal") <> 0 Then
                        decToPay = decToPay + drRow("DepVal")
                    End If

                    If drRow("BalFullPaid") <> "" And drRow("BalPayBG") <> "Y" And drRow("RemBal") <> 0 Then
                        decPaid = decPaid + drRow("RemBal")
                    End If
                    If drRow("BalFullPaid") = "" And drRow("BalPayBG") <> "Y" And drRow("RemBal") <> 0 Then
                        decToPay = decToPay + drRow("RemBal")
                    End If
                    If drRow("AddPay1Paid") <> "" And drRow("AddPay1BG") <> "Y" And drRow("AddPay1") <> 0 Then
                        decPaid = decPaid + drRow("AddPay1")
                    End If
                    If drRow("AddPay1Paid") = "" And drRow("AddPay1BG") <> "Y" And drRow("AddPay1") <> 0 Then
                        decToPay = decToPay + drRow("AddPay1")
                    End If
                    If drRow("AddPay2Paid") <> "" And drRow("AddPay2BG") <> "Y" And drRow("AddPay2") <> 0 Then
                        decPaid = decPaid + drRow("AddPay2")
                    End If
                    If drRow("AddPay2Paid") = "" And drRow("AddPay2BG") <> "Y" And drRow("AddPay2") <> 0 Then
                        decToPay = decToPay + drRow("AddPay2")
                    End If
                    If drRow("AddPay3Paid") <> "" And drRow("AddPay3BG") <> "Y" And drRow("AddPay3") <> 0 Then
                        decPaid = decPaid + drRow("AddPay3")
                    End If
                    If drRow("AddPay3Paid") = "" And drRow("AddPay3BG") <> "Y" And drRow("AddPay3") <> 0 Then
                        decToPay = decToPay + drRow("AddPay3")
                    End If
                    If drRow("AddPay4Paid") <> "" And drRow("AddPay4BG") <> "Y" And drRow("AddPay4") <> 0 Then
                        decPaid = decPaid + drRow("AddPay4")
                    End If
                    If drRow("AddPay4Paid") = "" And drRow("AddPay4BG") <> "Y" And drRow("AddPay4") <> 0 Then
                        decToPay = decToPay + drRow("AddPay4")
                    End If

                    ' Unlike the flagged totals, a cost row is written only when at least one
                    ' total is non-zero.
                    If Not decPaid = 0 Or Not decToPay = 0 Then
                        strSQL = "INSERT INTO TempBudgetReport (CatNam, CatID, Paid, ToPay) VALUES " & _
                                "(?," & drRow(1) & "," & decPaid.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & decToPay.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                        wkCmdX = New OleDb.OleDbCommand(strSQL, dbDest)
                        wkCmd = New OleDb.OleDbCommand(strSQL, dbDest)
                        wkCmd.Parameters.AddWithValue("@CatNam", drRow("CatNam"))
                        wkCmd.ExecuteNonQuery()
                    End If

                    iRow = iRow + 1
                Next
            End If

        ElseIf radBgweek.Checked Then

        ElseIf radBgmonth.Checked Then
        End If
        ' Closes the single connection used for the delete and every insert above.
        dbDest.Close()

    End Sub

    ''' <summary>
    ''' Switches to edit mode. Main menu, reports and category are disabled, so the form cannot be
    ''' left from them with unsaved edits, and Save takes the place of Update.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        btnUpdate.Enabled = False
        btnUpdate.Visible = False
        btnSave.Enabled = True
        btnSave.Visible = True
        DataGridView1.ReadOnly = False
        btnMainMenu.Enabled = False
        btnReports.Enabled = False
        btnCategory.Enabled = False
        ' Difference is always read-only because CellValueChanged computes it. Actual is editable
        ' only in OWN mode, because in AUTO it comes from the cost sums.
        If radAuto.Checked Then
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = False
            DataGridView1.Columns(5).ReadOnly = False
        End If
        If radOwn.Checked Then
            DataGridView1.Columns(2).ReadOnly = False
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = False
            DataGridView1.Columns(5).ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Saves through sbSaveData and then returns the buttons to view mode. The grid itself is made
    ''' read-only inside sbSaveData.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        sbSaveData()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        btnUpdate.Enabled = True
        btnUpdate.Visible = True
        btnSave.Enabled = False
        btnSave.Visible = False
        btnMainMenu.Enabled = True
        btnReports.Enabled = True
        btnCategory.Enabled = True
    End Sub


    ''' <summary>
    ''' Leaves from the category panel. The category state is cleared before the main menu is shown
    ''' and this form is disposed.
    ''' </summary>
    Private Sub btnMainMenu7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu7.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Returns to the budget panel without saving, which discards any category name that was typed.
    ''' </summary>
    Private Sub btnBackCat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackCat.Click
        mMode = ""
        pnlBudget.Visible = True
        pnlBudget.BringToFront()
        pnlCatMnt.Visible = False

    End Sub

    ''' <summary>
    ''' Swaps Add for Save and enables the text box. The box is cleared after focusing, so it always
    ''' starts empty.
    ''' </summary>
    Private Sub btnAddCat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCat.Click
        btnAddCat.Visible = False
        btnSavCat.Visible = True
        btnSavCat.BringToFront()
        mMode = "AddCat"
        txtCatMnt.Enabled = True
        txtCatMnt.Focus()
        txtCatMnt.Text = ""

    End Sub

    ''' <summary>
    ''' Adds one category to several databases in turn: the control database, the base database and
    ''' each created client database. Each insert commits on its own, so a failure part way leaves
    ''' the category in the databases already written.
    ''' </summary>
    Private Sub btnSavCat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavCat.Click
        ' An empty name is refused and focus goes back to the box. No check is made here for a
        ' name that already exists.
        If txtCatMnt.Text = "" Then
            MessageBox.Show("Please enter the new category", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCatMnt.Focus()
            Exit Sub
        End If

        Dim scn As OleDb.OleDbConnection
        Dim sCmd As OleDb.OleDbCommand
        Dim SQL As String

        Dim newCmd As New OleDb.OleDbCommand
        scn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsCtrlDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' The name is passed as a positional parameter, so its text is never placed into the SQL.
        SQL = "Insert INTO Category (CatNam) VALUES(?);"
        sCmd = New OleDb.OleDbCommand(SQL, scn)
        scn.Open()
        newCmd = New OleDb.OleDbCommand(SQL, scn)
        newCmd.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
        newCmd.ExecuteNonQuery()
        scn.Close()


        Application.DoEvents()

        'Add data to main database
        Dim newCmd2 As New OleDb.OleDbCommand
        Dim scn2 As OleDb.OleDbConnection
        Dim sCmd2 As OleDb.OleDbCommand
        scn2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsBaseDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        SQL = "Insert INTO Category (CatNam) VALUES(?);"
        sCmd2 = New OleDb.OleDbCommand(SQL, scn2)
        scn2.Open()
        newCmd2 = New OleDb.OleDbCommand(SQL, scn2)
        newCmd2.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
        newCmd2.ExecuteNonQuery()
        scn2.Close()
        Application.DoEvents()


        'Update the user databases - to make the list of categories identical for all users
        ' The list of user databases is read from the database control file
        Dim strsql2 As String
        Dim da2 As OleDb.OleDbDataAdapter
        Dim dt2 As DataTable
        Dim dr2 As DataRow
        Dim strClientDBFilePath As String
        Dim ClientDBFile As String

        Dim strConnect2 As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
              "Data Source=" & gsCtrlDBFile & ";" & _
              "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' Only client databases flagged as created are updated. With no such rows the loop does
        ' nothing.
        strsql2 = "SELECT * FROM ClientDBs WHERE DBCreated = 'Y';"

        da2 = New OleDb.OleDbDataAdapter(strsql2, strConnect2)
        dt2 = New DataTable()
        da2.Fill(dt2)

        For Each dr2 In dt2.Rows
            ClientDBFile = dr2("DBName").ToString

            ' Client database files are located by name inside the application folder.
            strClientDBFilePath = gsAppPath & "\" & ClientDBFile

            Dim newCmd3 As New OleDb.OleDbCommand
            Dim scn3 As OleDb.OleDbConnection
            Dim sCmd3 As OleDb.OleDbCommand

            ' add category 
            scn3 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & strClientDBFilePath & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            SQL = "Insert INTO Category (CatNam) VALUES(?);"
            sCmd3 = New OleDb.OleDbCommand(SQL, scn3)
            scn3.Open()
            newCmd3 = New OleDb.OleDbCommand(SQL, scn3)
            newCmd3.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
            newCmd3.ExecuteNonQuery()
            scn3.Close()
            Application.DoEvents()
        Next

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        pnlBudget.Visible = True
        pnlBudget.BringToFront()
        pnlCatMnt.Visible = False
        mMode = ""
        ' Rebuilds the grid so that the new category appears, with a zero budget, when all
        ' categories are shown, and refreshes the totals.
        DisplayData()
        TotalColumn()


    End Sub

    ''' <summary>
    ''' Opens the category panel in its idle state: the text box is disabled until Add is pressed,
    ''' and the other panels are hidden.
    ''' </summary>
    Private Sub btnCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory.Click
        txtCatMnt.Enabled = False
        btnAddCat.Visible = True
        btnSavCat.Visible = False

        pnlCatMnt.Visible = True
        pnlCatMnt.BringToFront()
        pnlBudget.Visible = False
        pnlBudgetReports.Visible = False
        txtCatMnt.Text = ""
    End Sub

    ''' <summary>
    ''' Switching between showing all categories and only budgeted ones fires this handler and
    ''' optBudSet's, so the grid is rebuilt from the database twice.
    ''' </summary>
    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        Call DisplayData()
        Call TotalColumn()
    End Sub

    ''' <summary>
    ''' Rebuilds under the new filter. Only categories with a non-zero budget are shown when optAll
    ''' is not checked.
    ''' </summary>
    Private Sub optBudSet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBudSet.CheckedChanged
        Call DisplayData()
        Call TotalColumn()
    End Sub


    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub radOtherover_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOtherover.CheckedChanged

    End Sub


    Private Sub radBgover_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radBgover.CheckedChanged

    End Sub


    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub
End Class
