Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>The supplier directory's jobs (frmSupplierDirectory, control database), opened from the company menu.</summary>
Public Class SupplierDirectoryTests
    Inherits CompanyScreenTests

    ''' <summary>
    ''' These are the category IDs given to Company.AddSupplier. Flowers must equal the ID that the
    ''' category lists give "Flowers", because the tests pick "Flowers" by name and then expect this
    ''' number stored as CatID.
    ''' </summary>
    Private Const Flowers As Integer = 12
    Private Const Venue As Integer = 1

    ''' <summary>
    ''' This opens the directory through the company menu's btnSupEst. The tests put their data in
    ''' prepare and expect it listed as soon as the screen shows.
    ''' </summary>
    Private Shared Function Open(Optional prepare As Action = Nothing) As frmSupplierDirectory
        Return Company.Open(Of frmSupplierDirectory)(Function(m) m.btnSupEst, prepare)
    End Function

    ''' <summary>
    ''' This reads one column of every grid row as text in grid order, so the assertions check the
    ''' order as well as the names.
    ''' </summary>
    Private Shared Function Names(g As DataGridView, column As Integer) As String()
        Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

    ''' <summary>
    ''' This finds the protected On... method that takes exactly e's runtime type and invokes it.
    ''' That way, events a test can't click, such as a drop-down closing or a cell double-click,
    ''' still run their handlers. Ui.Pump then lets the queued messages run.
    ''' </summary>
    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub TheListIsFilteredByCategoryAndSearchText()
        ' Suppliers are listed in the order they were added, and the search "lily" matches "Lily
        ' Florist" without regard to case.
        Dim d = Open(Sub()
                         Company.AddSupplier("Rose Florist", Flowers)
                         Company.AddSupplier("Lily Florist", Flowers)
                         Company.AddSupplier("Abbey Hall", Venue)
                     End Sub)
        Assert.True(d.pnlSuppliers.Visible)
        Assert.Equal({"Rose Florist", "Lily Florist", "Abbey Hall"}, Names(d.DataGridView1, 0))
        Assert.Equal("Total Suppliers: 3", d.lblSuppliers.Text)

        d.txtSearch.Text = "lily"
        Ui.Click(d.btnGo)
        Assert.Equal({"Lily Florist"}, Names(d.DataGridView1, 0))

        d.txtSearch.Text = ""
        d.optCatSup.Checked = True
        Assert.True(d.cboCategory3.Visible)
        Company.Choose(d.cboCategory3, "Flowers")
        ' The drop-down closing is raised as a user's pick would raise it. After it, only the
        ' Flowers suppliers are listed.
        Raise(d.cboCategory3, "OnDropDownClosed", EventArgs.Empty)
        Assert.Equal({"Rose Florist", "Lily Florist"}, Names(d.DataGridView1, 0))
        ' With both filters on, only one supplier is left, and the total label follows the
        ' filtered count rather than the table's.
        d.txtSearch.Text = "rose"
        Ui.Click(d.btnGo)
        Assert.Equal({"Rose Florist"}, Names(d.DataGridView1, 0))
        Assert.Equal("Total Suppliers: 1", d.lblSuppliers.Text)
    End Sub

    <Fact>
    Public Sub ASupplierIsAddedEditedAndDeleted()
        Dim d = Open()
        Ui.Click(d.btnAdd)
        Assert.True(d.pnlSupMnt.Visible)
        d.txtSupNam.Text = "Rose Florist"
        d.txtSupPcd.Text = "LS1 1AA"
        d.txtSupMail.Text = "rose@example.com"
        Company.Choose(d.cboCategory, "Flowers")
        d.txtSupAvgCos.Text = "450"
        d.txtSupRat.Text = "Very good"
        Ui.Click(d.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        ' Single() proves exactly one row was inserted. The category picked by name is stored as
        ' its ID, and the text "450" is stored as a decimal.
        Dim row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Suppliers").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"Rose Florist", "LS1 1AA", "rose@example.com", "Very good"}, {row("SupNam"), row("SupPcd"), row("SupMail"), row("SupRat")})
        Assert.Equal(Flowers, CInt(row("CatID")))
        Assert.Equal(450D, CDec(row("SupAvgCos")))
        Assert.True(d.pnlSuppliers.Visible)
        Assert.Equal({"Rose Florist"}, Names(d.DataGridView1, 0))

        ' Edit reloads the current row, and the combo shows the category name for the stored ID.
        ' The Single() after the save shows the row was updated, not duplicated.
        Ui.Click(d.btnEdi)
        Assert.Equal("Rose Florist", d.txtSupNam.Text)
        Assert.Equal("Flowers", d.cboCategory.Text)
        d.txtSupTel.Text = "0113 496 0001"
        Ui.Click(d.btnSave)
        row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Suppliers").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"Rose Florist", "0113 496 0001", "Very good"}, {row("SupNam"), row("SupTel"), row("SupRat")})

        Ui.Click(d.btnDel)
        Assert.True(Ui.Said("Are you sure you wish to delete the Supplier?"))
        ' As the empty table and grid show, the confirmation lets the deletion go ahead.
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM Suppliers").Rows.Count)
        Assert.Equal(0, d.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub AnEstimateIsAddedAndTheCurrentOnePrinted()
        ' Abbey Hall is added first, so in the fresh table Rose Florist gets SupID 2, which the
        ' stored estimate is checked against.
        Dim d = Open(Sub()
                         Company.AddSupplier("Abbey Hall", Venue)
                         Company.AddSupplier("Rose Florist", Flowers)
                     End Sub)
        Ui.Click(d.btnEstimate)
        Assert.True(d.pnlSupEst.Visible)
        Ui.Click(d.btnAddEst)
        Assert.True(d.pnlEstMnt.Visible)
        Company.Choose(d.cboCategory2, "Flowers")
        Company.Choose(d.cboSupNam, "Rose Florist")
        d.txtEstVal.Text = "375.50"
        d.datEstDat.Value = New Date(2031, 3, 9)
        d.txtEstNotes.Text = "Bouquets and buttonholes"
        ' Printing the current estimate first saves it, as the message and the stored row show. It
        ' then previews supest.rpt filtered on the new EstID against the control database.
        Ui.Click(d.btnPrintCurEst)
        Assert.True(Ui.Said("Data saved successfully"))
        Dim row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Estimates").Rows.Cast(Of DataRow)().Single()
        ' The estimate keeps the category by its name (CatNam) and the supplier by its ID.
        Assert.Equal({"Flowers", "Bouquets and buttonholes"}, {row("CatNam"), row("EstNotes")})
        Assert.Equal(2, CInt(row("SupID")))
        Assert.Equal(375.5D, CDec(row("EstVal")))
        Assert.Equal(New Date(2031, 3, 9), CDate(row("EstDat")))
        Dim preview = Assert.Single(ToDo.Previews())
        ' A preview's text has the report path on its first line, then "Selection formula: ..."
        ' and "Database: ...".
        Assert.Contains("supest.rpt" & vbNewLine & "Selection formula: {Estimates.EstID} = " & CInt(row("EstID")) & vbNewLine & "Database: " & gsCtrlDBFile, preview)

        Ui.Click(d.btnBack9)
        Assert.True(d.pnlSupEst.Visible)
        ' The date filter refilters as the dates change, with no button. 9 March lies within 1 to
        ' 31 March, so the estimate shows; moving the start to the 10th leaves none.
        d.optDatInv.Checked = True
        d.datInvFromDat.Value = New Date(2031, 3, 1)
        d.datInvToDat.Value = New Date(2031, 3, 31)
        Assert.Equal({"Rose Florist"}, Names(d.grdSupEst, 1))
        d.datInvFromDat.Value = New Date(2031, 3, 10)
        Assert.Equal(0, d.grdSupEst.RowCount)
    End Sub

    <Fact>
    Public Sub TickedSuppliersAreCopiedToTheTickedClientsDatabase()
        ' The client is made in prepare, so the copy panel's client grid lists it as "Anna & Ben".
        Dim d = Open(Sub()
                         TestDb.NewClient("Anna", "Ben", New Date(2031, 6, 14))
                         Company.AddSupplier("Abbey Hall", Venue)
                         Company.AddSupplier("Rose Florist", Flowers)
                     End Sub)
        Ui.Click(d.btnCopyToClientDB)
        Assert.True(d.pnlCopySup.Visible)
        Assert.Equal({"Abbey Hall", "Rose Florist"}, Names(d.grdSuppliers, 3))
        Assert.Equal({"Anna & Ben"}, Names(d.grdClients, 3))
        ' The tick boxes are column 0 of each grid. Only Rose Florist (row 1) and the single
        ' client are ticked.
        d.grdSuppliers.Rows(1).Cells(0).Value = True
        d.grdClients.Rows(0).Cells(0).Value = True
        Ui.Click(d.btnCopySup)
        Assert.True(Ui.Said("Suppliers copied successfully"))
        ' The copy is checked in gsDBFile. The CatID and the address that Company.AddSupplier
        ' gives every supplier come across, while the unticked Abbey Hall does not.
        Dim copied = TestDb.Query(gsDBFile, "SELECT * FROM Suppliers WHERE SupNam = 'Rose Florist'").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(Flowers, CInt(copied("CatID")))
        Assert.Equal("1 High St, Leeds", copied("SupAdd"))
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM Suppliers WHERE SupNam = 'Abbey Hall'").Rows.Count)
    End Sub

    <Fact>
    Public Sub NotesAreSavedShownAgainAndPrinted()
        Dim d = Open(Sub() Company.AddSupplier("Rose Florist", Flowers))
        Ui.Click(d.btnNot)
        Assert.True(d.pnlSupplierNotes.Visible)
        Assert.Equal("Rose Florist", d.lblSupNam.Text)
        d.txtNotes.Text = "Closed on Mondays"
        Ui.Click(d.btnSaveNotes)
        Assert.True(Ui.Said("Data saved successfully"))
        ' The notes are written to SupNotes of the only supplier in the control database.
        Assert.Equal("Closed on Mondays", TestDb.Query(gsCtrlDBFile, "SELECT SupNotes FROM Suppliers").Rows(0)(0))

        ' Going back and opening Notes again reloads the saved text. Print then saves the new text
        ' before previewing comsupnot.rpt for SupID 1, the fresh table's only supplier.
        Ui.Click(d.btnBack3)
        Ui.Click(d.btnNot)
        Assert.Equal("Closed on Mondays", d.txtNotes.Text)
        d.txtNotes.Text = "Closed on Mondays and Tuesdays"
        Ui.Click(d.btnPrintNotes)
        Assert.Equal("Closed on Mondays and Tuesdays", TestDb.Query(gsCtrlDBFile, "SELECT SupNotes FROM Suppliers").Rows(0)(0))
        Assert.EndsWith("comsupnot.rpt" & vbNewLine & "Selection formula: {Suppliers.SupID} = 1" & vbNewLine & "Database: " & gsCtrlDBFile, Assert.Single(ToDo.Previews()))
    End Sub

    <Fact>
    Public Sub AFileIsAttachedViewedAndDeleted()
        Dim d = Open(Sub() Company.AddSupplier("Rose Florist", Flowers))
        ' The file sits in a Documents folder under the test folder. CreateDirectory returns that
        ' folder whether or not it already exists.
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(TestDb.Folder, "Documents")).FullName, "rose price list.txt")
        IO.File.WriteAllText(file, "prices")
        Ui.Click(d.btnAttFil)
        Assert.True(d.pnlAttach.Visible)
        ' The document grid stays hidden while the supplier has no documents.
        Assert.False(d.grdDocs.Visible)
        ' The dialog's answer is set before btnSelectFile shows the dialog, and the chosen path
        ' lands in txtFilePath.
        ToDo.ChooseFile(d.OpenFileDialog1, file)
        Ui.Click(d.btnSelectFile)
        Assert.Equal(file, d.txtFilePath.Text)
        d.txtDocDes.Text = "Price list"
        Ui.Click(d.btnSaveDoc)
        Assert.True(Ui.Said("Data saved successfully"))
        ' ItemArray is compared item by item with Equals, so SupID must come back as a Long (1L);
        ' an Integer 1 would not match.
        Assert.Equal({1L, file, "Price list"}, TestDb.Query(gsCtrlDBFile, "SELECT SupID, FilePath, DocDes FROM SupFiles").Rows.Cast(Of DataRow)().Single().ItemArray)
        Assert.Equal({file}, Names(d.grdDocs, 1))

        ' The path box is cleared so that only the cell click can refill it. View then hands that
        ' path to the desktop opener.
        d.txtFilePath.Text = ""
        ToDo.ClickCell(d.grdDocs, 0, 2)
        Assert.Equal(file, d.txtFilePath.Text)
        Assert.Equal(file, ToDo.Opened(Sub() Ui.Click(d.btnViewDoc)))
        ' Deleting the only document empties SupFiles and hides the grid again.
        Ui.Click(d.btnDeleteDoc)
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM SupFiles").Rows.Count)
        Assert.False(d.grdDocs.Visible)
    End Sub

    <Fact>
    Public Sub TheDirectoryIsExportedToTheChosenFile()
        Dim d = Open(Sub()
                         Company.AddSupplier("Rose Florist", Flowers, "LS1 1AA", "rose@example.com")
                         Company.AddSupplier("Abbey Hall", Venue)
                     End Sub)
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(TestDb.Folder, "Documents")).FullName, "suppliers.csv")
        ' Old content is written first, so the check proves the export overwrites the file rather
        ' than appending to it.
        IO.File.WriteAllText(file, "old")
        Ui.Click(d.btnExp)
        Assert.True(d.pnlExport.Visible)
        Assert.True(d.radExpAll.Checked)
        ToDo.ChooseFile(d.SaveFileDialog1, file)
        Ui.Click(d.btnExport)
        Assert.True(Ui.Said(file & " created successfully."))
        ' The export writes a header, then one line per supplier in list order. An address
        ' containing a comma is quoted, and empty fields stay as empty columns. Each supplier
        ' carries the address, telephone and contact "Jo" given by Company.AddSupplier.
        Assert.Equal({"Name, Address, Postcode, Telephone, Fax, Email, Website, MainContact, AdditionalContact",
                      "Rose Florist,""1 High St, Leeds"",LS1 1AA,0113 496 0000,,rose@example.com,,Jo,",
                      "Abbey Hall,""1 High St, Leeds"",,0113 496 0000,,,,Jo,"}, IO.File.ReadAllLines(file))
    End Sub

    <Fact>
    Public Sub EmailWebsiteCopyAndPostcodeSearchUseTheChosenSupplier()
        Dim d = Open(Sub()
                         Company.AddSupplier("Abbey Hall", Venue)
                         Company.AddSupplier("Rose Florist", Flowers, "LS1 1AA", "rose@example.com", "www.rose.example.com")
                     End Sub)
        ' Making row 1 current makes Rose Florist the chosen supplier. Every button below acts on
        ' it, not on the first row.
        d.DataGridView1.CurrentCell = d.DataGridView1.Rows(1).Cells(0)
        Assert.Equal("mailto:rose@example.com", ToDo.Opened(Sub() Ui.Click(d.btnEmail)))
        Assert.Equal("www.rose.example.com", ToDo.Opened(Sub() Ui.Click(d.btnWebsite)))
        ' The postcode's space is escaped as %20 in the search query.
        Assert.Equal("http://www.google.com/search?num=100&hl=en&safe=off&q=LS1%201AA&btnG=Search&meta=", ToDo.Opened(Sub() Ui.Click(d.btnGoogleMap)))
        ' Double-clicking column 6 of a row mails that row's supplier, giving the same mailto as
        ' btnEmail.
        Assert.Equal("mailto:rose@example.com", ToDo.Opened(Sub() Raise(d.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(6, 1))))
        Ui.Click(d.btnCopy)
        ' Copy puts the contact, name, address and postcode on separate CRLF lines, in that order.
        Assert.Equal("Jo" & vbCrLf & "Rose Florist" & vbCrLf & "1 High St, Leeds" & vbCrLf & "LS1 1AA", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ANewCategoryGoesToEveryDatabaseAndTheLists()
        ' A client is made so that gsDBFile names a client database for the new category to reach.
        Dim d = Open(Sub() TestDb.NewClient("Anna", "Ben"))
        Ui.Click(d.btnCategory)
        Assert.True(d.pnlCatMnt.Visible)
        Ui.Click(d.btnAddCat)
        d.txtCatMnt.Text = "Fireworks"
        Ui.Click(d.btnSavCat)
        Assert.True(Ui.Said("Data saved successfully"))
        ' One Save writes the category to the control, base and client databases, one row in each.
        For Each db In {gsCtrlDBFile, gsBaseDBFile, gsDBFile}
            Assert.Equal(1, TestDb.Query(db, "SELECT * FROM Category WHERE CatNam = 'Fireworks'").Rows.Count)
        Next
        Assert.True(d.pnlSuppliers.Visible)
        ' The category is then picked by name from the supplier category list, so the list was
        ' reloaded after the save.
        Company.Choose(d.cboCategory, "Fireworks")
    End Sub

    <Fact>
    Public Sub TheReportsPreviewTheirReportsFromTheControlDatabase()
        Dim d = Open(Sub()
                         Company.AddSupplier("Rose Florist", Flowers)
                         Company.AddSupplier("Abbey Hall", Venue)
                     End Sub)
        Ui.Click(d.btnReports)
        Assert.True(d.pnlSupplierReports.Visible)
        Ui.Click(d.btnPrint)
        d.radSupNotes.Checked = True
        Ui.Click(d.btnPrint)
        Ui.Click(d.btnBack)
        d.optCatSup.Checked = True
        Company.Choose(d.cboCategory3, "Flowers")
        d.txtSearch.Text = "Rose's"
        ' In the formula, the apostrophe in "Rose's" is doubled and the Flowers filter becomes
        ' CatID = 12.
        Ui.Click(d.btnPrintTheseSup)
        Ui.Click(d.btnEstimate)
        Ui.Click(d.btnEstRep)
        Assert.True(d.pnlEstReports.Visible)
        Ui.Click(d.btnPrintEst)
        ' Each preview is cut down to file name and formula. The first line up to CR gives the
        ' report path. The second line, after its 19-character "Selection formula: " prefix, gives
        ' the formula, so the estimates report's empty formula becomes "allest.rpt|".
        Assert.Equal({"comsup.rpt|{Suppliers.SupID} <> 0", "comsupnot.rpt|{Suppliers.SupID} <> 0",
                      "comsup.rpt|{Suppliers.CatID} = 12 AND {Suppliers.SupNam} Like '*Rose''s*'", "allest.rpt|"},
                     ToDo.Previews().Select(Function(p) IO.Path.GetFileName(p.Split(CChar(vbCr))(0)) & "|" & p.Split(CChar(vbLf))(1).Substring(19).TrimEnd()))
        ' Every report, estimates included, reads from the control database.
        Assert.All(ToDo.Previews(), Sub(p) Assert.EndsWith("Database: " & gsCtrlDBFile, p))
    End Sub

End Class
