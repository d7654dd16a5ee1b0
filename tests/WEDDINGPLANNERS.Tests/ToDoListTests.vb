Imports WEDDINGPLANNERS

''' <summary>
''' The jobs of the to-do list itself: its entries open their screens and the screens' return
''' buttons come back; the user's own categories take notes; a category is added. Also the two
''' screens with jobs of their own: Miscellaneous (notes only) and Gift List's gifts received.
''' </summary>
Public Class ToDoListTests
    Implements IDisposable

    ''' <summary>
    ''' xunit makes a new instance for each test and disposes it afterwards, so every form is closed
    ''' before the next test starts.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ToDo.CloseForms()
    End Sub

    ''' <summary>Each screen's entry on the list, with Miscellaneous besides the item screens.</summary>
    Public Shared ReadOnly Property Entries As IEnumerable(Of Object())
        Get
            ' Label and form name pairs. Each inner array is cast to Object(), which is the form
            ' MemberData needs, giving one test case per screen.
            Return {({"lblVenue", "frmVenue"}), ({"lblCeremony", "frmCeremony"}), ({"lblRec", "frmReception"}),
                    ({"lblCater", "frmCatering"}), ({"lblNight", "frmWeddingNightAccommodation"}), ({"lblMusic", "frmWeddingMusic"}),
                    ({"lblTransport", "frmTransport"}), ({"lblPhoto", "frmPhotographer"}), ({"lblVideo", "frmVideographer"}),
                    ({"lblFlowers", "frmFlowers"}), ({"lblRings", "frmRings"}), ({"lblCake", "frmCake"}),
                    ({"lblStationery", "frmStationery"}), ({"lblDresses", "frmDress"}), ({"lblSuits", "frmMaleWear"}),
                    ({"lblLicense", "frmLicense"}), ({"lblInsurance", "frmInsurance"}), ({"lblGifts", "frmGiftList"}),
                    ({"lblGiftParty", "frmGiftParty"}), ({"lblStag", "frmStag"}), ({"lblHen", "frmHen"}), ({"lblMisc", "frmMisc"})}.
                    Select(Function(e) e.Cast(Of Object)().ToArray())
        End Get
    End Property

    ''' <summary>The button that shows each panel holding a return button (the record panel is shown first).</summary>
    Private Shared ReadOnly PanelButtons As New Dictionary(Of String, String) From {
        {"pnlReports", "btnReports"}, {"pnlNotes", "btnNot"}, {"pnlAttach", "btnAttFil"}, {"pnlSeatingPlan", "btnSeatingPlan"}}

    <Theory>
    <MemberData(NameOf(Entries))>
    Public Sub EachEntryOpensItsScreenAtTheListsPlaceAndEachReturnButtonComesBackToTheList(entry As String, name As String)
        ' The list is moved to a known place so the check below can show that each screen opens
        ' where the list was.
        Dim list = ToDo.OpenList()
        list.SetBounds(40, 30, 1000, 760)
        Ui.Pump()
        ' The return buttons are btnMainMenu and btnMainMenu2 to btnMainMenu7 (Range(2, 6) gives 2
        ' to 7). A screen may have any of them but must have at least one.
        Dim returns = ToDo.Screen(name).Controls.Find("btnMainMenu", True).Concat(
            Enumerable.Range(2, 6).SelectMany(Function(i) ToDo.Screen(name).Controls.Find("btnMainMenu" & i, True))).
            Select(Function(b) b.Name).ToList()
        Assert.NotEmpty(returns)
        For Each button In returns
            ' Each pass opens the screen anew, because the return button clicked in the previous
            ' pass disposed it.
            Dim place = list.Bounds
            Dim item = ToDo.OpenScreen(list, entry, name)
            Assert.True(item.Visible)
            Assert.False(list.Visible)
            Assert.Equal(place.Location, item.Location)

            Dim b = ToDo.Ctl(Of Button)(item, button)
            Dim opener As String = Nothing
            ' A button on the reports, notes, attachments or seating plan panel shows only after
            ' that panel's own button is clicked. A screen that lacks the opener is left as it is.
            If PanelButtons.TryGetValue(b.Parent.Name, opener) AndAlso item.Controls.Find(opener, True).Any() Then
                Ui.Click(ToDo.Ctl(Of Button)(item, opener))
            End If
            Assert.True(b.Parent.Visible, button)
            Ui.Click(b)
            ' Every return button must dispose the screen, not just hide it, and must show the
            ' list again.
            Assert.True(item.IsDisposed, button)
            Assert.True(list.Visible, button)
        Next
    End Sub

    <Fact>
    Public Sub AUserCategoryTakesNotesThatGoSaveShowAgainAndPrint()
        ' Balloons is added to the control database's Category table before the list opens, so it
        ' is the entry at index 0 of the category list.
        Dim list = ToDo.OpenList(Sub() TestDb.Execute(gsCtrlDBFile, "INSERT INTO Category (CatNam) VALUES (?)", "Balloons"))
        Dim catID = CInt(TestDb.Query(gsCtrlDBFile, "SELECT CatID FROM Category WHERE CatNam = 'Balloons'").Rows(0)(0))

        list.cboCategory.SelectedIndex = 0
        ' Go shows the notes panel for the chosen category. Saving writes the notes to CatNotes in
        ' the control database, keyed by CatID, and returns to the to-do panel.
        Ui.Click(list.btnGo)
        Assert.True(list.pnlSupplierNotes.Visible)
        Assert.Equal("Balloons", list.lblSupNam.Text)
        list.txtNotes.Text = "Helium from the party shop"
        Ui.Click(list.btnSaveNotes)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.True(list.pnlToDo.Visible)
        Assert.Equal("Helium from the party shop", TestDb.Query(gsCtrlDBFile, "SELECT CatNot FROM CatNotes WHERE CatID = ?", catID).Rows.Cast(Of DataRow)().Single()(0))

        ' Choosing the category again reads the notes back. Printing previews comsupnotes.rpt on
        ' the control database, with a formula matching Suppliers.SupID to the category's CatID.
        list.cboCategory.SelectedIndex = 0
        Ui.Click(list.btnGo)
        Assert.Equal("Helium from the party shop", list.txtNotes.Text)
        Ui.Click(list.btnPrintNotes)
        Assert.Equal({({"comsupnotes.rpt", "{Suppliers.SupID} = " & catID, gsCtrlDBFile})}, ToDo.PreviewsGiven())
    End Sub

    <Fact>
    Public Sub AddCategoryPutsItInEveryDatabaseAndOnTheList()
        Dim list = ToDo.OpenList()
        ' The category panel adds Balloons, and the save must write it to the control, base and
        ' client databases alike.
        Ui.Click(list.btnCategory)
        Assert.True(list.pnlCatMnt.Visible)
        Ui.Click(list.btnAddCat)
        list.txtCatMnt.Text = "Balloons"
        Ui.Click(list.btnSavCat)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.True(list.pnlToDo.Visible)

        For Each file In {gsCtrlDBFile, gsBaseDBFile, gsDBFile}
            Assert.True(CInt(TestDb.Query(file, "SELECT CatID FROM Category WHERE CatNam = 'Balloons'").Rows.Cast(Of DataRow)().Single()(0)) > 27, file)
        Next
        ' The list's data source is reloaded and then holds only the new category.
        Assert.Equal({"Balloons"}, CType(list.cboCategory.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("CatNam")))
    End Sub

    <Fact>
    Public Sub MiscellaneousNotesUpdateSaveShowAgainAndPrint()
        Dim list = ToDo.OpenList()
        Dim misc = CType(ToDo.OpenScreen(list, "lblMisc", "frmMisc"), frmMisc)
        Ui.Click(misc.btnUpdate)
        misc.txtNotes.Text = "Order the confetti"
        Ui.Click(misc.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        ' After the save, the notes box is read-only again until Update is clicked.
        Assert.True(misc.txtNotes.ReadOnly)

        Ui.Click(misc.btnMainMenu4)
        misc = CType(ToDo.OpenScreen(list, "lblMisc", "frmMisc"), frmMisc)
        Assert.Equal("Order the confetti", misc.txtNotes.Text)
        gsFormula = "{Guests.TblNo} = 3"    'as the guest list's table print leaves it
        ' The formula left in gsFormula must not reach this print, so misc.rpt is previewed on the
        ' client database with an empty formula.
        Ui.Click(misc.btnPrint)
        Assert.Equal({({"misc.rpt", "", gsDBFile})}, ToDo.PreviewsGiven())
    End Sub

    <Fact>
    Public Sub GiftsReceivedGridWritesEachGuestsGift()
        ' Carol and Dave are added to the client's Guests table with an empty Gift before the list
        ' opens.
        Dim list = ToDo.OpenList(Sub()
                                     For Each guest In {"Carol", "Dave"}
                                         TestDb.Execute(gsDBFile, "INSERT INTO Guests (GstNam, Head, Gift) VALUES (?, 'Y', '')", guest)
                                     Next
                                 End Sub)
        Dim gifts = CType(ToDo.OpenScreen(list, "lblGifts", "frmGiftList"), frmGiftList)
        ' The seating plan button shows the gifts grid, with one row per guest and the names in
        ' column 1.
        Ui.Click(gifts.btnSeatingPlan)
        Assert.True(gifts.pnlSeatingPlan.Visible)
        Assert.Equal({"Carol", "Dave"}, gifts.grdSeatingPlan.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value))

        Ui.Click(gifts.btnUpdateSeatingPlan)
        ' After Update, column 3 of Dave's row takes the gift. The query orders the rows by
        ' GstNam, so Carol comes first and keeps her empty gift.
        gifts.grdSeatingPlan.Rows(1).Cells(3).Value = "Toaster"
        Ui.Click(gifts.btnSaverSeatPlan)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Equal({"", "Toaster"}, TestDb.Query(gsDBFile, "SELECT Gift FROM Guests ORDER BY GstNam").Rows.Cast(Of DataRow)().Select(Function(r) r(0)))

        ' The gifts print previews giftsrec.rpt on the client database with no formula.
        Ui.Click(gifts.btnPrintGifts)
        Assert.Equal({({"giftsrec.rpt", "", gsDBFile})}, ToDo.PreviewsGiven())
    End Sub

End Class
