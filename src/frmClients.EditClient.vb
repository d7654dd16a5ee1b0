' Lets the user view, add and edit client records stored in the ClientDBs table, switching the
' form between the client list panel and the maintenance panel. A double-click on the first grid
' column or the Edit button reads the DBID from grid cell 8, loads that row into the input
' controls and sets mMode to "EDIT". Add clears the controls and sets mMode to "ADD". Save
' branches on mMode to AddClient or UpdateClient, which abort by setting mbStop, then returns to
' the list and calls DisplayData. Both loading paths fill the campaign combo from Campaigns before
' setting its text, and miDBID and mbDBCreated carry the loaded row's state past these handlers.
Imports System.Data.OleDb

Partial Public Class frmClients
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' A double-click in column 0 opens the current row for editing, and one in column 3 starts an
  ''' email. The column 0 branch reads CurrentRow rather than e.RowIndex, so a double-click on that
  ''' column's header still loads whichever row is current.
  ''' </summary>
  Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
    Dim sEmail As String = ""

    If e.ColumnIndex = 0 Then
      ' With an empty grid there is no CurrentRow to read, so the handler warns and stops before
      ' touching the database.
      If DataGridView1.RowCount < 1 Then
        MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
      End If

      Dim sSQL As String
      Dim sConnect As String
      Dim objAdapt As OleDbDataAdapter
      Dim adacboCampaign As OleDbDataAdapter

      Dim iDBID As Long
      Dim iTotal As Double
      sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                 ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

      '---update the campaign list
      sSQL = "SELECT CamCod, CamDes FROM Campaigns;"
      ' The combo is refilled on every load so that the CamCod text set below matches the current
      ' campaign list. Display and value are both CamCod, so CamDes is fetched but never shown.
      adacboCampaign = New OleDbDataAdapter(sSQL, sConnect)
      Dim dtCampaigns As New DataTable
      adacboCampaign.Fill(dtCampaigns)
      With cboCampaign
        .DataSource = dtCampaigns
        .DisplayMember = "CamCod"
        .ValueMember = "CamCod"
        ' Setting -1 clears any selection left over from the last record before the stored code is
        ' written into Text.
        .SelectedValue = -1
      End With

      ' Cell 8 holds the row's DBID, and it is kept in miDBID so that it outlives this handler.
      iDBID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(8).Value)
      miDBID = iDBID

      sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                 ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

      ' DBID is numeric, so it is joined into the SQL without quotes.
      sSQL = "Select * from ClientDBs WHERE DBID = " & iDBID

      objAdapt = New OleDbDataAdapter(sSQL, sConnect)
      Dim objTable1 As New DataTable
      objAdapt.Fill(objTable1)
      ' Rows(0) needs a matching record, and an empty result throws here.
      Dim objRow1 As DataRow = objTable1.Rows(0)

      txtSupNam.Text = objRow1.Item("DBDesc")  'this holds the bride and groom names together
      ' Each column is assigned straight to a String property, so every field read here must hold
      ' a non-null value, because a DBNull cannot convert to String.
      txtBride.Text = objRow1.Item("Bride")
      txtGroom.Text = objRow1.Item("Groom")
      txtSupAdd.Text = objRow1.Item("Address")
      txtSupPcd.Text = objRow1.Item("CliPcd")
      txtSupTel.Text = objRow1.Item("Tel")
      txtMob.Text = objRow1.Item("Mob")
      txtTel2.Text = objRow1.Item("Tel2")
      txtSupMail.Text = objRow1.Item("Email")
      txtSupWeb.Text = objRow1.Item("CliWeb")
      txtSupFax.Text = objRow1.Item("CliFax")
      cboCampaign.Text = objRow1.Item("CamCod")
      cboStatus.Text = objRow1.Item("CliSta")
      ' FormatNumber forces two decimal places, so a stored 1500 shows as 1,500.00 under common
      ' regional settings.
      txtBudget.Text = FormatNumber(objRow1.Item("TotalBudget"), 2)
      txtNotes.Text = objRow1.Item("CliNotes")
      ' Only the exact value "Y" ticks the box, and any other value leaves it clear.
      chkActive.Checked = (objRow1.Item("Active") = "Y")

      ' A stored value equal to 01/01/1980 loads as an unchecked picker showing today, so an
      ' unchecked picker means the date is not set. Any other value is shown and checked. The same
      ' rule repeats for the next three dates.
      If objRow1.Item("WedDat") = "01/01/1980" Then
        datWedding.Value = DateAndTime.Today
        datWedding.Checked = False
      Else
        datWedding.Value = objRow1.Item("WedDat")
        datWedding.Checked = True
      End If
      If objRow1.Item("OriDat") = "01/01/1980" Then
        datOriDat.Value = DateAndTime.Today
        datOriDat.Checked = False
      Else
        datOriDat.Value = objRow1.Item("OriDat")
        datOriDat.Checked = True
      End If
      If objRow1.Item("ConSenDat") = "01/01/1980" Then
        datConSen.Value = DateAndTime.Today
        datConSen.Checked = False
      Else
        datConSen.Value = objRow1.Item("ConSenDat")
        datConSen.Checked = True
      End If
      If objRow1.Item("ConSigDat") = "01/01/1980" Then
        datConSig.Value = DateAndTime.Today
        datConSig.Checked = False
      Else
        datConSig.Value = objRow1.Item("ConSigDat")
        datConSig.Checked = True
      End If

      ' The button appears only for "N", while mbDBCreated becomes True only for "Y". Any other
      ' value both hides the button and leaves the flag False.
      If objRow1.Item("DBCreated") = "N" Then
        btnCreateDB.Visible = True
      Else
        btnCreateDB.Visible = False
      End If

      If objRow1.Item("DBCreated") = "Y" Then
        mbDBCreated = True
      Else
        mbDBCreated = False
      End If

      ' In edit mode the name boxes are locked, because Save rebuilds the combined name from them.
      mMode = "EDIT"
      txtSupNam.Enabled = False
      txtBride.Enabled = False
      txtGroom.Enabled = False
      pnlSupMnt.Visible = True
      pnlSupMnt.BringToFront()
      pnlClients.Visible = False
      pnlClientReports.Visible = False
    End If

    ' The RowIndex test excludes the header row, which has no data cell to read.
    If e.ColumnIndex = 3 AndAlso e.RowIndex >= 0 Then
      ' A cell that is Nothing compares equal to "" in Visual Basic, so empty addresses start
      ' nothing.
      If DataGridView1.Rows(e.RowIndex).Cells(3).Value <> "" Then
        sEmail = DataGridView1.Rows(e.RowIndex).Cells(3).Value
        ' Starting a mailto: URI hands the address to whatever program the system has registered
        ' for mail.
        Process.Start("mailto:" & sEmail)  '--launch email program
      End If
    End If
  End Sub

  ''' <summary>
  ''' Prepares a blank record: it refills the campaign list, empties every box, sets the budget to
  ''' 0.00 and resets all four dates to unchecked today. The bride and groom boxes are enabled
  ''' because names can only be entered here.
  ''' </summary>
  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    Dim sSQL As String
    Dim sConnect As String
    Dim adacboCampaign As OleDbDataAdapter

    '---update the campaign list
    sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

    sSQL = "SELECT CamCod, CamDes FROM Campaigns;"
    adacboCampaign = New OleDbDataAdapter(sSQL, sConnect)
    Dim dtCampaigns As New DataTable
    adacboCampaign.Fill(dtCampaigns)
    With cboCampaign
      .DataSource = dtCampaigns
      .DisplayMember = "CamCod"
      .ValueMember = "CamCod"
      .SelectedValue = -1
    End With

    mMode = "ADD"
    txtSupNam.Text = ""
    txtBride.Text = ""
    txtGroom.Text = ""
    txtSupAdd.Text = ""
    txtSupPcd.Text = ""
    txtSupTel.Text = ""
    txtMob.Text = ""
    txtTel2.Text = ""
    txtSupMail.Text = ""
    txtSupWeb.Text = ""
    txtSupFax.Text = ""
    cboCampaign.Text = ""
    cboStatus.Text = ""
    txtBudget.Text = "0.00"
    txtNotes.Text = ""

    datWedding.Value = DateAndTime.Today
    datOriDat.Value = DateAndTime.Today
    datConSen.Value = DateAndTime.Today
    datConSig.Value = DateAndTime.Today
    datWedding.Checked = False
    datOriDat.Checked = False
    datConSen.Checked = False
    datConSig.Checked = False

    txtSupNam.Enabled = False
    txtBride.Enabled = True
    txtGroom.Enabled = True
    pnlSupMnt.Visible = True
    pnlSupMnt.BringToFront()
    pnlClients.Visible = False
    pnlClientReports.Visible = False
    ' A record being added has no created database yet, so the create button stays hidden.
    btnCreateDB.Visible = False
  End Sub

  ''' <summary>
  ''' Abandons the maintenance panel without saving, clears the mode and reloads the list so it
  ''' reflects the stored data.
  ''' </summary>
  Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
    mMode = ""
    pnlClients.Visible = True
    pnlClients.BringToFront()
    pnlSupMnt.Visible = False
    pnlClientReports.Visible = False
    DisplayData()
  End Sub

  ''' <summary>
  ''' Loads the selected client like the column 0 double-click, but also rejects a DBID of 0 as no
  ''' selection. This path reads the record before refilling the campaign list.
  ''' </summary>
  Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click
    If DataGridView1.RowCount < 1 Then
      MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Exit Sub
    End If


    Dim sSQL As String
    Dim sConnect As String
    Dim objAdapt As OleDbDataAdapter
    Dim adacboCampaign As OleDbDataAdapter
    Dim objTable1 As DataTable
    Dim objTable2 As DataTable
    Dim objRow1 As DataRow
    Dim iDBID As Long
    Dim iTotal As Double

    ' A DBID of 0 in cell 8 is taken to mean no real client is selected.
    If DataGridView1.CurrentRow.Cells(8).Value = 0 Then
      MessageBox.Show("Please select the Client you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Exit Sub
    Else
      iDBID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(8).Value)
    End If
    iDBID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(8).Value)
    miDBID = iDBID

    sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

    sSQL = "Select * from ClientDBs WHERE DBID = " & iDBID

    objAdapt = New OleDbDataAdapter(sSQL, sConnect)
    objTable1 = New DataTable
    objAdapt.Fill(objTable1)
    objRow1 = objTable1.Rows(0)

    '---update the campaign list
    sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
               ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

    sSQL = "SELECT CamCod, CamDes FROM Campaigns;"
    adacboCampaign = New OleDbDataAdapter(sSQL, sConnect)
    Dim dtCampaigns As New DataTable
    adacboCampaign.Fill(dtCampaigns)
    With cboCampaign
      .DataSource = dtCampaigns
      .DisplayMember = "CamCod"
      .ValueMember = "CamCod"
      .SelectedValue = -1
    End With

    txtSupNam.Text = objRow1.Item("DBDesc")  'this holds the bride and groom names together
    txtBride.Text = objRow1.Item("Bride")
    txtGroom.Text = objRow1.Item("Groom")
    txtSupAdd.Text = objRow1.Item("Address")
    txtSupPcd.Text = objRow1.Item("CliPcd")
    txtSupTel.Text = objRow1.Item("Tel")
    txtMob.Text = objRow1.Item("Mob")
    txtTel2.Text = objRow1.Item("Tel2")
    txtSupMail.Text = objRow1.Item("Email")
    txtSupWeb.Text = objRow1.Item("CliWeb")
    txtSupFax.Text = objRow1.Item("CliFax")
    ' This works only because the campaign combo was bound above, so the stored code can match one
    ' of its entries.
    cboCampaign.Text = objRow1.Item("CamCod")
    cboStatus.Text = objRow1.Item("CliSta")
    txtBudget.Text = FormatNumber(objRow1.Item("TotalBudget"), 2)
    txtNotes.Text = objRow1.Item("CliNotes")
    chkActive.Checked = (objRow1.Item("Active") = "Y")

    If objRow1.Item("WedDat") = "01/01/1980" Then
      datWedding.Value = DateAndTime.Today
      datWedding.Checked = False
    Else
      datWedding.Value = objRow1.Item("WedDat")
      datWedding.Checked = True
    End If
    If objRow1.Item("OriDat") = "01/01/1980" Then
      datOriDat.Value = DateAndTime.Today
      datOriDat.Checked = False
    Else
      datOriDat.Value = objRow1.Item("OriDat")
      datOriDat.Checked = True
    End If
    If objRow1.Item("ConSenDat") = "01/01/1980" Then
      datConSen.Value = DateAndTime.Today
      datConSen.Checked = False
    Else
      datConSen.Value = objRow1.Item("ConSenDat")
      datConSen.Checked = True
    End If
    If objRow1.Item("ConSigDat") = "01/01/1980" Then
      datConSig.Value = DateAndTime.Today
      datConSig.Checked = False
    Else
      datConSig.Value = objRow1.Item("ConSigDat")
      datConSig.Checked = True
    End If

    If objRow1.Item("DBCreated") = "Y" Then
      mbDBCreated = True
    Else
      mbDBCreated = False
    End If

    mMode = "EDIT"
    pnlSupMnt.Visible = True
    pnlSupMnt.BringToFront()
    pnlClients.Visible = False
    pnlClientReports.Visible = False
    txtSupNam.Enabled = False
    txtBride.Enabled = False
    txtGroom.Enabled = False

    ' Visibility follows the same N rule as mbDBCreated's Y rule above.
    If objRow1.Item("DBCreated") = "N" Then
      btnCreateDB.Visible = True
    Else
      btnCreateDB.Visible = False
    End If
  End Sub

  ''' <summary>
  ''' Saves the maintenance panel through AddClient or UpdateClient according to mMode, and returns
  ''' to the list only when neither set mbStop.
  ''' </summary>
  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    Dim iTemp As Integer
    Dim iTotal As Double
    Dim iReply As Windows.Forms.DialogResult

    ' mbStop is cleared first so that only a stop raised during this save can abort it.
    mbStop = False
    ' The combined name is always rebuilt from the two boxes. For example, Ann and Tom become "Ann
    ' & Tom". In edit mode the boxes are locked, so the value stays unchanged.
    txtSupNam.Text = txtBride.Text & " & " & txtGroom.Text
    If mMode = "ADD" Then
      ' Confirmation is asked only when adding, since the names are locked on every later edit.
      iReply = MessageBox.Show("The bride and groom name cannot be changed." & vbNewLine & "Are you sure you wish to continue?", "Confetti And Cake", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If iReply = Windows.Forms.DialogResult.No Then
        txtBride.Focus()
        mbStop = False
        Exit Sub
      End If

      AddClient()
      ' On a stop the handler exits before mMode is cleared, so the panel stays open in ADD mode
      ' for the user to correct and save again.
      If mbStop = True Then
        mbStop = False
        Exit Sub
      End If
      MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
      mMode = ""
      pnlClients.Visible = True
      pnlClients.BringToFront()
      pnlSupMnt.Visible = False
      pnlClientReports.Visible = False
      DisplayData()
    ElseIf mMode = "EDIT" Then
      UpdateClient()
      ' Same rule as for adding: a stop keeps the panel open in EDIT mode.
      If mbStop = True Then
        mbStop = False
        Exit Sub
      End If
      MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
      mMode = ""
      pnlClients.Visible = True
      pnlClients.BringToFront()
      pnlSupMnt.Visible = False
      pnlClientReports.Visible = False
      DisplayData()
    End If
    ' Reached only when no stop occurred. It leaves the mode empty even if mMode matched neither
    ' branch.
    mMode = ""
  End Sub

End Class
