Imports WEDDINGPLANNERS

''' <summary>The Costs screen, opened as the program opens it, on a fresh client's database.</summary>
Public Class CostsTests

    Private ReadOnly Forms As WEDDINGPLANNERS.My.MyProject.MyForms = WEDDINGPLANNERS.My.MyProject.Forms

    Private Function NewClientWithCakeSupplier() As Object
        Ui.Reset()
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, CatID) VALUES (?, ?)", "Sugar Bakery", 14)
        Forms.frmCake = Nothing
        Forms.frmCosts = Nothing
        Forms.frmBudgetPlanner = Nothing
        Return TestDb.Query(gsDBFile, "SELECT SupID FROM Suppliers").Rows(0)("SupID")
    End Function

    <Fact>
    Public Sub CostSavedFromTheCakeScreenIsTheActualOfWeddingCakeInTheBudgetPlanner()
        Dim supID = NewClientWithCakeSupplier()
        Dim cake = Forms.frmCake
        cake.Show()
        Ui.Pump()
        Ui.Click(cake.btnCosts)
        Dim costs = Forms.frmCosts
        Ui.Pump()
        Assert.Equal(14, CInt(costs.cboCategory.SelectedValue))

        ' A deposit of 500 paid by the bride and groom, and the remaining 1500 still to pay.
        Dim row = costs.grdCosts.Rows(costs.grdCosts.Rows.Add())
        costs.grdCosts.CurrentCell = row.Cells("SupID")
        costs.grdCosts.BeginEdit(True)
        CType(costs.grdCosts.EditingControl, ComboBox).SelectedIndex = 0
        costs.grdCosts.EndEdit()
        row.Cells("TotCos").Value = "2000"
        row.Cells("DepVal").Value = "500"
        row.Cells("DepDue").Value = "1/6/2027"
        row.Cells("DepPaid").Value = True
        row.Cells("DepPayBG").Value = True
        row.Cells("RemBal").Value = "1500"
        row.Cells("BalDue").Value = "01/09/2027"
        row.Cells("BalPayBG").Value = True
        Ui.Click(costs.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))

        Dim saved = TestDb.Query(gsDBFile, "SELECT * FROM Costs").Rows
        Assert.Equal(1, saved.Count)
        Assert.Equal(14, CInt(saved(0)("CatID")))
        Assert.Equal(CInt(supID), CInt(saved(0)("SupID")))
        Assert.Equal("01/06/2027", saved(0)("DepDue"))
        Assert.Equal("Y", saved(0)("DepPaid"))
        Assert.Equal("", saved(0)("BalFullPaid"))
        Assert.Equal("", saved(0)("AddPay1Due"))
        Assert.Equal(0D, CDec(saved(0)("AddPay1")))

        Ui.Click(costs.btnBack)
        Assert.True(cake.Visible)

        Dim planner = Forms.frmBudgetPlanner
        planner.Show()
        Ui.Pump()
        planner.optAll.Checked = True
        Dim cakeRow = planner.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "Wedding Cake")
        Assert.Equal(2000D, CDec(cakeRow.Cells(2).Value))
    End Sub

    <Theory>
    <InlineData("TotCos", "2000 pounds", "Please enter the costs without the currency symbol")>
    <InlineData("DepDue", "31/02/2027", "Please enter the dates as dd/mm/yyyy")>
    Public Sub SaveRefusesAnAmountOrDateThatIsNotOneAndKeepsTheSavedCosts(column As String, typed As String, message As String)
        NewClientWithCakeSupplier()
        TestDb.Execute(gsDBFile, "INSERT INTO Costs (CatID, TotCos) VALUES (14, 300)")
        Dim cake = Forms.frmCake
        cake.Show()
        Ui.Pump()
        Ui.Click(cake.btnCosts)
        Dim costs = Forms.frmCosts
        Ui.Pump()
        Assert.Equal(1, costs.grdCosts.Rows.Count - 1)

        Dim row = costs.grdCosts.Rows(costs.grdCosts.Rows.Add())
        row.Cells("TotCos").Value = "2000"
        row.Cells(column).Value = typed
        Ui.Click(costs.btnSave)

        Assert.True(Ui.Said(message))
        Assert.False(Ui.Said("Data saved successfully"))
        Dim saved = TestDb.Query(gsDBFile, "SELECT TotCos FROM Costs").Rows
        Assert.Equal(1, saved.Count)
        Assert.Equal(300D, CDec(saved(0)("TotCos")))
    End Sub

End Class
