Imports WEDDINGPLANNERS

''' <summary>The budget planner, opened from the client menu.</summary>
Public Class BudgetPlannerTests

    ''' <summary>
    ''' The CatID that the setup rows are written under. The tests find its grid line by the name
    ''' "Wedding Cake", and the display test below relies on category 14 carrying that name.
    ''' </summary>
    Private Const Cake As Integer = 14

    ''' <summary>The wedding cake: 2350 in all, a deposit of 500 paid and 1850 still to pay, both by the bride and groom; a budget of 2000.</summary>
    Private Shared Sub CakeCostsAndBudget()
        ' This Costs row supplies the actual spend that the planner shows. TotCos 2350 is split
        ' into a paid deposit of 500 (DepVal) and a remaining balance of 1850 (RemBal).
        TestDb.Execute(gsDBFile, "INSERT INTO Costs (CatID, TotCos, DepVal, DepDue, DepPaid, DepPayBG, RemBal, BalDue, BalPayBG) VALUES (?, 2350, 500, '01/06/2028', 'Y', 'Y', 1850, '01/09/2028', 'Y')", Cake)
        ' Act and Diff are stored as 0 here. The display test still expects an actual of 2,350, so
        ' the actual comes from Costs when the planner loads, not from this row.
        TestDb.Execute(gsDBFile, "INSERT INTO Budget (CatID, Bud, Act, Diff, Paid, ToPay, Opt) VALUES (?, 2000, 0, 0, 500, 1850, 'AUTO')", Cake)
    End Sub

    ''' <summary>
    ''' Single throws when no grid line, or more than one, carries the item in column 0. Some tests
    ''' call this only as an existence check.
    ''' </summary>
    Private Shared Function Line(planner As frmBudgetPlanner, item As String) As DataGridViewRow
        Return planner.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = item)
    End Function

    <Fact>
    Public Sub ABudgetEnteredForACategoryIsSaved()
        ' No setup action is given, so Budget has no row for the cake before the save and the save
        ' must create one.
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)()
        ClientScreens.ClickAt(planner.btnUpdate)
        Dim cakeRow = Line(planner, "Wedding Cake").Index
        ' Column 1 is the budget and column 4 the amount paid, in the column order that the
        ' display test asserts.
        ClientScreens.Type(planner.DataGridView1, cakeRow, 1, "2000")
        ClientScreens.Type(planner.DataGridView1, cakeRow, 4, "500")
        ClientScreens.ClickAt(planner.btnSave)

        Assert.True(Ui.Said("Data saved successfully"))
        Dim saved = TestDb.Query(gsDBFile, "SELECT * FROM Budget WHERE CatID = ?", Cake).Rows.Cast(Of DataRow)().Single()
        ' Diff is 2000 because the budget of 2000 has an actual of 0 taken from it: this test has
        ' no Costs row.
        Assert.Equal({2000D, 500D, 2000D}, {CDec(saved("Bud")), CDec(saved("Paid")), CDec(saved("Diff"))})
        Assert.Equal("AUTO", saved("Opt"))
    End Sub

    <Fact>
    Public Sub ASavedBudgetEditedAsShownIsSavedAndANonNumberCountsAsNought()
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)(AddressOf CakeCostsAndBudget)
        ClientScreens.ClickAt(planner.btnUpdate)
        Dim cakeRow = Line(planner, "Wedding Cake").Index
        ' The value is typed as the grid formats it, with a thousands separator and decimals, and
        ' must be read back as 2500.
        ClientScreens.Type(planner.DataGridView1, cakeRow, 1, "2,500.00")
        ' Text that is not a number is saved as 0 rather than rejected.
        ClientScreens.Type(planner.DataGridView1, cakeRow, 4, "abc")
        ClientScreens.ClickAt(planner.btnSave)

        Dim saved = TestDb.Query(gsDBFile, "SELECT * FROM Budget WHERE CatID = ?", Cake).Rows.Cast(Of DataRow)().Single()
        Assert.Equal({2500D, 0D}, {CDec(saved("Bud")), CDec(saved("Paid"))})
    End Sub

    <Fact>
    Public Sub ActualCostsComeFromCostsWithTheDifferencePaidAndToPay()
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)(AddressOf CakeCostsAndBudget)
        Dim cakeRow = Line(planner, "Wedding Cake")
        ' Columns 1 to 5 hold budget 2000, actual 2350 from TotCos, difference 2000 - 2350 = -350,
        ' paid 500 and to pay 1850, each with two decimals.
        Assert.Equal({"2,000.00", "2,350.00", "-350.00", "500.00", "1,850.00"}, Enumerable.Range(1, 5).Select(Function(i) CStr(cakeRow.Cells(i).FormattedValue)).ToArray())
        ' The total actual equals the cake's 2,350 because the cake is the only category with a
        ' cost.
        Assert.Equal("2,350.00", planner.txtTotAct.Text)
    End Sub

    <Fact>
    Public Sub AllCategoriesOrOnlyThoseWithABudget()
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)(AddressOf CakeCostsAndBudget)
        Dim all = TestDb.Query(gsDBFile, "SELECT * FROM Category").Rows.Count
        Assert.Equal(all, planner.DataGridView1.Rows.Count)
        ' optBudSet narrows the grid to the one category seeded with a budget, and optAll brings
        ' back every Category row.
        planner.optBudSet.Checked = True
        Assert.Equal({"Wedding Cake"}, planner.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray())
        planner.optAll.Checked = True
        Assert.Equal(all, planner.DataGridView1.Rows.Count)
    End Sub

    <Fact>
    Public Sub ANewCategoryGoesIntoEveryDatabaseAndTheGrid()
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)()
        Ui.Click(planner.btnCategory)
        Ui.Click(planner.btnAddCat)
        planner.txtCatMnt.Text = "Fireworks"
        Ui.Click(planner.btnSavCat)

        ' The control, base and client databases must each hold exactly one Fireworks row.
        For Each file In {gsCtrlDBFile, gsBaseDBFile, gsDBFile}
            Assert.Equal(1, TestDb.Query(file, "SELECT * FROM Category WHERE CatNam = ?", "Fireworks").Rows.Count)
        Next
        Assert.True(planner.pnlBudget.Visible)
        ' Line throws unless Fireworks appears exactly once, so the grid must be refreshed after
        ' the category is saved.
        Line(planner, "Fireworks")
    End Sub

    ''' <summary>
    ''' rows is the expected TempBudgetReport contents, lines joined by ";" and each given as
    ''' CatNam|AmountDue|Paid|ToPay, with "" meaning no rows. For radBgpaid the expected line is
    ''' AmountDue null, Paid 500 and ToPay 1850; the week and month reports expect AmountDue 1850
    ''' with the other two null.
    ''' </summary>
    <Theory>
    <InlineData("radBuddet", "buddet.rpt", "")>
    <InlineData("radBgpaid", "bgpaid.rpt", "Wedding Cake||500|1850")>
    <InlineData("radOtherpaid", "otherpaid.rpt", "")>
    <InlineData("radBgweek", "bgweek.rpt", "Wedding Cake|1850||")>
    <InlineData("radBgmonth", "bgmonth.rpt", "Wedding Cake|1850||")>
    Public Sub EachReportIsPreviewedWithItsRows(radio As String, report As String, rows As String)
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)(AddressOf CakeCostsAndBudget)
        Ui.Click(planner.btnReports)
        Assert.True(planner.pnlBudgetReports.Visible)
        CType(planner.pnlBudgetReports.Controls(radio), RadioButton).Checked = True
        Ui.Click(planner.btnPrint)

        ' Single fails unless Print produced exactly one preview.
        Dim shown = ToDo.Previews().Single()
        Assert.Contains("Report: " & gsReportPath & "\" & report, shown)
        Assert.Contains("Database: " & gsDBFile, shown)
        Assert.Equal(rows, String.Join(";", TestDb.Query(gsDBFile, "SELECT * FROM TempBudgetReport").Rows.Cast(Of DataRow)().
            Select(Function(r) r("CatNam").ToString() & "|" & Amount(r("AmountDue")) & "|" & Amount(r("Paid")) & "|" & Amount(r("ToPay")))))
    End Sub

    ''' <summary>
    ''' A null becomes an empty string and an amount is printed without decimals, so 1850.00 reads
    ''' as 1850.
    ''' </summary>
    Private Shared Function Amount(v As Object) As String
        Return If(IsDBNull(v), "", CDec(v).ToString("0"))
    End Function

    <Fact>
    Public Sub SavingWithOnlyBudgetsSetShownKeepsTheOtherCategoriesAmounts()
        ' This Budget row has Bud 0 with Paid 500 and ToPay 1850, and there is no Costs row. The
        ' test name treats a zero budget as a category without one, which is hidden under
        ' optBudSet.
        Dim planner = ClientScreens.Open(Of frmBudgetPlanner)(Sub() TestDb.Execute(gsDBFile, "INSERT INTO Budget (CatID, Bud, Act, Diff, Paid, ToPay, Opt) VALUES (?, 0, 0, 0, 500, 1850, 'AUTO')", Cake))
        planner.optBudSet.Checked = True
        ClientScreens.ClickAt(planner.btnUpdate)
        ClientScreens.ClickAt(planner.btnSave)
        Dim kept = TestDb.Query(gsDBFile, "SELECT * FROM Budget WHERE CatID = ?", Cake).Rows.Cast(Of DataRow)().Single()
        ' A save made while the cake line is filtered out must leave its 500 and 1850 untouched.
        Assert.Equal({500D, 1850D}, {CDec(kept("Paid")), CDec(kept("ToPay"))})
    End Sub

End Class
