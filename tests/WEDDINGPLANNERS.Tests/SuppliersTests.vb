Imports WEDDINGPLANNERS

''' <summary>The wedding's own suppliers, opened from the client menu.</summary>
Public Class SuppliersTests

    ''' <summary>Two suppliers, saved as the screen saves them (every text column filled, "" for none).</summary>
    Private Shared Sub TwoSuppliers()
        ' The ? parameters bind in order. Columns a test doesn't care about get '' literals, so
        ' both rows look as the screen saves them. Category 14 shows as Wedding Cake and 12 as
        ' Flowers, as the list test proves.
        TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, SupAdd, SupPcd, SupTel, SupFax, SupMail, SupWeb, SupCon, SupAddCon, CatID) VALUES (?, ?, ?, ?, '', ?, ?, ?, '', ?)",
                       "Sugar Bakery", "1 High St, Leeds", "LS1 1AA", "0113 000", "sales@sugar.example", "www.sugar.example", "Sue", 14)
        TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, SupAdd, SupPcd, SupTel, SupFax, SupMail, SupWeb, SupCon, SupAddCon, CatID) VALUES (?, '', '', '', '', '', '', '', '', ?)",
                       "Bloom", 12)
    End Sub

    Private Shared Function Bakery() As Integer
        ' The ID is looked up by name each time because the tests never fix it.
        Return CInt(TestDb.Query(gsDBFile, "SELECT SupID FROM Suppliers WHERE SupNam = 'Sugar Bakery'").Rows(0)(0))
    End Function

    ''' <summary>Make the Sugar Bakery's line current, as a click on it does.</summary>
    Private Shared Sub ChooseBakery(suppliers As frmSuppliers)
        ' First() throws if the bakery isn't listed. The CurrentCell set here is what Edit,
        ' Delete, Notes, Attach, Copy and the link buttons act on.
        Dim row = suppliers.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "Sugar Bakery")
        suppliers.DataGridView1.CurrentCell = row.Cells(0)
    End Sub

    <Fact>
    Public Sub TheListShowsEverySupplierWithItsCategory()
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        Assert.True(suppliers.pnlSuppliers.Visible)
        Assert.Equal("Total Suppliers: 2", suppliers.lblSuppliers.Text)
        ' The names are sorted so the check doesn't depend on grid order. The category column
        ' shows names, not IDs 12 and 14.
        Assert.Equal({"Bloom|Flowers", "Sugar Bakery|Wedding Cake"}, suppliers.DataGridView1.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) CStr(r.Cells(0).Value) & "|" & CStr(r.Cells(1).Value)).OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub ASupplierIsAddedEditedAndDeleted()
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)()
        Ui.Click(suppliers.btnAdd)
        suppliers.txtSupNam.Text = "Sugar Bakery"
        suppliers.txtSupTel.Text = "0113 000"
        ' Selecting Wedding Cake by its exact text stores CatID 14, as the query below checks.
        suppliers.cboCategory.SelectedIndex = suppliers.cboCategory.FindStringExact("Wedding Cake")
        Ui.Click(suppliers.btnSave)
        Assert.Equal("Total Suppliers: 1", suppliers.lblSuppliers.Text)
        Assert.Equal(14, CInt(TestDb.Query(gsDBFile, "SELECT CatID FROM Suppliers WHERE SupNam = 'Sugar Bakery'").Rows(0)(0)))

        ' With one supplier, double-clicking row 0 opens the maintenance panel with that supplier
        ' loaded.
        ClientScreens.DoubleClickCell(suppliers.DataGridView1, 0, 0)
        Assert.True(suppliers.pnlSupMnt.Visible)
        Assert.Equal("0113 000", suppliers.txtSupTel.Text)
        suppliers.txtSupTel.Text = "0113 999"
        Ui.Click(suppliers.btnSave)
        Assert.Equal("0113 999", TestDb.Query(gsDBFile, "SELECT SupTel FROM Suppliers").Rows(0)(0))

        ' The bakery is made current again so that Delete acts on it.
        ChooseBakery(suppliers)
        Ui.Click(suppliers.btnDel)
        Assert.True(Ui.Said("Are you sure you wish to delete the Supplier?"))
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM Suppliers").Rows.Count)
        Assert.Equal("Total Suppliers: 0", suppliers.lblSuppliers.Text)
    End Sub

    <Fact>
    Public Sub NotesAreSavedAndPrinted()
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        ChooseBakery(suppliers)
        Ui.Click(suppliers.btnNot)
        Assert.True(suppliers.pnlSupplierNotes.Visible)
        Assert.Equal("Sugar Bakery", suppliers.lblSupNam.Text)
        suppliers.txtNotes.Text = "Three tiers, lemon"
        Ui.Click(suppliers.btnSaveNotes)
        ' Only the chosen supplier's SupNotes changes.
        Assert.Equal("Three tiers, lemon", TestDb.Query(gsDBFile, "SELECT SupNotes FROM Suppliers WHERE SupID = ?", Bakery()).Rows(0)(0))

        Ui.Click(suppliers.btnPrintNotes)
        Dim shown = ToDo.Previews().Single()
        ' The report path is gsReportPath joined to the report name by a backslash.
        Assert.Contains("Report: " & gsReportPath & "\supnotes.rpt", shown)
        Assert.Contains("Selection formula: {Suppliers.SupID} = " & Bakery(), shown)
        Assert.Contains("Database: " & gsDBFile, shown)
    End Sub

    <Fact>
    Public Sub AFileIsAttachedViewedAndDeleted()
        Dim file = IO.Path.Combine(TestDb.Folder, "quote.txt")
        IO.File.WriteAllText(file, "Quote")
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        ChooseBakery(suppliers)
        Ui.Click(suppliers.btnAttFil)
        Assert.True(suppliers.pnlAttach.Visible)
        ToDo.ChooseFile(suppliers.OpenFileDialog1, file)
        Ui.Click(suppliers.btnSelectFile)
        Assert.Equal(file, suppliers.txtFilePath.Text)
        suppliers.txtDocDes.Text = "Quote"
        Ui.Click(suppliers.btnSaveDoc)
        ' The rows are joined by ";", so a duplicate row would show as a second entry and fail the
        ' comparison.
        Assert.Equal(file & "|Quote", String.Join(";", TestDb.Query(gsDBFile, "SELECT * FROM SupFiles WHERE SupID = ?", Bakery()).Rows.Cast(Of DataRow)().Select(Function(r) r("FilePath") & "|" & r("DocDes"))))

        ' The path box is cleared so that only the cell click refills it, and View opens that
        ' path.
        suppliers.txtFilePath.Text = ""
        ToDo.ClickCell(suppliers.grdDocs, 0, 1)
        Assert.Equal(file, ToDo.Opened(Sub() Ui.Click(suppliers.btnViewDoc)))
        Ui.Click(suppliers.btnDeleteDoc)
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM SupFiles").Rows.Count)
        ' With its only document deleted, the document grid hides again.
        Assert.False(suppliers.grdDocs.Visible)
    End Sub

    <Theory>
    <InlineData("radExpAll", "Name, Address, Postcode, Telephone, Fax, Email, Website, MainContact, AdditionalContact|Sugar Bakery,""1 High St, Leeds"",LS1 1AA,0113 000,,sales@sugar.example,www.sugar.example,Sue,")>
    <InlineData("radExpNam", "Name, Address, Postcode|Sugar Bakery,""1 High St, Leeds"",LS1 1AA")>
    Public Sub TheSuppliersAreExported(radio As String, lines As String)
        Dim file = IO.Path.Combine(TestDb.Folder, "suppliers.csv")
        ' Any old file is removed first, so the message and the file come from this run.
        IO.File.Delete(file)
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        Ui.Click(suppliers.btnExp)
        Assert.True(suppliers.pnlExport.Visible)
        ' The radio is looked up by name within pnlExport. radExpNam exports only name, address
        ' and postcode.
        CType(suppliers.pnlExport.Controls(radio), RadioButton).Checked = True
        ToDo.ChooseFile(suppliers.SaveFileDialog1, file)
        Ui.Click(suppliers.btnExport)
        Assert.True(Ui.Said("created successfully"))
        ' Bloom's line is dropped so that the expected text covers the header and the bakery's
        ' line, in file order.
        Assert.Equal(lines, String.Join("|", IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith("Bloom"))))
    End Sub

    <Theory>
    <InlineData("btnEmail", "mailto:sales@sugar.example")>
    <InlineData("btnWebsite", "www.sugar.example")>
    <InlineData("btnGoogleMap", "http://www.google.com/search?num=100&hl=en&safe=off&q=LS1%201AA&btnG=Search&meta=")>
    Public Sub TheSupplierIsMailedVisitedOrSearchedFor(button As String, opened As String)
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        ChooseBakery(suppliers)
        ' The button is looked up by name on pnlSuppliers and acts on the current row, the bakery.
        Assert.Equal(opened, ToDo.Opened(Sub() Ui.Click(CType(suppliers.pnlSuppliers.Controls(button), Button))))
    End Sub

    <Fact>
    Public Sub TheContactNameAndAddressAreCopied()
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        ChooseBakery(suppliers)
        Ui.Click(suppliers.btnCopy)
        ' The contact comes first, then the supplier's name, address and postcode.
        Assert.Equal(String.Join(vbNewLine, "Sue", "Sugar Bakery", "1 High St, Leeds", "LS1 1AA"), Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ANewCategoryGoesIntoEveryDatabaseAndTheCategoryList()
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)()
        Ui.Click(suppliers.btnCategory)
        Assert.True(suppliers.pnlCatMnt.Visible)
        Ui.Click(suppliers.btnAddCat)
        suppliers.txtCatMnt.Text = "Fireworks"
        Ui.Click(suppliers.btnSavCat)

        ' One save on the client screen also reaches the control and base databases.
        For Each file In {gsCtrlDBFile, gsBaseDBFile, gsDBFile}
            Assert.Equal(1, TestDb.Query(file, "SELECT * FROM Category WHERE CatNam = ?", "Fireworks").Rows.Count)
        Next
        Assert.True(suppliers.pnlSuppliers.Visible)
        ' The combo's items are DataRowViews, so the new name is read from their CatNam column.
        Ui.Click(suppliers.btnAdd)
        Assert.Contains("Fireworks", suppliers.cboCategory.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("CatNam"))))
    End Sub

    <Theory>
    <InlineData("radSup", "sup.rpt")>
    <InlineData("radSupCost", "supcost.rpt")>
    <InlineData("radSupNotes", "selsup.rpt")>
    Public Sub EachReportIsPreviewed(radio As String, report As String)
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        Ui.Click(suppliers.btnReports)
        Assert.True(suppliers.pnlSupplierReports.Visible)
        CType(suppliers.pnlSupplierReports.Controls(radio), RadioButton).Checked = True
        Ui.Click(suppliers.btnPrint)
        Dim shown = ToDo.Previews().Single()
        Assert.Contains("Report: " & gsReportPath & "\" & report, shown)
        Assert.Contains("Database: " & gsDBFile, shown)
    End Sub

    <Fact>
    Public Sub PrintOnTheSupplierSavesItAndPreviewsItsDetails()
        Dim suppliers = ClientScreens.Open(Of frmSuppliers)(AddressOf TwoSuppliers)
        ChooseBakery(suppliers)
        Ui.Click(suppliers.btnEdi)
        suppliers.txtSupCon.Text = "Sam"
        ' Print on the maintenance panel saves the edited contact first, as the query shows, then
        ' previews supdetails.rpt for the bakery's ID.
        Ui.Click(suppliers.btnPrintSup)
        Assert.Equal("Sam", TestDb.Query(gsDBFile, "SELECT SupCon FROM Suppliers WHERE SupID = ?", Bakery()).Rows(0)(0))
        Dim shown = ToDo.Previews().Single()
        Assert.Contains("Report: " & gsReportPath & "\supdetails.rpt", shown)
        Assert.Contains("Selection formula: {Suppliers.SupID} = " & Bakery(), shown)
    End Sub

End Class
