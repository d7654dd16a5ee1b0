Imports WEDDINGPLANNERS

''' <summary>
''' The jobs of the to-do item screens, each run through every screen's own copy of the code: the
''' screen is opened from the to-do list, its controls are set and its buttons clicked, then the
''' database or the screen is checked.
''' </summary>
Public Class ToDoScreenTests
    Implements IDisposable

    ''' <summary>
    ''' xunit disposes each test's instance after the test, so no form is left for the next one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ToDo.CloseForms()
    End Sub

    ''' <summary>Form, its entry on the to-do list, its table, CatID and the name its reports share.</summary>
    Private Shared ReadOnly Items As New Dictionary(Of String, (Entry As String, Table As String, CatID As Integer, Report As String)) From {
        {"frmVenue", ("lblVenue", "Venue", 1, "venue")},
        {"frmCeremony", ("lblCeremony", "Ceremony", 2, "ceremony")},
        {"frmReception", ("lblRec", "Reception", 4, "reception")},
        {"frmCatering", ("lblCater", "Cater", 5, "catering")},
        {"frmWeddingNightAccommodation", ("lblNight", "Accom", 7, "night")},
        {"frmWeddingMusic", ("lblMusic", "Music", 8, "music")},
        {"frmTransport", ("lblTransport", "Transport", 9, "transport")},
        {"frmPhotographer", ("lblPhoto", "Photo", 10, "photo")},
        {"frmVideographer", ("lblVideo", "Video", 11, "video")},
        {"frmFlowers", ("lblFlowers", "Flowers", 12, "flowers")},
        {"frmRings", ("lblRings", "Rings", 13, "rings")},
        {"frmCake", ("lblCake", "Cake", 14, "cake")},
        {"frmStationery", ("lblStationery", "Stationery", 15, "stationery")},
        {"frmDress", ("lblDresses", "Dress", 16, "dresses")},
        {"frmMaleWear", ("lblSuits", "MaleWear", 17, "male")},
        {"frmLicense", ("lblLicense", "License", 20, "license")},
        {"frmInsurance", ("lblInsurance", "Insurance", 21, "ins")},
        {"frmGiftList", ("lblGifts", "GiftList", 22, "giftlist")},
        {"frmGiftParty", ("lblGiftParty", "GiftParty", 23, "giftparty")},
        {"frmStag", ("lblStag", "Stag", 24, "stag")},
        {"frmHen", ("lblHen", "Hen", 25, "hen")}}

    ''' <summary>
    ''' Gives one test case for each form name in Items.
    ''' </summary>
    Public Shared ReadOnly Property Screens As IEnumerable(Of Object())
        Get
            Return Items.Keys.Select(Function(k) New Object() {k})
        End Get
    End Property

    ''' <summary>
    ''' Each call makes a fresh client and list, then opens the screen by clicking its entry.
    ''' </summary>
    Private Shared Function Open(name As String) As Form
        Dim list = ToDo.OpenList()
        Return ToDo.OpenScreen(list, Items(name).Entry, name)
    End Function

    ''' <summary>
    ''' Returns the record panel. Enter fills its controls and Shown reads them back.
    ''' </summary>
    Private Shared Function Record(item As Form) As Panel
        Return ToDo.Ctl(Of Panel)(item, "pnlToDoItem")
    End Function

    Private Shared Sub Click(item As Form, button As String)
        Ui.Click(ToDo.Ctl(Of Button)(item, button))
    End Sub

    ''' <summary>
    ''' Update, then enter every field of the record panel as a user would: the second supplier,
    ''' each tick box ticked, each date its own day, each text box its own number, each other list its
    ''' last choice. Gives the values entered, by control name.
    ''' </summary>
    Private Shared Function Enter(item As Form) As Dictionary(Of String, Object)
        Dim entered As New Dictionary(Of String, Object)
        Click(item, "btnUpdate")
        Dim panel = Record(item)
        Dim supplier = ToDo.Ctl(Of ComboBox)(item, "cboSupplier")
        ' The list is dropped down before choosing, as a user does. Index 1 is Sugar Bakery, the
        ' second name of SupplierNames.
        ToDo.DropDown(supplier)
        supplier.SelectedIndex = 1
        entered(supplier.Name) = supplier.Text
        For Each c In panel.Controls.OfType(Of CheckBox)()
            c.Checked = True
            entered(c.Name) = True
        Next
        ' The dates start at 1 March 2028 and go up one day per picker, so each saved date
        ' differs. With three pickers they are 1, 2 and 3 March.
        Dim day = 0
        For Each p In panel.Controls.OfType(Of DateTimePicker)()
            p.Value = New Date(2028, 3, 1).AddDays(day)
            entered(p.Name) = p.Value.Date
            day += 1
        Next
        ' Each visible text box takes the next number from 10 up (10, 11, 12 and so on). Hidden
        ' boxes are left alone, and Shown skips them too.
        Dim n = 10
        For Each t In panel.Controls.OfType(Of TextBox)().Where(Function(x) x.Visible)
            t.Text = CStr(n)
            entered(t.Name) = t.Text
            n += 1
        Next
        ' Every other combo box takes its last item. A box with no items gets Count - 1 = -1,
        ' which selects nothing.
        For Each c In panel.Controls.OfType(Of ComboBox)().Where(Function(x) x IsNot supplier)
            c.SelectedIndex = c.Items.Count - 1
            entered(c.Name) = c.Text
        Next
        Return entered
    End Function

    ''' <summary>
    ''' Reads the record panel's values as the screen shows them, keyed by control name like Enter's
    ''' result. Dates are kept to the day so they compare with what Enter gave.
    ''' </summary>
    Private Shared Function Shown(item As Form) As Dictionary(Of String, Object)
        Dim seen As New Dictionary(Of String, Object)
        For Each c As Control In Record(item).Controls
            If TypeOf c Is CheckBox Then seen(c.Name) = CType(c, CheckBox).Checked
            If TypeOf c Is DateTimePicker Then seen(c.Name) = CType(c, DateTimePicker).Value.Date
            If TypeOf c Is TextBox AndAlso c.Visible Then seen(c.Name) = c.Text
            If TypeOf c Is ComboBox Then seen(c.Name) = c.Text
        Next
        Return seen
    End Function

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub UpdateEnterSaveAndReopenShowsTheValues(name As String)
        Dim item = Open(name)
        Dim entered = Enter(item)
        Click(item, "btnSave")
        Assert.True(Ui.Said("Data saved successfully"))

        ' The main menu button returns to the list, and reopening the entry reads the record back.
        Click(item, "btnMainMenu")
        Dim list = WEDDINGPLANNERS.My.MyProject.Forms.frmToDoList
        item = ToDo.OpenScreen(list, Items(name).Entry, name)
        Dim seen = Shown(item)
        For Each kv In entered
            ' Each value is compared as Name=value text, so a failing check names the control.
            Assert.Equal(kv.Key & "=" & CStr(kv.Value), kv.Key & "=" & CStr(seen(kv.Key)))
        Next
        ' Saving again must not add a row, so the table holds exactly one.
        Assert.Equal(1, TestDb.Query(gsDBFile, "SELECT * FROM " & Items(name).Table).Rows.Count)
    End Sub

    <Fact>
    Public Sub CateringWhoWillDeliverIsSavedAsWhoDelivers()
        Dim item = Open("frmCatering")
        Enter(item)
        ' The delivery text box has no useful name, so it is found by position: the box to the
        ' right of the label whose top-to-bottom span holds the label's middle. A label at Top 100
        ' with Height 20 has its middle at 110.
        Dim label = Record(item).Controls.OfType(Of Label)().Single(Function(l) l.Text = "Who will deliver / collect?")
        Dim middle = label.Top + label.Height \ 2
        Record(item).Controls.OfType(Of TextBox)().Single(Function(t) t.Top <= middle AndAlso middle < t.Bottom AndAlso t.Left > label.Left).Text = "Uncle Jim"
        Click(item, "btnSave")
        ' The text typed there must be stored in the Cater table's DelWho column.
        Assert.Equal("Uncle Jim", TestDb.Query(gsDBFile, "SELECT DelWho FROM Cater").Rows(0)(0))
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub SavedDatesReachTheCountdownCalendar(name As String)
        Dim item = Open(name)
        Dim entered = Enter(item)
        Click(item, "btnSave")

        ' Every date entered must be an included countdown entry under the screen's CatID. Both
        ' lists are sorted, so any extra or missing included date of that category fails the
        ' check.
        Dim dates = entered.Values.OfType(Of Date)().OrderBy(Function(d) d).ToList()
        Dim included = TestDb.Query(gsDBFile, "SELECT CCDate FROM CountdownCalendar WHERE CCCatID = ? AND CCInclude = 'Y' ORDER BY CCDate", Items(name).CatID).Rows
        Assert.Equal(dates, included.Cast(Of DataRow)().Select(Function(r) CDate(r("CCDate"))).ToList())
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub DeleteEmptiesTheRecordAndTakesItsDatesOffTheCalendar(name As String)
        Dim item = Open(name)
        Enter(item)
        Click(item, "btnSave")

        ' Delete asks before deleting. It then removes the row, takes the category's dates off the
        ' calendar, and empties every combo box, text box and tick box of the record panel.
        Click(item, "btnDelete")
        Assert.True(Ui.Said("Are you sure you wish to delete"))
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM " & Items(name).Table).Rows.Count)
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM CountdownCalendar WHERE CCCatID = ? AND CCInclude = 'Y'", Items(name).CatID).Rows.Count)
        Assert.All(Record(item).Controls.OfType(Of ComboBox)(), Sub(c) Assert.Equal("", c.Text))
        Assert.All(Record(item).Controls.OfType(Of TextBox)(), Sub(t) Assert.Equal("", t.Text))
        Assert.All(Record(item).Controls.OfType(Of CheckBox)(), Sub(c) Assert.False(c.Checked))
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub OpeningTheSupplierListWithoutChoosingKeepsTheSupplier(name As String)
        Dim item = Open(name)
        Enter(item)
        Click(item, "btnSave")

        ' After a record is saved, Update and then dropping the list down must still show the
        ' second supplier.
        Click(item, "btnUpdate")
        Dim supplier = ToDo.Ctl(Of ComboBox)(item, "cboSupplier")
        ToDo.DropDown(supplier)
        Assert.Equal(ToDo.SupplierNames(1), supplier.Text)
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub ASaveRefusedOrFailedKeepsTheSavedRecord(name As String)
        Dim item = Open(name)
        Enter(item)
        Click(item, "btnSave")

        Click(item, "btnUpdate")
        Dim supplier = ToDo.Ctl(Of ComboBox)(item, "cboSupplier")
        ' With no supplier chosen, the save gives no success message and the saved row stays.
        supplier.SelectedIndex = -1
        supplier.SelectedIndex = -1
        Ui.Messages.Clear()
        Click(item, "btnSave")
        Assert.False(Ui.Said("Data saved successfully"))
        Assert.Equal(1, TestDb.Query(gsDBFile, "SELECT * FROM " & Items(name).Table).Rows.Count)

        'the database refuses the new row, as a locked one does
        supplier.SelectedIndex = 0
        ' A supplier is chosen again, and the trigger makes the new row's insert fail as a locked
        ' database would.
        TestDb.Execute(gsDBFile, "CREATE TRIGGER Refuse BEFORE INSERT ON " & Items(name).Table & " BEGIN SELECT RAISE(ABORT, 'Could not update; currently locked.'); END")
        Ui.Messages.Clear()
        Try
            ' The click may throw or show the screen's own error. Either way there is no success
            ' message and the row saved first remains.
            Click(item, "btnSave")
        Catch ex As Exception
            'left to the program's error handler (frmReception shows its own message)
        End Try
        Assert.False(Ui.Said("Data saved successfully"))
        Assert.Equal(1, TestDb.Query(gsDBFile, "SELECT * FROM " & Items(name).Table).Rows.Count)
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub NotesWrittenBeforeTheRecordIsSavedAreNotSaidToBeSaved(name As String)
        Dim item = Open(name)
        ' No record is saved yet, so saving notes gives exactly one message, and it is not the
        ' success one.
        Click(item, "btnNot")
        ToDo.Ctl(Of TextBox)(item, "txtNotes").Text = "Ask about parking"
        Ui.Messages.Clear()
        Click(item, "btnSaveNotes")
        Assert.Single(Ui.Messages)
        Assert.False(Ui.Said("Data saved successfully"))
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub NotesSaveWithTheRecordShowAgainAndPrint(name As String)
        Dim item = Open(name)
        Enter(item)
        Click(item, "btnSave")

        ' Once a record is saved, the notes go into that record's row and may sit in any of its
        ' columns.
        Click(item, "btnNot")
        Assert.True(ToDo.Ctl(Of Panel)(item, "pnlNotes").Visible)
        ToDo.Ctl(Of TextBox)(item, "txtNotes").Text = "Ask about parking"
        Ui.Messages.Clear()
        Click(item, "btnSaveNotes")
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Contains("Ask about parking", TestDb.Query(gsDBFile, "SELECT * FROM " & Items(name).Table).Rows(0).ItemArray)

        ' Leaving by btnMainMenu4 and reopening the screen shows the saved notes again.
        Click(item, "btnMainMenu4")
        item = ToDo.OpenScreen(WEDDINGPLANNERS.My.MyProject.Forms.frmToDoList, Items(name).Entry, name)
        Click(item, "btnNot")
        Assert.Equal("Ask about parking", ToDo.Ctl(Of TextBox)(item, "txtNotes").Text)

        gsFormula = "{Guests.TblNo} = 3"    'as the guest list's table print leaves it
        ' The notes report is "not" plus the screen's report name, for example notvenue.rpt. It is
        ' previewed on the client database without the formula left in gsFormula.
        Click(item, "btnPrintNotes")
        Assert.Equal({({"not" & Items(name).Report & ".rpt", "", gsDBFile})}, ToDo.PreviewsGiven())
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub TheThreeReportChoicesPreviewTheirReports(name As String)
        Dim list = ToDo.OpenList()
        gsReportType = "Company"    'as the list's category notes print leaves it
        Dim item = ToDo.OpenScreen(list, Items(name).Entry, name)
        Click(item, "btnReports")
        Assert.True(ToDo.Ctl(Of Panel)(item, "pnlReports").Visible)
        ' Each radio choice followed by Print opens one preview: the screen's report, then its
        ' "sup" and "cos" versions, for example venue.rpt, supvenue.rpt and cosvenue.rpt, all on
        ' the client database.
        For Each radio In {"rad1", "rad2", "rad3"}
            ToDo.Ctl(Of RadioButton)(item, radio).Checked = True
            Click(item, "btnPrint")
        Next
        Dim x = Items(name).Report
        Assert.Equal({x & ".rpt", "sup" & x & ".rpt", "cos" & x & ".rpt"}, ToDo.PreviewsGiven().Select(Function(p) p(0)))
        Assert.All(ToDo.PreviewsGiven(), Sub(p) Assert.Equal(gsDBFile, p(2)))
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub AttachedFileSelectSaveViewAndDelete(name As String)
        Dim item = Open(name)
        ' The file goes into a Documents folder that holds only text files, so the dialog opens in
        ' a folder without pictures.
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(TestDb.Folder, "Documents")).FullName, "quote " & name & ".txt")
        IO.File.WriteAllText(file, "quote")
        Click(item, "btnAttFil")
        Assert.True(ToDo.Ctl(Of Panel)(item, "pnlAttach").Visible)

        ' The answer is queued before the click that shows the dialog. The timer types the path
        ' once the dialog's form is visible.
        ToDo.ChooseFile(ToDo.Part(Of OpenFileDialog)(item, "OpenFileDialog1"), file)
        Click(item, "btnSelectFile")
        Assert.Equal(file, ToDo.Ctl(Of TextBox)(item, "txtFilePath").Text)
        ToDo.Ctl(Of TextBox)(item, "txtDocDes").Text = "Quote"
        Click(item, "btnSaveDoc")
        Assert.True(Ui.Said("Data saved successfully"))
        Dim rows = TestDb.Query(gsDBFile, "SELECT CatID, FilePath, DocDes FROM ToDoFiles").Rows
        Assert.Equal({Items(name).CatID, file, "Quote"}, rows.Cast(Of DataRow)().Single().ItemArray.Select(Function(v) If(TypeOf v Is String, v, CInt(v))))

        Dim docs = ToDo.Ctl(Of DataGridView)(item, "grdDocs")
        Assert.Equal(1, docs.Rows.Count)
        ' The path box is cleared, then clicking cell 2 of the only grid row must fill it again.
        ' View must hand the same path to the desktop opener.
        ToDo.Ctl(Of TextBox)(item, "txtFilePath").Text = ""
        ToDo.ClickCell(docs, 0, 2)
        Assert.Equal(file, ToDo.Ctl(Of TextBox)(item, "txtFilePath").Text)
        Assert.Equal(file, ToDo.Opened(Sub() Click(item, "btnViewDoc")))

        ' Delete removes the row, and the grid, now empty, is hidden.
        Click(item, "btnDeleteDoc")
        Assert.Equal(0, TestDb.Query(gsDBFile, "SELECT * FROM ToDoFiles").Rows.Count)
        Assert.False(docs.Visible)
    End Sub

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub CostsAndSuppliersGoAndComeBackToTheSameItem(name As String)
        Dim item = Open(name)
        Enter(item)
        Click(item, "btnSave")

        ' Costs opens with the screen's category. Back disposes frmCosts and shows the same item
        ' instance again, not a new one.
        Click(item, "btnCosts")
        Dim costs = WEDDINGPLANNERS.My.MyProject.Forms.frmCosts
        Assert.True(costs.Visible)
        Assert.False(item.Visible)
        Assert.Equal(Items(name).CatID, CInt(costs.cboCategory.SelectedValue))
        Ui.Click(costs.btnBack)
        Assert.True(costs.IsDisposed)
        Assert.True(item.Visible)
        Assert.Same(item, ToDo.Screen(name))

        ' Suppliers goes and comes back the same way, and the saved second supplier still shows.
        Click(item, "btnSuppliers")
        Dim suppliers = WEDDINGPLANNERS.My.MyProject.Forms.frmSuppliers
        Assert.True(suppliers.Visible)
        Assert.False(item.Visible)
        Ui.Click(suppliers.Button1)
        Assert.True(suppliers.IsDisposed)
        Assert.True(item.Visible)
        Assert.Same(item, ToDo.Screen(name))
        Assert.Equal(ToDo.SupplierNames(1), ToDo.Ctl(Of ComboBox)(item, "cboSupplier").Text)
    End Sub

End Class
