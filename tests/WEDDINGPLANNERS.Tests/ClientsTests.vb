Imports System.IO
Imports WEDDINGPLANNERS

''' <summary>The clients screen's jobs, on fresh databases, through the program's own code.</summary>
Public Class ClientsTests

    ''' <summary>A client row as the clients screen writes one, without its own database.</summary>
    Private Shared Sub AddRow(bride As String, groom As String, status As String, active As String)
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO ClientDBs (DBDesc, Bride, Groom, WedDat, Address, CliPcd, Tel, Tel2, Mob, Email, TotalBudget, Active, CliNotes, CliShoNam, CliWeb, CliFax, OriDat, CamCod, CliSta, ConSenDat, ConSigDat, DBCreated) " &
                       "VALUES (?, ?, ?, '01/01/1980', '1 High St', 'AB1 2CD', '', '', '', 'x@example.org', 0, ?, '', ?, 'www.example.org', '', '01/01/1980', '', ?, '01/01/1980', '01/01/1980', 'N')",
                       bride & " & " & groom, bride, groom, active, bride & " & " & groom, status)
    End Sub

    Private Shared Function Client(dbid As Integer) As DataRow
        Return TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientDBs WHERE DBID = ?", dbid).Rows(0)
    End Function

    Private Shared Function Open() As frmClients
        Ui.Reset()
        gsYourName = "Test Planner" : gsYourTel = "" : gsYourMob = "" : gsYourEmail = "" : gsYourWeb = ""
        WEDDINGPLANNERS.My.MyProject.Forms.frmClients = Nothing
        Dim f = WEDDINGPLANNERS.My.MyProject.Forms.frmClients
        f.Show()
        Ui.Pump()
        Return f
    End Function

    <Fact>
    Public Sub ListFiltersAllActiveAndProspectsWithTotals()
        TestDb.Fresh()
        AddRow("Anna", "Ben", "Live", "Y")
        AddRow("Cara", "Dan", "Live", "Y")
        AddRow("Eve", "Finn", "Prospect", "N")
        Dim f = Open()
        Assert.True(f.pnlClients.Visible)
        Assert.Equal(3, f.DataGridView1.RowCount)
        Assert.Equal("Total Clients: 3", f.lblActive.Text)
        Assert.Equal("Total Live: 2", f.lblClients.Text)
        Assert.Equal("Total Prospects: 1", f.lblProspects.Text)
        f.optProspects.Checked = True
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal("Eve & Finn", f.DataGridView1.Rows(0).Cells(0).Value)
        f.optActive.Checked = True
        Assert.Equal(2, f.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub AddRefusesNoNameAndCreatesTheCouplesDatabase()
        TestDb.Fresh()
        Dim f = Open()
        Ui.Click(f.btnAdd)
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Please enter the Brides name"))
        Assert.Equal(0, TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientDBs").Rows.Count)

        f.txtBride.Text = "Anna"
        f.txtGroom.Text = "Ben"
        f.datWedding.Value = New Date(2031, 6, 14)
        f.datWedding.Checked = True
        f.chkActive.Checked = True
        f.cboStatus.Text = "Live"
        Ui.Click(f.btnSave) 'Yes to keep the names, Yes to create the database
        Dim row = Client(f.miDBID)
        Assert.Equal("Anna & Ben", row("DBDesc"))
        Assert.Equal("Anna & Ben.mdb", row("DBName"))
        Assert.Equal("Y", row("DBCreated"))
        Assert.Equal("Live", row("CliSta"))
        Assert.True(File.Exists(Path.Combine(TestDb.Folder, "Anna & Ben.mdb")))
        Dim details = TestDb.Query(gsDBFile, "SELECT * FROM Details").Rows
        Assert.Equal("Ben", details(0)("Groom"))
        Assert.Equal(New Date(2031, 6, 14), details(0)("WedDat"))
        Assert.True(f.pnlClients.Visible)
        Assert.Equal(1, f.DataGridView1.RowCount)
    End Sub

    <Fact>
    Public Sub EditSavesTheChangeAndKeepsTheRest()
        TestDb.Fresh()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim f = Open()
        Ui.Click(f.btnEdi)
        Assert.True(f.pnlSupMnt.Visible)
        Assert.False(f.txtBride.Enabled)
        f.txtSupTel.Text = "01234 567890"
        Ui.Click(f.btnSave)
        Dim row = Client(1)
        Assert.Equal("01234 567890", row("Tel"))
        Assert.Equal("Y", row("Active"))
        Assert.Equal("Live", row("CliSta"))
        Assert.Equal("1 High St", row("Address"))
    End Sub

    <Fact>
    Public Sub CreateDatabaseLaterForAClientWithoutOne()
        TestDb.Fresh()
        AddRow("Anna", "Ben", "Live", "Y")
        Dim f = Open()
        Ui.Click(f.btnEdi)
        Assert.True(f.btnCreateDB.Visible)
        Ui.Click(f.btnCreateDB)
        Assert.True(Ui.Said("Database created successfully."))
        Assert.False(f.btnCreateDB.Visible)
        Ui.Click(f.btnSave)
        Dim row = Client(1)
        Assert.Equal("Y", row("DBCreated"))
        Assert.Equal("Anna & Ben.mdb", row("DBName"))
        Assert.True(File.Exists(Path.Combine(TestDb.Folder, "Anna & Ben.mdb")))
        Assert.Equal("Anna", TestDb.Query(gsDBFile, "SELECT * FROM Details").Rows(0)("Bride"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheClientAndItsDatabase()
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        AddRow("Cara", "Dan", "Live", "Y")
        Dim f = Open()
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
        Assert.Equal("Anna & Ben", f.DataGridView1.CurrentRow.Cells(0).Value)
        Ui.Click(f.btnDel) 'Yes, and Yes again for its database
        Assert.False(File.Exists(Path.Combine(TestDb.Folder, "Anna & Ben.mdb")))
        Dim rows = TestDb.Query(gsCtrlDBFile, "SELECT * FROM ClientDBs").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("Cara & Dan", rows(0)("DBDesc"))
        Assert.Equal(1, f.DataGridView1.RowCount)
    End Sub

End Class
