Imports WEDDINGPLANNERS

''' <summary>
''' The five supplier-and-notes to-do screens (frmToDoItem and its subclasses), opened from a wedding's
''' to-do list as the program opens them.
''' </summary>
Public Class ToDoItemTests

    ''' <summary>
    ''' Each row gives a to-do list label, the property of the program's default form instance that
    ''' the label opens, and its table. The notes column is the table name plus "Notes", so
    ''' Breakfast keeps its notes in BreakfastNotes.
    ''' </summary>
    <Theory>
    <InlineData("lblWedBrek", "frmBreakfast", "Breakfast")>
    <InlineData("lblHoney", "frmHoneymoon", "Honeymoon")>
    <InlineData("lblHair", "frmHair", "Hair")>
    <InlineData("lblMakeup", "frmMakeup", "Makeup")>
    <InlineData("lblRehearsal", "frmDinner", "Dinner")>
    Public Sub SupplierAndNotesAreSavedShownAgainAndDeleted(entry As String, name As String, table As String)
        Dim list = ToDo.OpenList()
        ' This is set to something else first, so the later check shows that opening the screen
        ' itself sets gsReportType to "Client".
        gsReportType = "Company"
        ' The screen opens in place of the list, which is hidden. The heading names the couple
        ' that TestDb.NewClient made in OpenList.
        Dim item = CType(ToDo.OpenScreen(list, entry, name), frmToDoItem)
        Assert.False(list.Visible)
        Assert.Contains("Wedding of Anna and Ben", item.lblBrideGroom.Text)
        Assert.Equal("Client", gsReportType)

        ' Update makes the record editable. Index 0 is the first name of SupplierNames, since the
        ' lists show suppliers in that order.
        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 0
        item.txtNotes.Text = "Booked for ten"
        Ui.Click(item.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Dim rows = TestDb.Query(gsDBFile, "SELECT * FROM " & table).Rows
        Assert.Equal(1, rows.Count)
        ' The saved SupID is looked up by name, so the check does not depend on the numbers the
        ' database gives the two suppliers.
        Assert.Equal(SupID(ToDo.SupplierNames(0)), CInt(rows(0)("SupID")))
        Assert.Equal("Booked for ten", rows(0)(table & "Notes"))

        ' The main menu button shows the list again, and opening the same entry reads the saved
        ' row back into both controls.
        Ui.Click(item.btnMainMenu)
        Assert.True(list.Visible)
        item = CType(ToDo.OpenScreen(list, entry, name), frmToDoItem)
        Assert.Equal(ToDo.SupplierNames(0), item.cboSupplier.Text)
        Assert.Equal("Booked for ten", item.txtNotes.Text)

        ' Delete removes the row and clears both controls, so no supplier stays selected (index
        ' -1).
        Ui.Click(item.btnDelete)
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM " & table).Rows.Count)
        Assert.Equal("", item.txtNotes.Text)
        Assert.Equal(-1, item.cboSupplier.SelectedIndex)
    End Sub

    <Fact>
    Public Sub AfterDeleteNoSupplierIsShown()
        ' The second supplier is saved and then deleted. The combo box must then show empty text
        ' as well as index -1.
        Dim item = CType(ToDo.OpenScreen(ToDo.OpenList(), "lblHoney", "frmHoneymoon"), frmToDoItem)
        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 1
        Ui.Click(item.btnSave)
        Ui.Click(item.btnDelete)
        Assert.Equal(-1, item.cboSupplier.SelectedIndex)
        Assert.Equal("", item.cboSupplier.Text)
    End Sub

    <Fact>
    Public Sub SavingWithoutASupplierIsRefused()
        ' Only notes are entered, so the save is refused with a message and no Makeup row is
        ' written.
        Dim item = CType(ToDo.OpenScreen(ToDo.OpenList(), "lblMakeup", "frmMakeup"), frmToDoItem)
        Ui.Click(item.btnUpdate)
        item.txtNotes.Text = "Trial on Friday"
        Ui.Click(item.btnSave)
        Assert.True(Ui.Said("A supplier must be specified."))
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM Makeup").Rows.Count)
    End Sub

    <Fact>
    Public Sub ASaveThatFailsKeepsTheSavedRecord()
        Dim item = CType(ToDo.OpenScreen(ToDo.OpenList(), "lblHair", "frmHair"), frmToDoItem)
        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 1
        Ui.Click(item.btnSave)

        'the database refuses the new row, as a locked one does
        Ui.Click(item.btnUpdate)
        ' The trigger is added after the first save. It makes every later insert into Hair fail
        ' with the locked message, so the second save throws and the row saved first must still be
        ' there.
        TestDb.Execute(gsDBFile, "CREATE TRIGGER Refuse BEFORE INSERT ON Hair BEGIN SELECT RAISE(ABORT, 'Could not update; currently locked.'); END")
        Assert.ThrowsAny(Of Exception)(Sub() Ui.Click(item.btnSave))
        Assert.Equal(1, TestDb.Query(gsDBFile, "SELECT * FROM Hair").Rows.Count)
    End Sub

    <Fact>
    Public Sub OpeningTheSupplierListWithoutChoosingKeepsTheSupplier()
        ' Dropping the list down after choosing must not reset the choice, so the row keeps the
        ' second supplier's SupID.
        Dim item = CType(ToDo.OpenScreen(ToDo.OpenList(), "lblWedBrek", "frmBreakfast"), frmToDoItem)
        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 1
        ToDo.DropDown(item.cboSupplier)
        Ui.Click(item.btnSave)
        Assert.Equal(SupID(ToDo.SupplierNames(1)), CInt(TestDb.Query(gsDBFile, "SELECT SupID FROM Breakfast").Rows(0)("SupID")))
    End Sub

    <Fact>
    Public Sub ASupplierSavedOnTheScreenCannotBeDeletedOnTheSuppliersScreen()
        'the suppliers screen lists suppliers that have a category
        Dim list = ToDo.OpenList(Sub() TestDb.Execute(gsDBFile, "UPDATE Suppliers SET CatID = 18"))
        Dim item = CType(ToDo.OpenScreen(list, "lblHair", "frmHair"), frmToDoItem)
        Ui.Click(item.btnUpdate)
        item.cboSupplier.SelectedIndex = 0
        Ui.Click(item.btnSave)

        ' The Suppliers button hides the item screen and shows the suppliers screen. The
        ' supplier's grid row is found by the SupID in cell 11 and made current before Delete is
        ' clicked.
        Ui.Click(item.btnSuppliers)
        Dim suppliers = WEDDINGPLANNERS.My.MyProject.Forms.frmSuppliers
        Assert.True(suppliers.Visible)
        Assert.False(item.Visible)
        Dim supplier = SupID(ToDo.SupplierNames(0))
        Dim row = suppliers.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(11).Value) = supplier)
        suppliers.DataGridView1.CurrentCell = row.Cells(0)
        Ui.Click(suppliers.btnDel)
        ' The delete is refused because the Hair record uses that supplier, and the supplier's row
        ' stays in the database.
        Assert.True(Ui.Said("Supplier cannot be deleted.  It is in use for Hairdresser"))
        Assert.Equal(1, TestDb.Query(gsDBFile, "SELECT * FROM Suppliers WHERE SupID = ?", supplier).Rows.Count)

        ' Button1 leaves the suppliers screen and shows the hidden item screen again.
        Ui.Click(suppliers.Button1)
        Assert.True(item.Visible)
    End Sub

    ''' <summary>
    ''' Each row gives the CatID that the Costs screen must open with for that item screen.
    ''' </summary>
    <Theory>
    <InlineData("lblWedBrek", "frmBreakfast", 3)>
    <InlineData("lblHoney", "frmHoneymoon", 6)>
    <InlineData("lblHair", "frmHair", 18)>
    <InlineData("lblMakeup", "frmMakeup", 19)>
    <InlineData("lblRehearsal", "frmDinner", 26)>
    Public Sub CostsOpensTheCostsOfTheScreensCategoryAndComesBack(entry As String, name As String, catID As Integer)
        Dim item = CType(ToDo.OpenScreen(ToDo.OpenList(), entry, name), frmToDoItem)
        Ui.Click(item.btnCosts)
        Dim costs = WEDDINGPLANNERS.My.MyProject.Forms.frmCosts
        Assert.True(costs.Visible)
        Assert.False(item.Visible)
        ' The Costs button leaves the screen's category in glCatID, and frmCosts selects the same
        ' category in its list. Back then shows the item screen again.
        Assert.Equal(catID, glCatID)
        Assert.Equal(catID, CInt(costs.cboCategory.SelectedValue))

        Ui.Click(costs.btnBack)
        Assert.True(item.Visible)
    End Sub

    ''' <summary>
    ''' Looks up the SupID for a supplier name in the current client database. Rows(0) throws when
    ''' no supplier has that name.
    ''' </summary>
    Private Shared Function SupID(supplier As String) As Integer
        Return CInt(TestDb.Query(gsDBFile, "SELECT SupID FROM Suppliers WHERE SupNam = ?", supplier).Rows(0)("SupID"))
    End Function

End Class
