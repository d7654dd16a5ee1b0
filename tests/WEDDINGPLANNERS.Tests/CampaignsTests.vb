Imports WEDDINGPLANNERS

''' <summary>The marketing campaigns (frmCamMnt, control database), opened from the company menu.</summary>
Public Class CampaignsTests

    Private Shared Function Open(Optional prepare As Action = Nothing) As frmCamMnt
        Return Company.Open(Of frmCamMnt)(Function(m) m.btnCamMnt, prepare)
    End Function

    Private Shared Function Rows() As String()
        Return TestDb.Query(gsCtrlDBFile, "SELECT CamCod, CamDes, CamDat, MoneySpent, CamNotes FROM Campaigns ORDER BY CamCod").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join("|", r(0), r(1), CDate(r(2)).ToString("dd/MM/yyyy"), CDec(r(3)), r(4))).ToArray()
    End Function

    Private Shared Function Codes(f As frmCamMnt) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ACampaignIsAddedEditedDeletedAndOfferedOnTheClientsScreen()
        Dim f = Open()
        Ui.Click(f.btnAdd)
        Assert.True(f.pnlSupMnt.Visible)
        Assert.Equal(Today.ToString("dd/MM/yyyy"), f.txtCamDat.Text)
        f.txtCamCod.Text = "SPRING"
        f.txtCamDes.Text = "Spring wedding fair"
        f.txtCamDat.Text = "14/03/2030"
        f.txtMoneySpent.Text = "150"
        f.txtCamNotes.Text = "Stand 12"
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Data saved successfully"))
        Ui.Click(f.btnAdd)
        f.txtCamCod.Text = "ADS"
        f.txtCamDes.Text = "Magazine"
        Ui.Click(f.btnSave)
        Assert.Equal({"ADS|Magazine|" & Today.ToString("dd/MM/yyyy") & "|0|", "SPRING|Spring wedding fair|14/03/2030|150|Stand 12"}, Rows())
        Assert.True(f.pnlSuppliers.Visible)
        Assert.Equal({"ADS", "SPRING"}, Codes(f))
        Assert.Equal("150.00", f.DataGridView1.Rows(1).Cells(3).FormattedValue)

        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
        Ui.Click(f.btnEdi)
        Assert.Equal("14/03/2030", f.txtCamDat.Text)
        Assert.Equal("Stand 12", f.txtCamNotes.Text)
        f.txtMoneySpent.Text = "175.5"
        Ui.Click(f.btnSave)
        Assert.Equal("SPRING|Spring wedding fair|14/03/2030|175.5|Stand 12", Rows()(1))

        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
        Ui.Click(f.btnDel)
        Assert.True(Ui.Said("Are you sure you wish to delete the Campaign?"))
        Assert.Equal({"SPRING"}, Rows().Select(Function(r) r.Split("|"c)(0)))
        Assert.Equal({"SPRING"}, Codes(f))

        Ui.Click(f.btnMainMenu)
        Session.Click(Session.Menu.btnCli)
        Dim clients = WEDDINGPLANNERS.My.MyProject.Forms.frmClients
        Ui.Click(clients.btnAdd)
        Assert.Equal({"SPRING"}, clients.cboCampaign.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("CamCod"))))
    End Sub

    <Fact>
    Public Sub TheReportsAndTheCurrentCampaignArePrinted()
        Dim f = Open(Sub() TestDb.Execute(gsCtrlDBFile, "INSERT INTO Campaigns (CamCod, CamDes, CamDat, MoneySpent, CamNotes) VALUES ('SPRING', 'Fair', '14/03/2030', 150, '')"))
        Ui.Click(f.btnReports)
        Assert.True(f.pnlSupplierReports.Visible)
        For Each radio In {f.radCam, f.radCli, f.radCamPL}
            radio.Checked = True
            Ui.Click(f.btnPrint)
        Next
        Ui.Click(f.btnBack)
        Ui.Click(f.btnEdi)
        f.txtCamDes.Text = "Spring fair"
        Ui.Click(f.btnPrintSup)
        Assert.Equal("Spring fair", TestDb.Query(gsCtrlDBFile, "SELECT CamDes FROM Campaigns").Rows(0)(0))
        Assert.Equal({"camdetails.rpt|{Campaigns.CamCod} <> ''", "camcli.rpt|{Campaigns.CamCod} <> ''", "camcampl.rpt|", "camdetails.rpt|{Campaigns.CamCod} = ""SPRING"""},
                     ToDo.Previews().Select(Function(p) IO.Path.GetFileName(p.Split(CChar(vbCr))(0)) & "|" & p.Split(CChar(vbLf))(1).Substring(19).TrimEnd()))
        Assert.All(ToDo.Previews(), Sub(p) Assert.EndsWith("Database: " & gsCtrlDBFile, p))
    End Sub

End Class
