Imports WEDDINGPLANNERS

''' <summary>The Costs screen, reached from the program's start as a user reaches it.</summary>
Public Class CostsTests

    ''' <summary>
    ''' Holds the My.Forms object, so each Forms.frmX read gives the current default instance,
    ''' including a new one after an earlier instance was disposed.
    ''' </summary>
    Private ReadOnly Forms As WEDDINGPLANNERS.My.MyProject.MyForms = WEDDINGPLANNERS.My.MyProject.Forms

    ''' <summary>A client with a cake supplier (and any rows given), open on the client menu.</summary>
    Private Function OpenClient(ParamArray costsSQL() As String) As frmMainMenu
        Dim menu = Session.SignIn()
        ' The client's wedding is 100 days after today.
        TestDb.NewClient("Anna", "Ben", Today.AddDays(100))
        menu.optActive.Checked = True 'the client list is read again as the user shows active, then all clients
        menu.optAll.Checked = True
        Session.DoubleClickClient(0)
        ' One supplier in category 14, the category the cake screen fixes, goes into the open
        ' client's database. gsDBFile points there only after the double-click, which is why this
        ' comes after it.
        TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, CatID) VALUES (?, ?)", "Sugar Bakery", 14)
        ' Any rows given are added the same way, before a screen reads them.
        For Each s In costsSQL
            TestDb.Execute(gsDBFile, s)
        Next
        Return menu
    End Function

    ''' <summary>Client menu, To Do List, Wedding Cake, Costs: returns the cake screen.</summary>
    Private Function CakeCosts(menu As frmMainMenu) As frmCake
        ' Costs is opened from the cake screen, which must be hidden while Costs shows.
        Session.Click(menu.lblToDo)
        Session.Click(Forms.frmToDoList.lblCake)
        Dim cake = Forms.frmCake
        Ui.Click(cake.btnCosts)
        Assert.True(Forms.frmCosts.Visible)
        Assert.False(cake.Visible)
        Return cake
    End Function

    <Fact>
    Public Sub CostSavedFromTheCakeScreenIsTheActualOfWeddingCakeInTheBudgetPlanner()
        Dim menu = OpenClient()
        Dim cake = CakeCosts(menu)
        Dim costs = Forms.frmCosts
        ' From the cake screen the category is fixed at 14 and the combo is locked.
        Assert.Equal(14, CInt(costs.cboCategory.SelectedValue))
        Assert.False(costs.cboCategory.Enabled)

        ' The supplier from the drop-down; a deposit of 500 paid by the bride and groom, and the
        ' remaining 1500 still to pay.
        Dim row = costs.grdCosts.Rows(costs.grdCosts.Rows.Add())
        ' The supplier is chosen by opening the cell's combo editor and picking its first item,
        ' the only supplier.
        costs.grdCosts.CurrentCell = row.Cells("SupID")
        costs.grdCosts.BeginEdit(True)
        CType(costs.grdCosts.EditingControl, ComboBox).SelectedIndex = 0
        costs.grdCosts.EndEdit()
        ' The other cells are set directly. The deposit date, typed with a one-digit day and
        ' month, must come back padded to two digits.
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
        Assert.Equal(TestDb.Query(gsDBFile, "SELECT SupID FROM Suppliers").Rows(0)("SupID"), saved(0)("SupID"))
        Assert.Equal("01/06/2027", saved(0)("DepDue"))
        Assert.Equal("Y", saved(0)("DepPaid"))
        ' Columns left untouched are saved as empty text or 0.
        Assert.Equal("", saved(0)("BalFullPaid"))
        Assert.Equal("", saved(0)("AddPay1Due"))
        Assert.Equal(0D, CDec(saved(0)("AddPay1")))

        Ui.Click(costs.btnBack)
        Assert.True(cake.Visible)
        Ui.Click(cake.btnMainMenu)
        Ui.Click(Forms.frmToDoList.btnMainMenu3)
        ' The budget planner's Wedding Cake row takes its actual cost, column 2, from the saved
        ' total of 2000.
        Session.Click(menu.lblBudPlan)
        Dim planner = Forms.frmBudgetPlanner
        planner.optAll.Checked = True
        Dim cakeRow = planner.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = "Wedding Cake")
        Assert.Equal(2000D, CDec(cakeRow.Cells(2).Value))
    End Sub

    <Theory>
    <InlineData("TotCos", "2000 pounds", "Please enter the costs without the currency symbol")>
    <InlineData("DepDue", "31/02/2027", "Please enter the dates as dd/mm/yyyy")>
    Public Sub SaveRefusesAnAmountOrDateThatIsNotOneAndKeepsTheSavedCosts(column As String, typed As String, message As String)
        ' One cost of 300 is saved first; Rows.Count - 1 leaves out the new row.
        CakeCosts(OpenClient("INSERT INTO Costs (CatID, TotCos) VALUES (14, 300)"))
        Dim costs = Forms.frmCosts
        Assert.Equal(1, costs.grdCosts.Rows.Count - 1)

        Dim row = costs.grdCosts.Rows(costs.grdCosts.Rows.Add())
        row.Cells("TotCos").Value = "2000"
        ' Either a total with words after the number or a date with no such day is typed. Save
        ' must name the problem and write nothing, leaving the 300.
        row.Cells(column).Value = typed
        Ui.Click(costs.btnSave)

        Assert.True(Ui.Said(message))
        Assert.False(Ui.Said("Data saved successfully"))
        Dim saved = TestDb.Query(gsDBFile, "SELECT TotCos FROM Costs").Rows
        Assert.Equal(1, saved.Count)
        Assert.Equal(300D, CDec(saved(0)("TotCos")))
    End Sub

    <Fact>
    Public Sub AnAmountAndATickTypedLastInTheRightHandColumnsAreSavedOrANonNumberRefused()
        Dim cake = CakeCosts(OpenClient("INSERT INTO Costs (CatID, TotCos) VALUES (14, 300)"))
        Dim costs = Forms.frmCosts
        Dim grid = costs.grdCosts
        ' The amount is typed and committed. The tick is given by Space key down and up on the
        ' checkbox cell, as a user presses it.
        ClientScreens.Type(grid, 0, grid.Columns("AddPay2").Index, "75")
        grid.CurrentCell = grid.Rows(0).Cells("AddPay2Paid")
        For Each m In {"OnKeyDown", "OnKeyUp"} 'the space bar ticks the box
            ClientScreens.Raise(grid, m, New KeyEventArgs(Keys.Space))
        Next
        Ui.Click(costs.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Dim saved = TestDb.Query(gsDBFile, "SELECT TotCos, AddPay2, AddPay2Paid FROM Costs").Rows
        Assert.Equal({"300|75|Y"}, saved.Cast(Of DataRow)().Select(Function(r) CDec(r(0)) & "|" & CDec(r(1)) & "|" & r(2)).ToArray())
        ' Pump lets the grid reload after the save; the grid still shows one row with the amount.
        Ui.Pump()
        Assert.Equal(1, grid.Rows.Count - 1)
        Assert.Equal("75", grid.Rows(0).Cells("AddPay2").Value)

        ClientScreens.Type(grid, 0, grid.Columns("AddPay3").Index, "12")
        ' AddPay3 is committed, then AddPay2 is left mid-edit with text that is not a number, and
        ' the edit is never ended. Save must still see that text and refuse, so AddPay3 stays 0 in
        ' the database.
        grid.CurrentCell = grid.Rows(0).Cells("AddPay2")
        grid.BeginEdit(True)
        grid.EditingControl.Text = "abc"
        grid.NotifyCurrentCellDirty(True)
        Ui.Click(costs.btnSave)
        Assert.True(Ui.Said("Please enter the costs without the currency symbol"))
        Assert.Equal(0D, CDec(TestDb.Query(gsDBFile, "SELECT AddPay3 FROM Costs").Rows(0)(0)))
        Ui.Click(costs.btnBack)
        Assert.True(cake.Visible)
    End Sub

    <Fact>
    Public Sub CostsFromTheMainMenuLetsTheUserChooseTheCategoryThenChangeAndDeleteItsRows()
        Dim menu = OpenClient("INSERT INTO Costs (CatID, TotCos) VALUES (14, 300)",
                              "INSERT INTO Costs (CatID, TotCos) VALUES (14, 450)",
                              "INSERT INTO Costs (CatID, TotCos) VALUES (1, 5000)")
        ' Opened from the menu, the category is free and unselected, and Save refuses without one.
        Session.Click(menu.lblCosts)
        Dim costs = Forms.frmCosts
        Assert.True(costs.Visible)
        Assert.True(costs.cboCategory.Enabled)
        Assert.Equal(-1, costs.cboCategory.SelectedIndex)
        Ui.Click(costs.btnSave)
        Assert.True(Ui.Said("A category must be specified"))

        ' Choosing Wedding Cake lists only its two rows; the first is changed to 350 and the
        ' second is deleted.
        costs.cboCategory.SelectedIndex = costs.cboCategory.FindStringExact("Wedding Cake")
        Assert.Equal(2, costs.grdCosts.Rows.Count - 1)
        costs.grdCosts.Rows(0).Cells("TotCos").Value = "350"
        costs.grdCosts.CurrentCell = costs.grdCosts.Rows(1).Cells("TotCos")
        Ui.Click(costs.btnDelete)
        Ui.Click(costs.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        ' Ordered by CatID, the category-1 row of 5000 is untouched, and the cake category keeps
        ' just 350.
        Dim saved = TestDb.Query(gsDBFile, "SELECT CatID, TotCos FROM Costs ORDER BY CatID").Rows
        Assert.Equal(2, saved.Count)
        Assert.Equal(5000D, CDec(saved(0)("TotCos")))
        Assert.Equal(350D, CDec(saved(1)("TotCos")))

        ' Back from a Costs screen opened from the menu returns to the menu.
        Ui.Click(costs.btnBack)
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub CostsAndSuppliersFromTheMainMenuAfterAToDoScreensCostsBelongToTheMenu()
        Dim menu = OpenClient()
        Dim cake = CakeCosts(menu)
        Ui.Click(Forms.frmCosts.btnBack)
        Ui.Click(cake.btnMainMenu)
        Ui.Click(Forms.frmToDoList.btnMainMenu3)

        ' After Costs was used from the cake screen, opening it from the menu again gives an
        ' enabled, unselected category, and Back returns to the menu, not the cake screen.
        Session.Click(menu.lblCosts)
        Assert.True(Forms.frmCosts.cboCategory.Enabled)
        Assert.Equal(-1, Forms.frmCosts.cboCategory.SelectedIndex)
        Ui.Click(Forms.frmCosts.btnBack)
        Assert.True(menu.Visible)

        ' The suppliers screen's Back also returns to the menu.
        Session.Click(menu.lblSupp)
        Ui.Click(Forms.frmSuppliers.Button1) 'Back
        Assert.True(menu.Visible)
    End Sub

End Class
