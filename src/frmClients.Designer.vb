Partial Class frmClients
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlClientReports As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu2 As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radCli As System.Windows.Forms.RadioButton
    Friend WithEvents radAllPro As System.Windows.Forms.RadioButton
    Friend WithEvents pnlClients As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAttFil As System.Windows.Forms.Button
    Friend WithEvents btnExp As System.Windows.Forms.Button
    Friend WithEvents btnCliFin As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdi As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblClients As System.Windows.Forms.Label
    Friend WithEvents pnlSupMnt As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSupWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSupMail As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSupFax As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSupTel As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSupPcd As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSupAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSupNam As System.Windows.Forms.TextBox
    Friend WithEvents btnMainMenu3 As System.Windows.Forms.Button
    Friend WithEvents pnlTimesheet As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu4 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnSaveTimesheet As System.Windows.Forms.Button
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnPrintTimesheet As System.Windows.Forms.Button
    Friend WithEvents lblSupNam As System.Windows.Forms.Label
    Friend WithEvents btnGoogleMap As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnWebsite As System.Windows.Forms.Button
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents pnlAttach As System.Windows.Forms.Panel
    Friend WithEvents lblSupNam2 As System.Windows.Forms.Label
    Friend WithEvents btnMainMenu5 As System.Windows.Forms.Button
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClients))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.lblWeddingDate = New System.Windows.Forms.Label
        Me.pnlClients = New System.Windows.Forms.Panel
        Me.btnMainMenu = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnExp = New System.Windows.Forms.Button
        Me.btnAttFil = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdi = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnCliFin = New System.Windows.Forms.Button
        Me.btnTimesheet = New System.Windows.Forms.Button
        Me.optAll = New System.Windows.Forms.RadioButton
        Me.optActive = New System.Windows.Forms.RadioButton
        Me.optProspects = New System.Windows.Forms.RadioButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.btnEmail = New System.Windows.Forms.Button
        Me.btnWebsite = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnGoogleMap = New System.Windows.Forms.Button
        Me.lblActive = New System.Windows.Forms.Label
        Me.lblClients = New System.Windows.Forms.Label
        Me.lblProspects = New System.Windows.Forms.Label
        Me.lblContractsPending = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.pnlSupMnt = New System.Windows.Forms.Panel
        Me.btnMainMenu3 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSupNam = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBride = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtGroom = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtSupAdd = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtSupPcd = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtSupTel = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTel2 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtMob = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSupFax = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSupMail = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSupWeb = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.datWedding = New System.Windows.Forms.DateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.datOriDat = New System.Windows.Forms.DateTimePicker
        Me.Label18 = New System.Windows.Forms.Label
        Me.datConSen = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.datConSig = New System.Windows.Forms.DateTimePicker
        Me.Label32 = New System.Windows.Forms.Label
        Me.cboCampaign = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtBudget = New System.Windows.Forms.TextBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnCreateDB = New System.Windows.Forms.Button
        Me.btnPrintSup = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnBack2 = New System.Windows.Forms.Button
        Me.pnlClientReports = New System.Windows.Forms.Panel
        Me.btnMainMenu2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.radCli = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.radActCli = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.radGen = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.radAllPro = New System.Windows.Forms.RadioButton
        Me.Label39 = New System.Windows.Forms.Label
        Me.radLea = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.radUns = New System.Windows.Forms.RadioButton
        Me.Label37 = New System.Windows.Forms.Label
        Me.radTot = New System.Windows.Forms.RadioButton
        Me.Label38 = New System.Windows.Forms.Label
        Me.radUnp = New System.Windows.Forms.RadioButton
        Me.Label40 = New System.Windows.Forms.Label
        Me.radOve = New System.Windows.Forms.RadioButton
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.pnlExpInv = New System.Windows.Forms.Panel
        Me.btnMainMenu7 = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.lblCliNam = New System.Windows.Forms.Label
        Me.lblInvoices = New System.Windows.Forms.Label
        Me.grdInv = New MonoSafeDataGridView
        Me.Label41 = New System.Windows.Forms.Label
        Me.grdExp = New MonoSafeDataGridView
        Me.lblTotInv = New System.Windows.Forms.Label
        Me.lblTotExp = New System.Windows.Forms.Label
        Me.lblProLos = New System.Windows.Forms.Label
        Me.btnAttFil2 = New System.Windows.Forms.Button
        Me.btnPrtInv = New System.Windows.Forms.Button
        Me.btnPrtExp = New System.Windows.Forms.Button
        Me.btnDeleteLine = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnSaveInvExp = New System.Windows.Forms.Button
        Me.btnBack1 = New System.Windows.Forms.Button
        Me.btnCancelUpdate = New System.Windows.Forms.Button
        Me.pnlTimesheet = New System.Windows.Forms.Panel
        Me.btnMainMenu4 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblSupNam = New System.Windows.Forms.Label
        Me.grdTimesheet = New MonoSafeDataGridView
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnDeleteLineTimesheet = New System.Windows.Forms.Button
        Me.btnPrintTimesheet = New System.Windows.Forms.Button
        Me.btnUpdateTimesheet = New System.Windows.Forms.Button
        Me.btnSaveTimesheet = New System.Windows.Forms.Button
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.pnlAttach = New System.Windows.Forms.Panel
        Me.btnMainMenu5 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblSupNam2 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtDocDes = New System.Windows.Forms.TextBox
        Me.btnSaveDoc = New System.Windows.Forms.Button
        Me.btnDeleteDoc = New System.Windows.Forms.Button
        Me.btnViewDoc = New System.Windows.Forms.Button
        Me.grdDocs = New System.Windows.Forms.DataGridView
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.pnlExport = New System.Windows.Forms.Panel
        Me.btnMainMenu6 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.radExpAll = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.radExpNam = New System.Windows.Forms.RadioButton
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnBack5 = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlClients.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSupMnt.SuspendLayout()
        Me.pnlClientReports.SuspendLayout()
        Me.pnlExpInv.SuspendLayout()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdExp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimesheet.SuspendLayout()
        CType(Me.grdTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAttach.SuspendLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.picBoxHELP)
        Me.Panel1.Controls.Add(Me.lblBrideGroom)
        Me.Panel1.Controls.Add(Me.lblWeddingDate)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(984, 80)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.PROlogotr
        Me.PictureBox1.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(249, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'picBoxHELP
        '
        Me.picBoxHELP.Image = My.Resources.Resources.helpicon
        Me.picBoxHELP.Location = New System.Drawing.Point(926, 11)
        Me.picBoxHELP.Name = "picBoxHELP"
        Me.picBoxHELP.Size = New System.Drawing.Size(57, 60)
        Me.picBoxHELP.TabIndex = 1
        Me.picBoxHELP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picBoxHELP, "Click here for help")
        '
        'lblBrideGroom
        '
        Me.lblBrideGroom.Location = New System.Drawing.Point(260, 10)
        Me.lblBrideGroom.Name = "lblBrideGroom"
        Me.lblBrideGroom.Size = New System.Drawing.Size(600, 25)
        Me.lblBrideGroom.TabIndex = 2
        Me.lblBrideGroom.Text = "lblBrideGroom"
        '
        'lblWeddingDate
        '
        Me.lblWeddingDate.Location = New System.Drawing.Point(260, 40)
        Me.lblWeddingDate.Name = "lblWeddingDate"
        Me.lblWeddingDate.Size = New System.Drawing.Size(600, 25)
        Me.lblWeddingDate.TabIndex = 3
        Me.lblWeddingDate.Text = ""
        '
        'pnlClients
        '
        Me.pnlClients.Controls.Add(Me.btnMainMenu)
        Me.pnlClients.Controls.Add(Me.btnReports)
        Me.pnlClients.Controls.Add(Me.btnExp)
        Me.pnlClients.Controls.Add(Me.btnAttFil)
        Me.pnlClients.Controls.Add(Me.Label1)
        Me.pnlClients.Controls.Add(Me.btnAdd)
        Me.pnlClients.Controls.Add(Me.btnEdi)
        Me.pnlClients.Controls.Add(Me.btnDel)
        Me.pnlClients.Controls.Add(Me.btnCliFin)
        Me.pnlClients.Controls.Add(Me.btnTimesheet)
        Me.pnlClients.Controls.Add(Me.optAll)
        Me.pnlClients.Controls.Add(Me.optActive)
        Me.pnlClients.Controls.Add(Me.optProspects)
        Me.pnlClients.Controls.Add(Me.DataGridView1)
        Me.pnlClients.Controls.Add(Me.btnEmail)
        Me.pnlClients.Controls.Add(Me.btnWebsite)
        Me.pnlClients.Controls.Add(Me.btnCopy)
        Me.pnlClients.Controls.Add(Me.btnGoogleMap)
        Me.pnlClients.Controls.Add(Me.lblActive)
        Me.pnlClients.Controls.Add(Me.lblClients)
        Me.pnlClients.Controls.Add(Me.lblProspects)
        Me.pnlClients.Controls.Add(Me.lblContractsPending)
        Me.pnlClients.Controls.Add(Me.Button1)
        Me.pnlClients.Location = New System.Drawing.Point(5, 90)
        Me.pnlClients.Name = "pnlClients"
        Me.pnlClients.Size = New System.Drawing.Size(979, 581)
        Me.pnlClients.TabIndex = 1
        '
        'btnMainMenu
        '
        Me.btnMainMenu.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu.Name = "btnMainMenu"
        Me.btnMainMenu.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu.TabIndex = 0
        Me.btnMainMenu.Text = "Main Menu"
        '
        'btnReports
        '
        Me.btnReports.Location = New System.Drawing.Point(3, 30)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(200, 25)
        Me.btnReports.TabIndex = 1
        Me.btnReports.Text = "Reports"
        '
        'btnExp
        '
        Me.btnExp.Location = New System.Drawing.Point(3, 57)
        Me.btnExp.Name = "btnExp"
        Me.btnExp.Size = New System.Drawing.Size(200, 25)
        Me.btnExp.TabIndex = 2
        Me.btnExp.Text = "Export"
        '
        'btnAttFil
        '
        Me.btnAttFil.Location = New System.Drawing.Point(3, 84)
        Me.btnAttFil.Name = "btnAttFil"
        Me.btnAttFil.Size = New System.Drawing.Size(200, 25)
        Me.btnAttFil.TabIndex = 3
        Me.btnAttFil.Text = "Attached Files"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(217, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(545, 40)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Clients"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(773, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(200, 25)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add Client"
        '
        'btnEdi
        '
        Me.btnEdi.Location = New System.Drawing.Point(773, 30)
        Me.btnEdi.Name = "btnEdi"
        Me.btnEdi.Size = New System.Drawing.Size(200, 25)
        Me.btnEdi.TabIndex = 6
        Me.btnEdi.Text = "Edit Client"
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(773, 57)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(200, 25)
        Me.btnDel.TabIndex = 7
        Me.btnDel.Text = "Delete Client"
        '
        'btnCliFin
        '
        Me.btnCliFin.Location = New System.Drawing.Point(773, 84)
        Me.btnCliFin.Name = "btnCliFin"
        Me.btnCliFin.Size = New System.Drawing.Size(200, 25)
        Me.btnCliFin.TabIndex = 8
        Me.btnCliFin.Text = "Invoices and Expenses"
        '
        'btnTimesheet
        '
        Me.btnTimesheet.Location = New System.Drawing.Point(773, 111)
        Me.btnTimesheet.Name = "btnTimesheet"
        Me.btnTimesheet.Size = New System.Drawing.Size(200, 25)
        Me.btnTimesheet.TabIndex = 9
        Me.btnTimesheet.Text = "Timesheet"
        '
        'optAll
        '
        Me.optAll.Location = New System.Drawing.Point(20, 112)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(130, 24)
        Me.optAll.TabIndex = 10
        Me.optAll.Text = "All clients"
        '
        'optActive
        '
        Me.optActive.Location = New System.Drawing.Point(160, 112)
        Me.optActive.Name = "optActive"
        Me.optActive.Size = New System.Drawing.Size(130, 24)
        Me.optActive.TabIndex = 11
        Me.optActive.Text = "Active clients"
        '
        'optProspects
        '
        Me.optProspects.Location = New System.Drawing.Point(300, 112)
        Me.optProspects.Name = "optProspects"
        Me.optProspects.Size = New System.Drawing.Size(130, 24)
        Me.optProspects.TabIndex = 12
        Me.optProspects.Text = "Prospects"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(19, 143)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(940, 327)
        Me.DataGridView1.TabIndex = 13
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(19, 476)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(166, 31)
        Me.btnEmail.TabIndex = 14
        Me.btnEmail.Text = "Email client"
        '
        'btnWebsite
        '
        Me.btnWebsite.Location = New System.Drawing.Point(212, 476)
        Me.btnWebsite.Name = "btnWebsite"
        Me.btnWebsite.Size = New System.Drawing.Size(166, 31)
        Me.btnWebsite.TabIndex = 15
        Me.btnWebsite.Text = "Visit client website"
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(405, 476)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(166, 31)
        Me.btnCopy.TabIndex = 16
        Me.btnCopy.Text = "Copy to clipboard"
        '
        'btnGoogleMap
        '
        Me.btnGoogleMap.Location = New System.Drawing.Point(598, 476)
        Me.btnGoogleMap.Name = "btnGoogleMap"
        Me.btnGoogleMap.Size = New System.Drawing.Size(166, 31)
        Me.btnGoogleMap.TabIndex = 17
        Me.btnGoogleMap.Text = "View Google map"
        '
        'lblActive
        '
        Me.lblActive.Location = New System.Drawing.Point(19, 520)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(220, 25)
        Me.lblActive.TabIndex = 18
        Me.lblActive.Text = "Total Clients: "
        '
        'lblClients
        '
        Me.lblClients.Location = New System.Drawing.Point(19, 548)
        Me.lblClients.Name = "lblClients"
        Me.lblClients.Size = New System.Drawing.Size(220, 25)
        Me.lblClients.TabIndex = 19
        Me.lblClients.Text = "Total Live: "
        '
        'lblProspects
        '
        Me.lblProspects.Location = New System.Drawing.Point(245, 520)
        Me.lblProspects.Name = "lblProspects"
        Me.lblProspects.Size = New System.Drawing.Size(220, 25)
        Me.lblProspects.TabIndex = 20
        Me.lblProspects.Text = "Total Prospects: "
        '
        'lblContractsPending
        '
        Me.lblContractsPending.Location = New System.Drawing.Point(245, 548)
        Me.lblContractsPending.Name = "lblContractsPending"
        Me.lblContractsPending.Size = New System.Drawing.Size(260, 25)
        Me.lblContractsPending.TabIndex = 21
        Me.lblContractsPending.Text = "Total Contracts Pending: "
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(807, 523)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 50)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Back"
        '
        'pnlSupMnt
        '
        Me.pnlSupMnt.Controls.Add(Me.btnMainMenu3)
        Me.pnlSupMnt.Controls.Add(Me.Label6)
        Me.pnlSupMnt.Controls.Add(Me.Label11)
        Me.pnlSupMnt.Controls.Add(Me.txtSupNam)
        Me.pnlSupMnt.Controls.Add(Me.Label4)
        Me.pnlSupMnt.Controls.Add(Me.txtBride)
        Me.pnlSupMnt.Controls.Add(Me.Label9)
        Me.pnlSupMnt.Controls.Add(Me.txtGroom)
        Me.pnlSupMnt.Controls.Add(Me.Label10)
        Me.pnlSupMnt.Controls.Add(Me.txtSupAdd)
        Me.pnlSupMnt.Controls.Add(Me.Label12)
        Me.pnlSupMnt.Controls.Add(Me.txtSupPcd)
        Me.pnlSupMnt.Controls.Add(Me.Label13)
        Me.pnlSupMnt.Controls.Add(Me.txtSupTel)
        Me.pnlSupMnt.Controls.Add(Me.Label19)
        Me.pnlSupMnt.Controls.Add(Me.txtTel2)
        Me.pnlSupMnt.Controls.Add(Me.Label27)
        Me.pnlSupMnt.Controls.Add(Me.txtMob)
        Me.pnlSupMnt.Controls.Add(Me.Label14)
        Me.pnlSupMnt.Controls.Add(Me.txtSupFax)
        Me.pnlSupMnt.Controls.Add(Me.Label15)
        Me.pnlSupMnt.Controls.Add(Me.txtSupMail)
        Me.pnlSupMnt.Controls.Add(Me.Label16)
        Me.pnlSupMnt.Controls.Add(Me.txtSupWeb)
        Me.pnlSupMnt.Controls.Add(Me.Label28)
        Me.pnlSupMnt.Controls.Add(Me.datWedding)
        Me.pnlSupMnt.Controls.Add(Me.Label31)
        Me.pnlSupMnt.Controls.Add(Me.datOriDat)
        Me.pnlSupMnt.Controls.Add(Me.Label18)
        Me.pnlSupMnt.Controls.Add(Me.datConSen)
        Me.pnlSupMnt.Controls.Add(Me.Label17)
        Me.pnlSupMnt.Controls.Add(Me.datConSig)
        Me.pnlSupMnt.Controls.Add(Me.Label32)
        Me.pnlSupMnt.Controls.Add(Me.cboCampaign)
        Me.pnlSupMnt.Controls.Add(Me.Label33)
        Me.pnlSupMnt.Controls.Add(Me.cboStatus)
        Me.pnlSupMnt.Controls.Add(Me.Label34)
        Me.pnlSupMnt.Controls.Add(Me.txtBudget)
        Me.pnlSupMnt.Controls.Add(Me.chkActive)
        Me.pnlSupMnt.Controls.Add(Me.Label35)
        Me.pnlSupMnt.Controls.Add(Me.txtNotes)
        Me.pnlSupMnt.Controls.Add(Me.btnCreateDB)
        Me.pnlSupMnt.Controls.Add(Me.btnPrintSup)
        Me.pnlSupMnt.Controls.Add(Me.btnSave)
        Me.pnlSupMnt.Controls.Add(Me.btnBack2)
        Me.pnlSupMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlSupMnt.Name = "pnlSupMnt"
        Me.pnlSupMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlSupMnt.TabIndex = 2
        Me.pnlSupMnt.Visible = False
        '
        'btnMainMenu3
        '
        Me.btnMainMenu3.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu3.Name = "btnMainMenu3"
        Me.btnMainMenu3.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu3.TabIndex = 0
        Me.btnMainMenu3.Text = "Main Menu"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(217, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(545, 40)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Client Information"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(35, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 20)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Name"
        '
        'txtSupNam
        '
        Me.txtSupNam.Location = New System.Drawing.Point(189, 60)
        Me.txtSupNam.MaxLength = 100
        Me.txtSupNam.Name = "txtSupNam"
        Me.txtSupNam.Size = New System.Drawing.Size(301, 20)
        Me.txtSupNam.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(35, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Bride"
        '
        'txtBride
        '
        Me.txtBride.Location = New System.Drawing.Point(189, 92)
        Me.txtBride.MaxLength = 50
        Me.txtBride.Name = "txtBride"
        Me.txtBride.Size = New System.Drawing.Size(301, 20)
        Me.txtBride.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(35, 127)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 20)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Groom"
        '
        'txtGroom
        '
        Me.txtGroom.Location = New System.Drawing.Point(189, 124)
        Me.txtGroom.MaxLength = 50
        Me.txtGroom.Name = "txtGroom"
        Me.txtGroom.Size = New System.Drawing.Size(301, 20)
        Me.txtGroom.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(35, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 20)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Address"
        '
        'txtSupAdd
        '
        Me.txtSupAdd.Location = New System.Drawing.Point(189, 156)
        Me.txtSupAdd.MaxLength = 200
        Me.txtSupAdd.Multiline = True
        Me.txtSupAdd.Name = "txtSupAdd"
        Me.txtSupAdd.Size = New System.Drawing.Size(301, 80)
        Me.txtSupAdd.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(35, 247)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 20)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Postcode"
        '
        'txtSupPcd
        '
        Me.txtSupPcd.Location = New System.Drawing.Point(189, 244)
        Me.txtSupPcd.MaxLength = 10
        Me.txtSupPcd.Name = "txtSupPcd"
        Me.txtSupPcd.Size = New System.Drawing.Size(301, 20)
        Me.txtSupPcd.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(35, 279)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 20)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Tel No"
        '
        'txtSupTel
        '
        Me.txtSupTel.Location = New System.Drawing.Point(189, 276)
        Me.txtSupTel.MaxLength = 20
        Me.txtSupTel.Name = "txtSupTel"
        Me.txtSupTel.Size = New System.Drawing.Size(301, 20)
        Me.txtSupTel.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(35, 311)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 20)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Tel No 2"
        '
        'txtTel2
        '
        Me.txtTel2.Location = New System.Drawing.Point(189, 308)
        Me.txtTel2.MaxLength = 20
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(301, 20)
        Me.txtTel2.TabIndex = 15
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(35, 343)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(140, 20)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Mobile"
        '
        'txtMob
        '
        Me.txtMob.Location = New System.Drawing.Point(189, 340)
        Me.txtMob.MaxLength = 20
        Me.txtMob.Name = "txtMob"
        Me.txtMob.Size = New System.Drawing.Size(301, 20)
        Me.txtMob.TabIndex = 17
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(35, 375)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 20)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Fax No"
        '
        'txtSupFax
        '
        Me.txtSupFax.Location = New System.Drawing.Point(189, 372)
        Me.txtSupFax.MaxLength = 20
        Me.txtSupFax.Name = "txtSupFax"
        Me.txtSupFax.Size = New System.Drawing.Size(301, 20)
        Me.txtSupFax.TabIndex = 19
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(35, 407)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 20)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Email"
        '
        'txtSupMail
        '
        Me.txtSupMail.Location = New System.Drawing.Point(189, 404)
        Me.txtSupMail.MaxLength = 100
        Me.txtSupMail.Name = "txtSupMail"
        Me.txtSupMail.Size = New System.Drawing.Size(301, 20)
        Me.txtSupMail.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(35, 439)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 20)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Website"
        '
        'txtSupWeb
        '
        Me.txtSupWeb.Location = New System.Drawing.Point(189, 436)
        Me.txtSupWeb.MaxLength = 100
        Me.txtSupWeb.Name = "txtSupWeb"
        Me.txtSupWeb.Size = New System.Drawing.Size(301, 20)
        Me.txtSupWeb.TabIndex = 23
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(502, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(140, 20)
        Me.Label28.TabIndex = 24
        Me.Label28.Text = "Wedding date"
        '
        'datWedding
        '
        Me.datWedding.Location = New System.Drawing.Point(656, 60)
        Me.datWedding.Name = "datWedding"
        Me.datWedding.ShowCheckBox = True
        Me.datWedding.Size = New System.Drawing.Size(301, 20)
        Me.datWedding.TabIndex = 25
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(502, 95)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(140, 20)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Created date"
        '
        'datOriDat
        '
        Me.datOriDat.Location = New System.Drawing.Point(656, 92)
        Me.datOriDat.Name = "datOriDat"
        Me.datOriDat.ShowCheckBox = True
        Me.datOriDat.Size = New System.Drawing.Size(301, 20)
        Me.datOriDat.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(502, 127)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(140, 20)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Contract sent"
        '
        'datConSen
        '
        Me.datConSen.Location = New System.Drawing.Point(656, 124)
        Me.datConSen.Name = "datConSen"
        Me.datConSen.ShowCheckBox = True
        Me.datConSen.Size = New System.Drawing.Size(301, 20)
        Me.datConSen.TabIndex = 29
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(502, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 20)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Contract signed"
        '
        'datConSig
        '
        Me.datConSig.Location = New System.Drawing.Point(656, 156)
        Me.datConSig.Name = "datConSig"
        Me.datConSig.ShowCheckBox = True
        Me.datConSig.Size = New System.Drawing.Size(301, 20)
        Me.datConSig.TabIndex = 31
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(502, 191)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(140, 20)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "Campaign"
        '
        'cboCampaign
        '
        Me.cboCampaign.Location = New System.Drawing.Point(656, 188)
        Me.cboCampaign.Name = "cboCampaign"
        Me.cboCampaign.Size = New System.Drawing.Size(301, 21)
        Me.cboCampaign.TabIndex = 33
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(502, 223)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(140, 20)
        Me.Label33.TabIndex = 34
        Me.Label33.Text = "Status"
        '
        'cboStatus
        '
        Me.cboStatus.Items.AddRange(New Object() {"Live", "Prospect", "Contract Pending"})
        Me.cboStatus.Location = New System.Drawing.Point(656, 220)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(301, 21)
        Me.cboStatus.TabIndex = 35
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(502, 255)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(140, 20)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Total budget"
        '
        'txtBudget
        '
        Me.txtBudget.Location = New System.Drawing.Point(656, 252)
        Me.txtBudget.MaxLength = 20
        Me.txtBudget.Name = "txtBudget"
        Me.txtBudget.Size = New System.Drawing.Size(301, 20)
        Me.txtBudget.TabIndex = 37
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(656, 284)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(150, 24)
        Me.chkActive.TabIndex = 38
        Me.chkActive.Text = "Active"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(502, 319)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(140, 20)
        Me.Label35.TabIndex = 39
        Me.Label35.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(656, 316)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(301, 140)
        Me.txtNotes.TabIndex = 40
        '
        'btnCreateDB
        '
        Me.btnCreateDB.Location = New System.Drawing.Point(355, 500)
        Me.btnCreateDB.Name = "btnCreateDB"
        Me.btnCreateDB.Size = New System.Drawing.Size(150, 45)
        Me.btnCreateDB.TabIndex = 41
        Me.btnCreateDB.Text = "Create Database"
        '
        'btnPrintSup
        '
        Me.btnPrintSup.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintSup.Name = "btnPrintSup"
        Me.btnPrintSup.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintSup.TabIndex = 42
        Me.btnPrintSup.Text = "Print"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources._1save
        Me.btnSave.Location = New System.Drawing.Point(667, 500)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(150, 45)
        Me.btnSave.TabIndex = 43
        Me.btnSave.Text = "Save"
        '
        'btnBack2
        '
        Me.btnBack2.Location = New System.Drawing.Point(823, 500)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(150, 45)
        Me.btnBack2.TabIndex = 44
        Me.btnBack2.Text = "Back"
        '
        'pnlClientReports
        '
        Me.pnlClientReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlClientReports.Controls.Add(Me.Label3)
        Me.pnlClientReports.Controls.Add(Me.Label5)
        Me.pnlClientReports.Controls.Add(Me.radCli)
        Me.pnlClientReports.Controls.Add(Me.Label2)
        Me.pnlClientReports.Controls.Add(Me.radActCli)
        Me.pnlClientReports.Controls.Add(Me.Label7)
        Me.pnlClientReports.Controls.Add(Me.radGen)
        Me.pnlClientReports.Controls.Add(Me.Label8)
        Me.pnlClientReports.Controls.Add(Me.radAllPro)
        Me.pnlClientReports.Controls.Add(Me.Label39)
        Me.pnlClientReports.Controls.Add(Me.radLea)
        Me.pnlClientReports.Controls.Add(Me.Label36)
        Me.pnlClientReports.Controls.Add(Me.radUns)
        Me.pnlClientReports.Controls.Add(Me.Label37)
        Me.pnlClientReports.Controls.Add(Me.radTot)
        Me.pnlClientReports.Controls.Add(Me.Label38)
        Me.pnlClientReports.Controls.Add(Me.radUnp)
        Me.pnlClientReports.Controls.Add(Me.Label40)
        Me.pnlClientReports.Controls.Add(Me.radOve)
        Me.pnlClientReports.Controls.Add(Me.btnPrint)
        Me.pnlClientReports.Controls.Add(Me.btnBack)
        Me.pnlClientReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlClientReports.Name = "pnlClientReports"
        Me.pnlClientReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlClientReports.TabIndex = 3
        Me.pnlClientReports.Visible = False
        '
        'btnMainMenu2
        '
        Me.btnMainMenu2.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu2.Name = "btnMainMenu2"
        Me.btnMainMenu2.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu2.TabIndex = 0
        Me.btnMainMenu2.Text = "Main Menu"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(217, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(545, 40)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Client Reports"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(354, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 27)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "All clients"
        '
        'radCli
        '
        Me.radCli.Checked = True
        Me.radCli.Location = New System.Drawing.Point(605, 103)
        Me.radCli.Name = "radCli"
        Me.radCli.Size = New System.Drawing.Size(20, 20)
        Me.radCli.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(354, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 27)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Active clients"
        '
        'radActCli
        '
        Me.radActCli.Location = New System.Drawing.Point(605, 137)
        Me.radActCli.Name = "radActCli"
        Me.radActCli.Size = New System.Drawing.Size(20, 20)
        Me.radActCli.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(354, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 27)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Live clients"
        '
        'radGen
        '
        Me.radGen.Location = New System.Drawing.Point(605, 171)
        Me.radGen.Name = "radGen"
        Me.radGen.Size = New System.Drawing.Size(20, 20)
        Me.radGen.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(354, 202)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(240, 27)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "All prospects"
        '
        'radAllPro
        '
        Me.radAllPro.Location = New System.Drawing.Point(605, 205)
        Me.radAllPro.Name = "radAllPro"
        Me.radAllPro.Size = New System.Drawing.Size(20, 20)
        Me.radAllPro.TabIndex = 9
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(354, 236)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(240, 27)
        Me.Label39.TabIndex = 10
        Me.Label39.Text = "Leads"
        '
        'radLea
        '
        Me.radLea.Location = New System.Drawing.Point(605, 239)
        Me.radLea.Name = "radLea"
        Me.radLea.Size = New System.Drawing.Size(20, 20)
        Me.radLea.TabIndex = 11
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(354, 270)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(240, 27)
        Me.Label36.TabIndex = 12
        Me.Label36.Text = "Contracts sent but not signed"
        '
        'radUns
        '
        Me.radUns.Location = New System.Drawing.Point(605, 273)
        Me.radUns.Name = "radUns"
        Me.radUns.Size = New System.Drawing.Size(20, 20)
        Me.radUns.TabIndex = 13
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(354, 304)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(240, 27)
        Me.Label37.TabIndex = 14
        Me.Label37.Text = "Invoice and expense totals"
        '
        'radTot
        '
        Me.radTot.Location = New System.Drawing.Point(605, 307)
        Me.radTot.Name = "radTot"
        Me.radTot.Size = New System.Drawing.Size(20, 20)
        Me.radTot.TabIndex = 15
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(354, 338)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(240, 27)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "Unpaid invoices"
        '
        'radUnp
        '
        Me.radUnp.Location = New System.Drawing.Point(605, 341)
        Me.radUnp.Name = "radUnp"
        Me.radUnp.Size = New System.Drawing.Size(20, 20)
        Me.radUnp.TabIndex = 17
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(354, 372)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(240, 27)
        Me.Label40.TabIndex = 18
        Me.Label40.Text = "Overdue invoices"
        '
        'radOve
        '
        Me.radOve.Location = New System.Drawing.Point(605, 375)
        Me.radOve.Name = "radOve"
        Me.radOve.Size = New System.Drawing.Size(20, 20)
        Me.radOve.TabIndex = 19
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(667, 500)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(150, 50)
        Me.btnPrint.TabIndex = 20
        Me.btnPrint.Text = "Print"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(823, 500)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 21
        Me.btnBack.Text = "Back"
        '
        'pnlExpInv
        '
        Me.pnlExpInv.Controls.Add(Me.btnMainMenu7)
        Me.pnlExpInv.Controls.Add(Me.Label42)
        Me.pnlExpInv.Controls.Add(Me.lblCliNam)
        Me.pnlExpInv.Controls.Add(Me.lblInvoices)
        Me.pnlExpInv.Controls.Add(Me.grdInv)
        Me.pnlExpInv.Controls.Add(Me.Label41)
        Me.pnlExpInv.Controls.Add(Me.grdExp)
        Me.pnlExpInv.Controls.Add(Me.lblTotInv)
        Me.pnlExpInv.Controls.Add(Me.lblTotExp)
        Me.pnlExpInv.Controls.Add(Me.lblProLos)
        Me.pnlExpInv.Controls.Add(Me.btnAttFil2)
        Me.pnlExpInv.Controls.Add(Me.btnPrtInv)
        Me.pnlExpInv.Controls.Add(Me.btnPrtExp)
        Me.pnlExpInv.Controls.Add(Me.btnDeleteLine)
        Me.pnlExpInv.Controls.Add(Me.btnUpdate)
        Me.pnlExpInv.Controls.Add(Me.btnSaveInvExp)
        Me.pnlExpInv.Controls.Add(Me.btnBack1)
        Me.pnlExpInv.Controls.Add(Me.btnCancelUpdate)
        Me.pnlExpInv.Location = New System.Drawing.Point(5, 90)
        Me.pnlExpInv.Name = "pnlExpInv"
        Me.pnlExpInv.Size = New System.Drawing.Size(979, 581)
        Me.pnlExpInv.TabIndex = 4
        Me.pnlExpInv.Visible = False
        '
        'btnMainMenu7
        '
        Me.btnMainMenu7.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu7.Name = "btnMainMenu7"
        Me.btnMainMenu7.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu7.TabIndex = 0
        Me.btnMainMenu7.Text = "Main Menu"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(217, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(545, 40)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "Invoices and Expenses"
        '
        'lblCliNam
        '
        Me.lblCliNam.Location = New System.Drawing.Point(131, 50)
        Me.lblCliNam.Name = "lblCliNam"
        Me.lblCliNam.Size = New System.Drawing.Size(717, 25)
        Me.lblCliNam.TabIndex = 2
        Me.lblCliNam.Text = "lblCliNam"
        '
        'lblInvoices
        '
        Me.lblInvoices.Location = New System.Drawing.Point(16, 85)
        Me.lblInvoices.Name = "lblInvoices"
        Me.lblInvoices.Size = New System.Drawing.Size(200, 20)
        Me.lblInvoices.TabIndex = 3
        Me.lblInvoices.Text = "Invoices"
        '
        'grdInv
        '
        Me.grdInv.Location = New System.Drawing.Point(16, 110)
        Me.grdInv.Name = "grdInv"
        Me.grdInv.Size = New System.Drawing.Size(450, 300)
        Me.grdInv.TabIndex = 4
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(495, 85)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(200, 20)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Expenses"
        '
        'grdExp
        '
        Me.grdExp.Location = New System.Drawing.Point(495, 110)
        Me.grdExp.Name = "grdExp"
        Me.grdExp.Size = New System.Drawing.Size(450, 300)
        Me.grdExp.TabIndex = 6
        '
        'lblTotInv
        '
        Me.lblTotInv.Location = New System.Drawing.Point(16, 417)
        Me.lblTotInv.Name = "lblTotInv"
        Me.lblTotInv.Size = New System.Drawing.Size(400, 24)
        Me.lblTotInv.TabIndex = 7
        Me.lblTotInv.Text = "Total Invoices Value: "
        '
        'lblTotExp
        '
        Me.lblTotExp.Location = New System.Drawing.Point(495, 417)
        Me.lblTotExp.Name = "lblTotExp"
        Me.lblTotExp.Size = New System.Drawing.Size(400, 24)
        Me.lblTotExp.TabIndex = 8
        Me.lblTotExp.Text = "Total Expenses Value: "
        '
        'lblProLos
        '
        Me.lblProLos.Location = New System.Drawing.Point(16, 450)
        Me.lblProLos.Name = "lblProLos"
        Me.lblProLos.Size = New System.Drawing.Size(929, 24)
        Me.lblProLos.TabIndex = 9
        Me.lblProLos.Text = "Profit/Loss: "
        '
        'btnAttFil2
        '
        Me.btnAttFil2.Location = New System.Drawing.Point(27, 500)
        Me.btnAttFil2.Name = "btnAttFil2"
        Me.btnAttFil2.Size = New System.Drawing.Size(150, 45)
        Me.btnAttFil2.TabIndex = 10
        Me.btnAttFil2.Text = "Attached Files"
        '
        'btnPrtInv
        '
        Me.btnPrtInv.Location = New System.Drawing.Point(183, 500)
        Me.btnPrtInv.Name = "btnPrtInv"
        Me.btnPrtInv.Size = New System.Drawing.Size(150, 45)
        Me.btnPrtInv.TabIndex = 11
        Me.btnPrtInv.Text = "Print Invoices"
        '
        'btnPrtExp
        '
        Me.btnPrtExp.Location = New System.Drawing.Point(339, 500)
        Me.btnPrtExp.Name = "btnPrtExp"
        Me.btnPrtExp.Size = New System.Drawing.Size(150, 45)
        Me.btnPrtExp.TabIndex = 12
        Me.btnPrtExp.Text = "Print Expenses"
        '
        'btnDeleteLine
        '
        Me.btnDeleteLine.Image = My.Resources.Resources._1delete
        Me.btnDeleteLine.Location = New System.Drawing.Point(495, 500)
        Me.btnDeleteLine.Name = "btnDeleteLine"
        Me.btnDeleteLine.Size = New System.Drawing.Size(150, 45)
        Me.btnDeleteLine.TabIndex = 13
        Me.btnDeleteLine.Text = "Delete line"
        '
        'btnUpdate
        '
        Me.btnUpdate.Image = My.Resources.Resources._1update
        Me.btnUpdate.Location = New System.Drawing.Point(651, 500)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdate.TabIndex = 14
        Me.btnUpdate.Text = "Update"
        '
        'btnSaveInvExp
        '
        Me.btnSaveInvExp.Image = My.Resources.Resources._1save
        Me.btnSaveInvExp.Location = New System.Drawing.Point(651, 500)
        Me.btnSaveInvExp.Name = "btnSaveInvExp"
        Me.btnSaveInvExp.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveInvExp.TabIndex = 15
        Me.btnSaveInvExp.Text = "Save"
        '
        'btnBack1
        '
        Me.btnBack1.Location = New System.Drawing.Point(807, 500)
        Me.btnBack1.Name = "btnBack1"
        Me.btnBack1.Size = New System.Drawing.Size(150, 45)
        Me.btnBack1.TabIndex = 16
        Me.btnBack1.Text = "Back"
        '
        'btnCancelUpdate
        '
        Me.btnCancelUpdate.Image = My.Resources.Resources._1cancel
        Me.btnCancelUpdate.Location = New System.Drawing.Point(807, 500)
        Me.btnCancelUpdate.Name = "btnCancelUpdate"
        Me.btnCancelUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnCancelUpdate.TabIndex = 17
        Me.btnCancelUpdate.Text = "Cancel"
        '
        'pnlTimesheet
        '
        Me.pnlTimesheet.Controls.Add(Me.btnMainMenu4)
        Me.pnlTimesheet.Controls.Add(Me.Label30)
        Me.pnlTimesheet.Controls.Add(Me.lblSupNam)
        Me.pnlTimesheet.Controls.Add(Me.grdTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.Label29)
        Me.pnlTimesheet.Controls.Add(Me.btnDeleteLineTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.btnPrintTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.btnUpdateTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.btnSaveTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.btnBack3)
        Me.pnlTimesheet.Location = New System.Drawing.Point(5, 90)
        Me.pnlTimesheet.Name = "pnlTimesheet"
        Me.pnlTimesheet.Size = New System.Drawing.Size(979, 581)
        Me.pnlTimesheet.TabIndex = 5
        Me.pnlTimesheet.Visible = False
        '
        'btnMainMenu4
        '
        Me.btnMainMenu4.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu4.Name = "btnMainMenu4"
        Me.btnMainMenu4.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu4.TabIndex = 0
        Me.btnMainMenu4.Text = "Main Menu"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(217, 5)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(545, 40)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Timesheet"
        '
        'lblSupNam
        '
        Me.lblSupNam.Location = New System.Drawing.Point(131, 50)
        Me.lblSupNam.Name = "lblSupNam"
        Me.lblSupNam.Size = New System.Drawing.Size(717, 25)
        Me.lblSupNam.TabIndex = 2
        Me.lblSupNam.Text = "lblSupNam"
        '
        'grdTimesheet
        '
        Me.grdTimesheet.Location = New System.Drawing.Point(19, 85)
        Me.grdTimesheet.Name = "grdTimesheet"
        Me.grdTimesheet.Size = New System.Drawing.Size(940, 400)
        Me.grdTimesheet.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(19, 500)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(330, 45)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Click Update to enter lines, and then click on Save"
        '
        'btnDeleteLineTimesheet
        '
        Me.btnDeleteLineTimesheet.Image = My.Resources.Resources._1delete
        Me.btnDeleteLineTimesheet.Location = New System.Drawing.Point(355, 500)
        Me.btnDeleteLineTimesheet.Name = "btnDeleteLineTimesheet"
        Me.btnDeleteLineTimesheet.Size = New System.Drawing.Size(150, 45)
        Me.btnDeleteLineTimesheet.TabIndex = 5
        Me.btnDeleteLineTimesheet.Text = "Delete line"
        '
        'btnPrintTimesheet
        '
        Me.btnPrintTimesheet.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintTimesheet.Name = "btnPrintTimesheet"
        Me.btnPrintTimesheet.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintTimesheet.TabIndex = 6
        Me.btnPrintTimesheet.Text = "Print"
        '
        'btnUpdateTimesheet
        '
        Me.btnUpdateTimesheet.Image = My.Resources.Resources._1update
        Me.btnUpdateTimesheet.Location = New System.Drawing.Point(667, 500)
        Me.btnUpdateTimesheet.Name = "btnUpdateTimesheet"
        Me.btnUpdateTimesheet.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdateTimesheet.TabIndex = 7
        Me.btnUpdateTimesheet.Text = "Update"
        '
        'btnSaveTimesheet
        '
        Me.btnSaveTimesheet.Image = My.Resources.Resources._1save
        Me.btnSaveTimesheet.Location = New System.Drawing.Point(667, 500)
        Me.btnSaveTimesheet.Name = "btnSaveTimesheet"
        Me.btnSaveTimesheet.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveTimesheet.TabIndex = 8
        Me.btnSaveTimesheet.Text = "Save"
        '
        'btnBack3
        '
        Me.btnBack3.Location = New System.Drawing.Point(823, 500)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(150, 45)
        Me.btnBack3.TabIndex = 9
        Me.btnBack3.Text = "Back"
        '
        'pnlAttach
        '
        Me.pnlAttach.Controls.Add(Me.btnMainMenu5)
        Me.pnlAttach.Controls.Add(Me.Label22)
        Me.pnlAttach.Controls.Add(Me.lblSupNam2)
        Me.pnlAttach.Controls.Add(Me.Label21)
        Me.pnlAttach.Controls.Add(Me.txtFilePath)
        Me.pnlAttach.Controls.Add(Me.btnSelectFile)
        Me.pnlAttach.Controls.Add(Me.Label20)
        Me.pnlAttach.Controls.Add(Me.txtDocDes)
        Me.pnlAttach.Controls.Add(Me.btnSaveDoc)
        Me.pnlAttach.Controls.Add(Me.btnDeleteDoc)
        Me.pnlAttach.Controls.Add(Me.btnViewDoc)
        Me.pnlAttach.Controls.Add(Me.grdDocs)
        Me.pnlAttach.Controls.Add(Me.btnBack4)
        Me.pnlAttach.Location = New System.Drawing.Point(5, 90)
        Me.pnlAttach.Name = "pnlAttach"
        Me.pnlAttach.Size = New System.Drawing.Size(979, 581)
        Me.pnlAttach.TabIndex = 6
        Me.pnlAttach.Visible = False
        '
        'btnMainMenu5
        '
        Me.btnMainMenu5.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu5.Name = "btnMainMenu5"
        Me.btnMainMenu5.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu5.TabIndex = 0
        Me.btnMainMenu5.Text = "Main Menu"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(217, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(545, 40)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Attached Files"
        '
        'lblSupNam2
        '
        Me.lblSupNam2.Location = New System.Drawing.Point(131, 50)
        Me.lblSupNam2.Name = "lblSupNam2"
        Me.lblSupNam2.Size = New System.Drawing.Size(717, 25)
        Me.lblSupNam2.TabIndex = 2
        Me.lblSupNam2.Text = "lblSupNam2"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(15, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 20)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "File name"
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(176, 125)
        Me.txtFilePath.MaxLength = 100
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(745, 20)
        Me.txtFilePath.TabIndex = 4
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Location = New System.Drawing.Point(927, 123)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(32, 24)
        Me.btnSelectFile.TabIndex = 5
        Me.btnSelectFile.Text = "..."
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(15, 166)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 20)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Description"
        '
        'txtDocDes
        '
        Me.txtDocDes.Location = New System.Drawing.Point(176, 163)
        Me.txtDocDes.MaxLength = 255
        Me.txtDocDes.Multiline = True
        Me.txtDocDes.Name = "txtDocDes"
        Me.txtDocDes.Size = New System.Drawing.Size(745, 55)
        Me.txtDocDes.TabIndex = 7
        '
        'btnSaveDoc
        '
        Me.btnSaveDoc.Location = New System.Drawing.Point(174, 224)
        Me.btnSaveDoc.Name = "btnSaveDoc"
        Me.btnSaveDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnSaveDoc.TabIndex = 8
        Me.btnSaveDoc.Text = "Save Document"
        '
        'btnDeleteDoc
        '
        Me.btnDeleteDoc.Location = New System.Drawing.Point(472, 224)
        Me.btnDeleteDoc.Name = "btnDeleteDoc"
        Me.btnDeleteDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnDeleteDoc.TabIndex = 9
        Me.btnDeleteDoc.Text = "Delete Document"
        '
        'btnViewDoc
        '
        Me.btnViewDoc.Location = New System.Drawing.Point(770, 224)
        Me.btnViewDoc.Name = "btnViewDoc"
        Me.btnViewDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnViewDoc.TabIndex = 10
        Me.btnViewDoc.Text = "View Document"
        '
        'grdDocs
        '
        Me.grdDocs.AllowUserToAddRows = False
        Me.grdDocs.Location = New System.Drawing.Point(19, 273)
        Me.grdDocs.Name = "grdDocs"
        Me.grdDocs.ReadOnly = True
        Me.grdDocs.Size = New System.Drawing.Size(940, 217)
        Me.grdDocs.TabIndex = 11
        '
        'btnBack4
        '
        Me.btnBack4.Location = New System.Drawing.Point(809, 499)
        Me.btnBack4.Name = "btnBack4"
        Me.btnBack4.Size = New System.Drawing.Size(150, 50)
        Me.btnBack4.TabIndex = 12
        Me.btnBack4.Text = "Back"
        '
        'pnlExport
        '
        Me.pnlExport.Controls.Add(Me.btnMainMenu6)
        Me.pnlExport.Controls.Add(Me.Label26)
        Me.pnlExport.Controls.Add(Me.Label24)
        Me.pnlExport.Controls.Add(Me.radExpAll)
        Me.pnlExport.Controls.Add(Me.Label23)
        Me.pnlExport.Controls.Add(Me.radExpNam)
        Me.pnlExport.Controls.Add(Me.Label25)
        Me.pnlExport.Controls.Add(Me.btnExport)
        Me.pnlExport.Controls.Add(Me.btnBack5)
        Me.pnlExport.Location = New System.Drawing.Point(5, 90)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(979, 581)
        Me.pnlExport.TabIndex = 7
        Me.pnlExport.Visible = False
        '
        'btnMainMenu6
        '
        Me.btnMainMenu6.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu6.Name = "btnMainMenu6"
        Me.btnMainMenu6.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu6.TabIndex = 0
        Me.btnMainMenu6.Text = "Main Menu"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(217, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(545, 40)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Export Clients"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(269, 155)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(360, 27)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Export all client information"
        '
        'radExpAll
        '
        Me.radExpAll.Checked = True
        Me.radExpAll.Location = New System.Drawing.Point(635, 158)
        Me.radExpAll.Name = "radExpAll"
        Me.radExpAll.Size = New System.Drawing.Size(20, 20)
        Me.radExpAll.TabIndex = 3
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(269, 191)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(360, 27)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Export names and addresses"
        '
        'radExpNam
        '
        Me.radExpNam.Location = New System.Drawing.Point(635, 194)
        Me.radExpNam.Name = "radExpNam"
        Me.radExpNam.Size = New System.Drawing.Size(20, 20)
        Me.radExpNam.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(137, 508)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(524, 59)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Please select the required option, then click on Export.  The file created can then be opened in a spreadsheet."
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(667, 512)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(150, 50)
        Me.btnExport.TabIndex = 7
        Me.btnExport.Text = "Export"
        '
        'btnBack5
        '
        Me.btnBack5.Location = New System.Drawing.Point(823, 512)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(150, 50)
        Me.btnBack5.TabIndex = 8
        Me.btnBack5.Text = "Back"
        '
        'frmClients
        '
        Me.ClientSize = New System.Drawing.Size(1007, 678)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlClients)
        Me.Controls.Add(Me.pnlSupMnt)
        Me.Controls.Add(Me.pnlClientReports)
        Me.Controls.Add(Me.pnlExpInv)
        Me.Controls.Add(Me.pnlTimesheet)
        Me.Controls.Add(Me.pnlAttach)
        Me.Controls.Add(Me.pnlExport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmClients"
        Me.Text = "Confetti and Cake Professional - Clients"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlClients.ResumeLayout(False)
        Me.pnlClients.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSupMnt.ResumeLayout(False)
        Me.pnlSupMnt.PerformLayout()
        Me.pnlClientReports.ResumeLayout(False)
        Me.pnlClientReports.PerformLayout()
        Me.pnlExpInv.ResumeLayout(False)
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdExp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimesheet.ResumeLayout(False)
        CType(Me.grdTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAttach.ResumeLayout(False)
        Me.pnlAttach.PerformLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlExport.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
