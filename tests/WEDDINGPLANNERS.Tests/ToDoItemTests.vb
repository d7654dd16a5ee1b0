Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>
''' The five supplier-and-notes to-do screens (frmToDoItem and its subclasses), opened from the to-do
''' list's labels as the program opens them.
''' </summary>
Public Class ToDoItemTests

    <Theory>
    <InlineData("lblWedBrek", "Breakfast")>
    <InlineData("lblHoney", "Honeymoon")>
    <InlineData("lblHair", "Hair")>
    <InlineData("lblMakeup", "Makeup")>
    <InlineData("lblRehearsal", "Dinner")>
    Public Sub SupplierAndNotesAreSavedShownAgainAndDeleted(label As String, table As String)
        Dim supID = NewClient()
        gsReportType = "Company"
        Dim item = Open(label)
        Assert.Contains("Wedding of Anna and Ben", item.lblBrideGroom.Text)
        Assert.Equal("Client", gsReportType)

        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 0
        item.txtNotes.Text = "Booked for ten"
        Ui.Click(item.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Dim rows = TestDb.Query(gsDBFile, "SELECT * FROM " & table).Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal(supID, CInt(rows(0)("SupID")))
        Assert.Equal("Booked for ten", rows(0)(table & "Notes"))

        Ui.Click(item.btnMainMenu)
        Assert.True(WEDDINGPLANNERS.My.MyProject.Forms.frmToDoList.Visible)
        item = Open(label)
        Assert.Equal("Hair Studio", item.cboSupplier.Text)
        Assert.Equal("Booked for ten", item.txtNotes.Text)

        Ui.Click(item.btnDelete)
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM " & table).Rows.Count)
        Assert.Equal("", item.txtNotes.Text)
        Assert.Equal(-1, item.cboSupplier.SelectedIndex)
        Ui.Click(item.btnMainMenu)
    End Sub

    <Fact>
    Public Sub SavingWithoutASupplierIsRefused()
        NewClient()
        Dim item = Open("lblMakeup")
        Ui.Click(item.btnUpdate)
        item.txtNotes.Text = "Trial on Friday"
        Ui.Click(item.btnSave)
        Assert.True(Ui.Said("A supplier must be specified."))
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM Makeup").Rows.Count)
        Ui.Click(item.btnCancel)
        Ui.Click(item.btnMainMenu)
    End Sub

    <Fact>
    Public Sub ASupplierSavedOnTheScreenCannotBeDeletedOnTheSuppliersScreen()
        Dim supID = NewClient()
        Dim item = Open("lblHair")
        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 0
        Ui.Click(item.btnSave)

        Ui.Click(item.btnSuppliers)
        Dim suppliers = WEDDINGPLANNERS.My.MyProject.Forms.frmSuppliers
        Assert.True(suppliers.Visible)
        Assert.False(item.Visible)
        Dim row = suppliers.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(11).Value) = supID)
        suppliers.DataGridView1.CurrentCell = row.Cells(0)
        Ui.Click(suppliers.btnDel)
        Assert.True(Ui.Said("Supplier cannot be deleted.  It is in use for Hairdresser"))
        Assert.Equal(1, TestDb.Query(gsDBFile, "SELECT * FROM Suppliers WHERE SupID = ?", supID).Rows.Count)

        Ui.Click(suppliers.Button1)
        Assert.True(item.Visible)
        Ui.Click(item.btnMainMenu)
    End Sub

    <Theory>
    <InlineData("lblWedBrek", 3)>
    <InlineData("lblHoney", 6)>
    <InlineData("lblHair", 18)>
    <InlineData("lblMakeup", 19)>
    <InlineData("lblRehearsal", 26)>
    Public Sub CostsOpensTheCostsOfTheScreensCategoryAndComesBack(label As String, catID As Integer)
        NewClient()
        Dim item = Open(label)
        Ui.Click(item.btnCosts)
        Dim costs = WEDDINGPLANNERS.My.MyProject.Forms.frmCosts
        Assert.True(costs.Visible)
        Assert.False(item.Visible)
        Assert.Equal(catID, glCatID)
        Assert.Equal(catID, CInt(costs.cboCategory.SelectedValue))

        Ui.Click(costs.btnBack)
        Assert.True(item.Visible)
        Ui.Click(item.btnMainMenu)
    End Sub

    ''' <summary>A client with one supplier, and the to-do list showing; returns the supplier's SupID.</summary>
    Private Shared Function NewClient() As Integer
        Ui.Reset()
        For Each f In Application.OpenForms.OfType(Of frmToDoItem)().ToList()
            f.Dispose()
        Next
        WEDDINGPLANNERS.My.MyProject.Forms.frmCosts = Nothing
        WEDDINGPLANNERS.My.MyProject.Forms.frmSuppliers = Nothing
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, CatID) VALUES (?, ?)", "Hair Studio", 18)
        Dim list = WEDDINGPLANNERS.My.MyProject.Forms.frmToDoList
        list.Show()
        Ui.Pump()
        Return CInt(TestDb.Query(gsDBFile, "SELECT SupID FROM Suppliers").Rows(0)("SupID"))
    End Function

    ''' <summary>Clicks the to-do list's label as a user would; returns the screen it opened.</summary>
    Private Shared Function Open(label As String) As frmToDoItem
        Dim list = WEDDINGPLANNERS.My.MyProject.Forms.frmToDoList
        Dim lbl = list.Controls.Find(label, True).Single()
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lbl, {EventArgs.Empty})
        Ui.Pump()
        Assert.False(list.Visible)
        Return Application.OpenForms.OfType(Of frmToDoItem)().Single(Function(f) f.Visible)
    End Function

End Class
