Imports WEDDINGPLANNERS

''' <summary>The company's finances (frmFinances, control database), opened from the company menu.</summary>
Public Class FinancesTests
    Inherits CompanyScreenTests

    ''' <summary>
    ''' A paid date of 1/1/1980 marks an invoice as unpaid; the grid shows its paid cell blank.
    ''' </summary>
    Private Shared ReadOnly Unpaid As New Date(1980, 1, 1)

    ''' <summary>Two clients with an invoice each, one paid and one unpaid and overdue, an expense
    ''' each, and a company expense.</summary>
    Private Shared Sub TwoClients()
        Dim anna = TestDb.NewClient("Anna", "Ben")
        Dim cara = TestDb.NewClient("Cara", "Dan")
        Invoice(anna, New Date(2030, 1, 10), 1200.5D, "Deposit", New Date(2030, 2, 10), New Date(2030, 2, 1))
        Invoice(cara, New Date(2030, 3, 5), 300D, "Planning", Today.AddDays(-1), Unpaid)
        Expense(anna, New Date(2030, 1, 20), 400D, "Flowers deposit")
        Expense(cara, New Date(2030, 3, 15), 50D, "Samples")
        ' DBID 0 stands for the company itself and is listed as "Company Expense".
        Expense(0, New Date(2030, 2, 1), 25D, "Stationery")
    End Sub

    Private Shared Sub Invoice(dbid As Integer, dat As Date, value As Decimal, note As String, due As Date, paid As Date)
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Invoices (DBID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat) VALUES (?, ?, ?, ?, ?, ?)", dbid, dat, value, note, due, paid)
    End Sub

    Private Shared Sub Expense(dbid As Integer, dat As Date, value As Decimal, note As String)
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Expenses (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, ?, ?)", dbid, dat, value, note)
    End Sub

    Private Shared Function Open(Optional prepare As Action = Nothing) As frmFinances
        Return Company.Open(Of frmFinances)(Function(m) m.btnFin, prepare)
    End Function

    ''' <summary>Each row of a grid as the user sees it: its visible cells' shown values.</summary>
    Private Shared Function Shown(g As DataGridView) As String()
        Return g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Where(Function(c) c.Visible).Select(Function(c) CStr(c.FormattedValue)))).ToArray()
    End Function

    <Fact>
    Public Sub InvoicesAndExpensesOfAllClientsAndTheCompanyAreListedWithTotals()
        Dim f = Open(AddressOf TwoClients)
        Assert.True(f.pnlClients.Visible)
        Assert.Equal({"Anna & Ben|10/01/2030|1,200.50|Deposit|10/02/2030|01/02/2030",
                      "Cara & Dan|05/03/2030|300.00|Planning|" & Today.AddDays(-1).ToString("dd/MM/yyyy") & "|"}, Shown(f.grdInv))
        ' Expenses appear in date order (20/01, 01/02, 15/03) rather than grouped by client.
        Assert.Equal({"Anna & Ben|20/01/2030|400.00|Flowers deposit", "Company Expense|01/02/2030|25.00|Stationery",
                      "Cara & Dan|15/03/2030|50.00|Samples"}, Shown(f.grdExp))
        Assert.Equal("Total Invoices Value: 1,500.50", f.lblTotInv.Text)
        Assert.Equal("Total Expenses Value: 475.00", f.lblTotExp.Text)
        Assert.Equal("Profit/Loss: 1,025.50", f.lblProLos.Text)
        Assert.Equal("Total Unpaid Invoices: 300.00", f.lblTotUnpInv.Text)
        Assert.Equal("Total Overdue Unpaid Invoices: 300.00", f.lblOverdueInv.Text)

        ' optUnpInv keeps only Cara's invoice. A January 2030 invoice window keeps only Anna's
        ' 10/01 invoice.
        f.optUnpInv.Checked = True
        Assert.Equal({"Cara & Dan"}, Shown(f.grdInv).Select(Function(r) r.Split("|"c)(0)))
        f.optDatInv.Checked = True
        f.datInvFromDat.Value = New Date(2030, 1, 1)
        f.datInvToDat.Value = New Date(2030, 1, 31)
        Assert.Equal({"Anna & Ben"}, Shown(f.grdInv).Select(Function(r) r.Split("|"c)(0)))
        f.optDatExp.Checked = True
        ' The 25/01–01/03 expense window catches only the 01/02 stationery, leaving out 20/01 and
        ' 15/03.
        f.datExpFromDat.Value = New Date(2030, 1, 25)
        f.datExpToDat.Value = New Date(2030, 3, 1)
        Assert.Equal({"Company Expense"}, Shown(f.grdExp).Select(Function(r) r.Split("|"c)(0)))
    End Sub

    <Fact>
    Public Sub ACompanyExpenseIsAddedAndSaved()
        Dim f = Open(AddressOf TwoClients)
        Ui.Click(f.btnAddCompanyExpense)
        Assert.True(f.pnlCompanyExpense.Visible)
        Assert.Equal("0.00", f.txtInvExpVal.Text)
        f.datExpDat.Value = New Date(2030, 4, 2)
        f.txtInvExpVal.Text = "80.25"
        f.txtInvExpNot.Text = "Wedding fair stand"
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Dim row = TestDb.Query(gsCtrlDBFile, "SELECT * FROM Expenses WHERE InvExpNot = 'Wedding fair stand'").Rows.Cast(Of DataRow)().Single()
        ' A company expense is saved with DBID 0.
        Assert.Equal(0, CInt(row("DBID")))
        Assert.Equal(New Date(2030, 4, 2), CDate(row("InvExpDat")))
        Assert.Equal(80.25D, CDec(row("InvExpVal")))
        Assert.True(f.pnlClients.Visible)
        Assert.Contains("Company Expense|02/04/2030|80.25|Wedding fair stand", Shown(f.grdExp))
        ' The totals are recomputed after the save: 475 + 80.25 = 555.25, and 1,500.50 - 555.25 =
        ' 945.25.
        Assert.Equal("Total Expenses Value: 555.25", f.lblTotExp.Text)
        Assert.Equal("Profit/Loss: 945.25", f.lblProLos.Text)
    End Sub

    <Fact>
    Public Sub TheTimesheetOfAllClientsIsListedForAPeriodAndPrinted()
        Dim f = Open(Sub()
                         Dim anna = TestDb.NewClient("Anna", "Ben")
                         Dim cara = TestDb.NewClient("Cara", "Dan")
                         TestDb.Execute(gsCtrlDBFile, "INSERT INTO Timesheet (DBID, TimDat, NosHours, TimNot, TimNam) VALUES (?, ?, 3, 'Venue visit', 'Jo')", anna, New Date(2030, 5, 2))
                         TestDb.Execute(gsCtrlDBFile, "INSERT INTO Timesheet (DBID, TimDat, NosHours, TimNot, TimNam) VALUES (?, ?, 2, 'First meeting', 'Sam')", cara, New Date(2030, 4, 1))
                     End Sub)
        Ui.Click(f.btnTimesheet)
        Assert.True(f.pnlTimesheet.Visible)
        ' Timesheet lines appear in date order, so Cara's 01/04 line comes before Anna's 02/05
        ' line although Anna's was inserted first.
        Assert.Equal({"Cara & Dan|01/04/2030|2|First meeting|Sam", "Anna & Ben|02/05/2030|3|Venue visit|Jo"}, Shown(f.grdTimesheet))
        f.optTimDatBet.Checked = True
        f.datTimFrom.Value = New Date(2030, 5, 1)
        f.datTimTo.Value = New Date(2030, 5, 31)
        Assert.Equal({"Anna & Ben|02/05/2030|3|Venue visit|Jo"}, Shown(f.grdTimesheet))
        Ui.Click(f.btnPrintTimesheet)
        ' The printed selection is DBID <> 0 for every client, not the chosen May period.
        Assert.EndsWith("clitime.rpt" & vbNewLine & "Selection formula: {ClientDBs.DBID} <> 0" & vbNewLine & "Database: " & gsCtrlDBFile, Assert.Single(ToDo.Previews()))
    End Sub

    <Fact>
    Public Sub NotesAreSavedShownAgainAndPrinted()
        Dim f = Open()
        Ui.Click(f.btnNotes)
        Assert.True(f.pnlFinancialNotes.Visible)
        Assert.Equal("", f.txtNotes.Text)
        f.txtNotes.Text = "VAT return due in July"
        Ui.Click(f.btnSaveNotes)
        Assert.True(Ui.Said("Data saved successfully"))
        Ui.Click(f.btnBack2)
        Ui.Click(f.btnNotes)
        Assert.Equal("VAT return due in July", f.txtNotes.Text)
        f.txtNotes.Text = "VAT return due in August"
        ' Printing stores the edited text first: the table holds one row with the August text,
        ' though btnSaveNotes was not clicked again.
        Ui.Click(f.btnPrintNotes)
        Assert.Equal({"VAT return due in August"}, TestDb.Query(gsCtrlDBFile, "SELECT FinNot FROM FinNotes").Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
        Assert.EndsWith("finnotes.rpt" & vbNewLine & "Selection formula: {FinNotes.FinNot} <> ''" & vbNewLine & "Database: " & gsCtrlDBFile, Assert.Single(ToDo.Previews()))
        ' Button2 closes the finances screen and returns to the menu.
        Ui.Click(f.Button2)
        Assert.True(f.IsDisposed)
        Assert.True(Session.Menu.Visible)
    End Sub

    <Fact>
    Public Sub AFileIsAttachedViewedAndDeleted()
        Dim f = Open()
        ' The attached file sits in a Documents folder under the test folder, and its name
        ' contains a space.
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(TestDb.Folder, "Documents")).FullName, "accounts 2030.txt")
        IO.File.WriteAllText(file, "accounts")
        Ui.Click(f.btnAttFil)
        Assert.True(f.pnlAttach.Visible)
        ToDo.ChooseFile(f.OpenFileDialog1, file)
        Ui.Click(f.btnSelectFile)
        Assert.Equal(file, f.txtFilePath.Text)
        f.txtDocDes.Text = "Accounts"
        Ui.Click(f.btnSaveDoc)
        Assert.True(Ui.Said("Data saved successfully"))
        Assert.Equal({file, "Accounts"}, TestDb.Query(gsCtrlDBFile, "SELECT FilePath, DocDes FROM FinancialFiles").Rows.Cast(Of DataRow)().Single().ItemArray)
        Assert.Equal({file & "|Accounts"}, Shown(f.grdDocs))

        f.txtFilePath.Text = ""
        ' Clicking row 0, column 2 of the documents grid puts the saved path back into
        ' txtFilePath. The view and delete buttons then act on that path.
        ToDo.ClickCell(f.grdDocs, 0, 2)
        Assert.Equal(file, f.txtFilePath.Text)
        Assert.Equal(file, ToDo.Opened(Sub() Ui.Click(f.btnViewDoc)))
        Ui.Click(f.btnDeleteDoc)
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM FinancialFiles").Rows.Count)
        ' Once the last document is deleted, the documents grid is hidden.
        Assert.False(f.grdDocs.Visible)
    End Sub

    <Fact>
    Public Sub PrintPutsTheListedInvoicesAndExpensesInTheReportTable()
        Dim f = Open(AddressOf TwoClients)
        f.optUnpInv.Checked = True
        Ui.Click(f.btnPrtFin)
        Assert.EndsWith("finances.rpt" & vbNewLine & "Selection formula: {TempFinPrint.InvExpTyp} <> ''" & vbNewLine & "Database: " & gsCtrlDBFile, Assert.Single(ToDo.Previews()))
        ' TempFinPrint gets the invoices from the unpaid view, which leaves only Cara's, plus all
        ' three expenses stored as negative values. The company expense has an empty client
        ' description.
        Assert.Equal({"Invoice|Cara & Dan|300|Planning", "Expense||-25|Stationery", "Expense|Anna & Ben|-400|Flowers deposit", "Expense|Cara & Dan|-50|Samples"},
                     TestDb.Query(gsCtrlDBFile, "SELECT InvExpTyp, DBDesc, InvExpVal, InvExpNot FROM TempFinPrint").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
    End Sub

    <Fact>
    Public Sub AnInvoiceWithNoDueOrPaidDateIsPrinted()
        ' This invoice leaves its due and paid dates empty, and printing still copies it into
        ' TempFinPrint.
        Dim f = Open(Sub() TestDb.Execute(gsCtrlDBFile, "INSERT INTO Invoices (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, 200, 'Deposit')", TestDb.NewClient("Anna", "Ben"), New Date(2030, 1, 10)))
        Ui.Click(f.btnPrtFin)
        Assert.Equal({"Invoice|Anna & Ben|200|Deposit"}, TestDb.Query(gsCtrlDBFile, "SELECT InvExpTyp, DBDesc, InvExpVal, InvExpNot FROM TempFinPrint").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
    End Sub

End Class
