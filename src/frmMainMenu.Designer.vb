<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picBoxHELP = New System.Windows.Forms.PictureBox()
        Me.lblBrideGroom = New System.Windows.Forms.Label()
        Me.pnlCongrats = New System.Windows.Forms.Panel()
        Me.lblTotBud = New System.Windows.Forms.Label()
        Me.lblMob = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblTel2 = New System.Windows.Forms.Label()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblWedDat = New System.Windows.Forms.Label()
        Me.lblGroom = New System.Windows.Forms.Label()
        Me.lblBride = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblCosts = New System.Windows.Forms.Label()
        Me.lblRemind = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblGuest = New System.Windows.Forms.Label()
        Me.lblToDo = New System.Windows.Forms.Label()
        Me.lblBudPlan = New System.Windows.Forms.Label()
        Me.lblWedDet = New System.Windows.Forms.Label()
        Me.lblSupp = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblBackup = New System.Windows.Forms.Label()
        Me.lblChecklist = New System.Windows.Forms.Label()
        Me.btnBack6 = New System.Windows.Forms.Button()
        Me.btnNot = New System.Windows.Forms.Button()
        Me.btnAttFil = New System.Windows.Forms.Button()
        Me.lblExpInv = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.lblDaysToGo = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlActivation = New System.Windows.Forms.Panel()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.txtAct5 = New System.Windows.Forms.TextBox()
        Me.txtAct4 = New System.Windows.Forms.TextBox()
        Me.txtAct3 = New System.Windows.Forms.TextBox()
        Me.txtAct2 = New System.Windows.Forms.TextBox()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAct1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlYourDetails = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPwd2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtYouWeb = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtYouMob = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtYouEmail = New System.Windows.Forms.TextBox()
        Me.btnSaveYourDetails = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtYouTel = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtYouNam = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlSelectDB = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.optInactive = New System.Windows.Forms.RadioButton()
        Me.optActive = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnAddClient = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.pnlPassword = New System.Windows.Forms.Panel()
        Me.btnNextPassword = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.pnlAttach = New System.Windows.Forms.Panel()
        Me.btnViewDoc = New System.Windows.Forms.Button()
        Me.btnDeleteDoc = New System.Windows.Forms.Button()
        Me.btnSaveDoc = New System.Windows.Forms.Button()
        Me.btnSelectFile = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDocDes = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.grdDocs = New System.Windows.Forms.DataGridView()
        Me.lblSupNam2 = New System.Windows.Forms.Label()
        Me.btnBack4 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.pnlClientNotes = New System.Windows.Forms.Panel()
        Me.btnPrintClientNotes = New System.Windows.Forms.Button()
        Me.lblSupNam = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnSaveNotes = New System.Windows.Forms.Button()
        Me.btnBack3 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.pnlExpInv = New System.Windows.Forms.Panel()
        Me.lblTotExp = New System.Windows.Forms.Label()
        Me.lblTotInv = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblInvoices = New System.Windows.Forms.Label()
        Me.grdExp = New System.Windows.Forms.DataGridView()
        Me.grdInv = New System.Windows.Forms.DataGridView()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblProLos = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnDeleteLine = New System.Windows.Forms.Button()
        Me.btnSaveInvExp = New System.Windows.Forms.Button()
        Me.btnPrtInv = New System.Windows.Forms.Button()
        Me.btnPrtExp = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.pnlCpyMenu = New System.Windows.Forms.Panel()
        Me.btnCamMnt = New System.Windows.Forms.Label()
        Me.btnBack5 = New System.Windows.Forms.Button()
        Me.btnFin = New System.Windows.Forms.Label()
        Me.btnCpyDet = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.btnRem = New System.Windows.Forms.Label()
        Me.btnBac = New System.Windows.Forms.Label()
        Me.btnDry = New System.Windows.Forms.Label()
        Me.btnSupEst = New System.Windows.Forms.Label()
        Me.btnCli = New System.Windows.Forms.Label()
        Me.btnChk = New System.Windows.Forms.Label()
        Me.pnlBackup = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btnBackPath = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBackPath = New System.Windows.Forms.TextBox()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.btnBack7 = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.grdBackup = New System.Windows.Forms.DataGridView()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCongrats.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlActivation.SuspendLayout()
        Me.pnlYourDetails.SuspendLayout()
        Me.pnlSelectDB.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPassword.SuspendLayout()
        Me.pnlAttach.SuspendLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlClientNotes.SuspendLayout()
        Me.pnlExpInv.SuspendLayout()
        CType(Me.grdExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCpyMenu.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBackup.SuspendLayout()
        CType(Me.grdBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.picBoxHELP)
        Me.Panel1.Controls.Add(Me.lblBrideGroom)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(984, 80)
        Me.Panel1.TabIndex = 25
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.WEDDINGPLANNERS.My.Resources.Resources.PROlogotr
        Me.PictureBox1.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(249, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'picBoxHELP
        '
        Me.picBoxHELP.Image = Global.WEDDINGPLANNERS.My.Resources.Resources.helpicon
        Me.picBoxHELP.Location = New System.Drawing.Point(926, 11)
        Me.picBoxHELP.Name = "picBoxHELP"
        Me.picBoxHELP.Size = New System.Drawing.Size(57, 60)
        Me.picBoxHELP.TabIndex = 0
        Me.picBoxHELP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picBoxHELP, "Click here for help")
        '
        'lblBrideGroom
        '
        Me.lblBrideGroom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrideGroom.Location = New System.Drawing.Point(10, 4)
        Me.lblBrideGroom.Name = "lblBrideGroom"
        Me.lblBrideGroom.Size = New System.Drawing.Size(979, 85)
        Me.lblBrideGroom.TabIndex = 26
        Me.lblBrideGroom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlCongrats
        '
        Me.pnlCongrats.AutoSize = True
        Me.pnlCongrats.BackColor = System.Drawing.Color.Transparent
        Me.pnlCongrats.Controls.Add(Me.lblTotBud)
        Me.pnlCongrats.Controls.Add(Me.lblMob)
        Me.pnlCongrats.Controls.Add(Me.lblEmail)
        Me.pnlCongrats.Controls.Add(Me.lblTel2)
        Me.pnlCongrats.Controls.Add(Me.lblTel)
        Me.pnlCongrats.Controls.Add(Me.lblAddress)
        Me.pnlCongrats.Controls.Add(Me.lblWedDat)
        Me.pnlCongrats.Controls.Add(Me.lblGroom)
        Me.pnlCongrats.Controls.Add(Me.lblBride)
        Me.pnlCongrats.Controls.Add(Me.Label30)
        Me.pnlCongrats.Controls.Add(Me.Label67)
        Me.pnlCongrats.Controls.Add(Me.Label26)
        Me.pnlCongrats.Controls.Add(Me.Label27)
        Me.pnlCongrats.Controls.Add(Me.Label28)
        Me.pnlCongrats.Controls.Add(Me.Label29)
        Me.pnlCongrats.Controls.Add(Me.btnBack2)
        Me.pnlCongrats.Controls.Add(Me.Label5)
        Me.pnlCongrats.Controls.Add(Me.Label4)
        Me.pnlCongrats.Controls.Add(Me.Label2)
        Me.pnlCongrats.Controls.Add(Me.Label7)
        Me.pnlCongrats.Location = New System.Drawing.Point(5, 90)
        Me.pnlCongrats.Name = "pnlCongrats"
        Me.pnlCongrats.Size = New System.Drawing.Size(966, 564)
        Me.pnlCongrats.TabIndex = 26
        Me.pnlCongrats.Visible = False
        '
        'lblTotBud
        '
        Me.lblTotBud.AutoSize = True
        Me.lblTotBud.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotBud.Location = New System.Drawing.Point(363, 507)
        Me.lblTotBud.Name = "lblTotBud"
        Me.lblTotBud.Size = New System.Drawing.Size(116, 22)
        Me.lblTotBud.TabIndex = 153
        Me.lblTotBud.Text = "Total budget"
        '
        'lblMob
        '
        Me.lblMob.AutoSize = True
        Me.lblMob.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMob.Location = New System.Drawing.Point(363, 437)
        Me.lblMob.Name = "lblMob"
        Me.lblMob.Size = New System.Drawing.Size(66, 22)
        Me.lblMob.TabIndex = 152
        Me.lblMob.Text = "Mobile"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(363, 472)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(57, 22)
        Me.lblEmail.TabIndex = 151
        Me.lblEmail.Text = "Email"
        '
        'lblTel2
        '
        Me.lblTel2.AutoSize = True
        Me.lblTel2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel2.Location = New System.Drawing.Point(363, 402)
        Me.lblTel2.Name = "lblTel2"
        Me.lblTel2.Size = New System.Drawing.Size(82, 22)
        Me.lblTel2.TabIndex = 150
        Me.lblTel2.Text = "Tel No 2"
        '
        'lblTel
        '
        Me.lblTel.AutoSize = True
        Me.lblTel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.Location = New System.Drawing.Point(363, 367)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(66, 22)
        Me.lblTel.TabIndex = 149
        Me.lblTel.Text = "Tel No"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(363, 215)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(82, 22)
        Me.lblAddress.TabIndex = 148
        Me.lblAddress.Text = "Address"
        '
        'lblWedDat
        '
        Me.lblWedDat.AutoSize = True
        Me.lblWedDat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWedDat.Location = New System.Drawing.Point(363, 180)
        Me.lblWedDat.Name = "lblWedDat"
        Me.lblWedDat.Size = New System.Drawing.Size(132, 22)
        Me.lblWedDat.TabIndex = 147
        Me.lblWedDat.Text = "Wedding Date"
        '
        'lblGroom
        '
        Me.lblGroom.AutoSize = True
        Me.lblGroom.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroom.Location = New System.Drawing.Point(363, 145)
        Me.lblGroom.Name = "lblGroom"
        Me.lblGroom.Size = New System.Drawing.Size(134, 22)
        Me.lblGroom.TabIndex = 146
        Me.lblGroom.Text = "Grooms Name"
        '
        'lblBride
        '
        Me.lblBride.AutoSize = True
        Me.lblBride.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBride.Location = New System.Drawing.Point(363, 109)
        Me.lblBride.Name = "lblBride"
        Me.lblBride.Size = New System.Drawing.Size(120, 22)
        Me.lblBride.TabIndex = 145
        Me.lblBride.Text = "Brides Name"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(205, 509)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(116, 22)
        Me.Label30.TabIndex = 143
        Me.Label30.Text = "Total budget"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(205, 439)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(66, 22)
        Me.Label67.TabIndex = 141
        Me.Label67.Text = "Mobile"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(205, 474)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 22)
        Me.Label26.TabIndex = 140
        Me.Label26.Text = "Email"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(205, 404)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 22)
        Me.Label27.TabIndex = 139
        Me.Label27.Text = "Tel No 2"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(205, 369)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(66, 22)
        Me.Label28.TabIndex = 138
        Me.Label28.Text = "Tel No"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(205, 217)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(82, 22)
        Me.Label29.TabIndex = 137
        Me.Label29.Text = "Address"
        '
        'btnBack2
        '
        Me.btnBack2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.Location = New System.Drawing.Point(807, 495)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(150, 45)
        Me.btnBack2.TabIndex = 44
        Me.btnBack2.Text = "Back"
        Me.btnBack2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(205, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 22)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Wedding Date"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(205, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 22)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Grooms Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(205, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 22)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Brides Name"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(960, 68)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Client Details"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCosts
        '
        Me.lblCosts.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCosts.ForeColor = System.Drawing.Color.Black
        Me.lblCosts.Location = New System.Drawing.Point(295, 277)
        Me.lblCosts.Name = "lblCosts"
        Me.lblCosts.Size = New System.Drawing.Size(387, 33)
        Me.lblCosts.TabIndex = 28
        Me.lblCosts.Text = "Costs"
        Me.lblCosts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemind
        '
        Me.lblRemind.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemind.ForeColor = System.Drawing.Color.Black
        Me.lblRemind.Location = New System.Drawing.Point(295, 477)
        Me.lblRemind.Name = "lblRemind"
        Me.lblRemind.Size = New System.Drawing.Size(387, 33)
        Me.lblRemind.TabIndex = 27
        Me.lblRemind.Text = "Reminders"
        Me.lblRemind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay
        '
        Me.lblDay.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay.ForeColor = System.Drawing.Color.Black
        Me.lblDay.Location = New System.Drawing.Point(295, 437)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(387, 33)
        Me.lblDay.TabIndex = 26
        Me.lblDay.Text = "Day Planner"
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(295, 397)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(387, 33)
        Me.lblCount.TabIndex = 25
        Me.lblCount.Text = "Countdown Calendar"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGuest
        '
        Me.lblGuest.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuest.ForeColor = System.Drawing.Color.Black
        Me.lblGuest.Location = New System.Drawing.Point(295, 317)
        Me.lblGuest.Name = "lblGuest"
        Me.lblGuest.Size = New System.Drawing.Size(387, 33)
        Me.lblGuest.TabIndex = 23
        Me.lblGuest.Text = "Guests"
        Me.lblGuest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblToDo
        '
        Me.lblToDo.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToDo.ForeColor = System.Drawing.Color.Black
        Me.lblToDo.Location = New System.Drawing.Point(295, 237)
        Me.lblToDo.Name = "lblToDo"
        Me.lblToDo.Size = New System.Drawing.Size(387, 33)
        Me.lblToDo.TabIndex = 22
        Me.lblToDo.Text = "To-Do List"
        Me.lblToDo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBudPlan
        '
        Me.lblBudPlan.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBudPlan.ForeColor = System.Drawing.Color.Black
        Me.lblBudPlan.Location = New System.Drawing.Point(295, 157)
        Me.lblBudPlan.Name = "lblBudPlan"
        Me.lblBudPlan.Size = New System.Drawing.Size(387, 33)
        Me.lblBudPlan.TabIndex = 21
        Me.lblBudPlan.Text = "Budget Planner"
        Me.lblBudPlan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWedDet
        '
        Me.lblWedDet.BackColor = System.Drawing.Color.Transparent
        Me.lblWedDet.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWedDet.ForeColor = System.Drawing.Color.Black
        Me.lblWedDet.Location = New System.Drawing.Point(295, 117)
        Me.lblWedDet.Name = "lblWedDet"
        Me.lblWedDet.Size = New System.Drawing.Size(387, 33)
        Me.lblWedDet.TabIndex = 20
        Me.lblWedDet.Text = "Client Details"
        Me.lblWedDet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSupp
        '
        Me.lblSupp.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupp.ForeColor = System.Drawing.Color.Black
        Me.lblSupp.Location = New System.Drawing.Point(295, 197)
        Me.lblSupp.Name = "lblSupp"
        Me.lblSupp.Size = New System.Drawing.Size(387, 33)
        Me.lblSupp.TabIndex = 24
        Me.lblSupp.Text = "Suppliers"
        Me.lblSupp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlMain
        '
        Me.pnlMain.AutoSize = True
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.lblBackup)
        Me.pnlMain.Controls.Add(Me.lblChecklist)
        Me.pnlMain.Controls.Add(Me.btnBack6)
        Me.pnlMain.Controls.Add(Me.btnNot)
        Me.pnlMain.Controls.Add(Me.btnAttFil)
        Me.pnlMain.Controls.Add(Me.lblExpInv)
        Me.pnlMain.Controls.Add(Me.PictureBox3)
        Me.pnlMain.Controls.Add(Me.lblCosts)
        Me.pnlMain.Controls.Add(Me.lblRemind)
        Me.pnlMain.Controls.Add(Me.lblDay)
        Me.pnlMain.Controls.Add(Me.lblCount)
        Me.pnlMain.Controls.Add(Me.lblGuest)
        Me.pnlMain.Controls.Add(Me.lblToDo)
        Me.pnlMain.Controls.Add(Me.lblBudPlan)
        Me.pnlMain.Controls.Add(Me.lblWedDet)
        Me.pnlMain.Controls.Add(Me.lblSupp)
        Me.pnlMain.Controls.Add(Me.lblDays)
        Me.pnlMain.Controls.Add(Me.lblDaysToGo)
        Me.pnlMain.Controls.Add(Me.PictureBox2)
        Me.pnlMain.Location = New System.Drawing.Point(5, 90)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(966, 564)
        Me.pnlMain.TabIndex = 27
        Me.pnlMain.Visible = False
        '
        'lblBackup
        '
        Me.lblBackup.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackup.ForeColor = System.Drawing.Color.Black
        Me.lblBackup.Location = New System.Drawing.Point(17, 480)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(387, 33)
        Me.lblBackup.TabIndex = 69
        Me.lblBackup.Text = "Backup"
        Me.lblBackup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBackup.Visible = False
        '
        'lblChecklist
        '
        Me.lblChecklist.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChecklist.ForeColor = System.Drawing.Color.Black
        Me.lblChecklist.Location = New System.Drawing.Point(295, 357)
        Me.lblChecklist.Name = "lblChecklist"
        Me.lblChecklist.Size = New System.Drawing.Size(387, 33)
        Me.lblChecklist.TabIndex = 68
        Me.lblChecklist.Text = "Checklist"
        Me.lblChecklist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack6
        '
        Me.btnBack6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack6.Location = New System.Drawing.Point(15, 21)
        Me.btnBack6.Name = "btnBack6"
        Me.btnBack6.Size = New System.Drawing.Size(200, 25)
        Me.btnBack6.TabIndex = 67
        Me.btnBack6.Text = "Back"
        Me.btnBack6.UseVisualStyleBackColor = True
        '
        'btnNot
        '
        Me.btnNot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNot.Location = New System.Drawing.Point(15, 83)
        Me.btnNot.Name = "btnNot"
        Me.btnNot.Size = New System.Drawing.Size(200, 25)
        Me.btnNot.TabIndex = 66
        Me.btnNot.Text = "Notes"
        Me.btnNot.UseVisualStyleBackColor = True
        '
        'btnAttFil
        '
        Me.btnAttFil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttFil.Location = New System.Drawing.Point(15, 52)
        Me.btnAttFil.Name = "btnAttFil"
        Me.btnAttFil.Size = New System.Drawing.Size(200, 25)
        Me.btnAttFil.TabIndex = 65
        Me.btnAttFil.Text = "Attached Files"
        Me.btnAttFil.UseVisualStyleBackColor = True
        '
        'lblExpInv
        '
        Me.lblExpInv.BackColor = System.Drawing.Color.Transparent
        Me.lblExpInv.Enabled = False
        Me.lblExpInv.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpInv.ForeColor = System.Drawing.Color.Black
        Me.lblExpInv.Location = New System.Drawing.Point(3, 399)
        Me.lblExpInv.Name = "lblExpInv"
        Me.lblExpInv.Size = New System.Drawing.Size(354, 33)
        Me.lblExpInv.TabIndex = 36
        Me.lblExpInv.Text = "Expenses & Invoice Logging"
        Me.lblExpInv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblExpInv.UseMnemonic = False
        Me.lblExpInv.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.WEDDINGPLANNERS.My.Resources.Resources.MenuText
        Me.PictureBox3.Location = New System.Drawing.Point(331, 21)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(314, 60)
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'lblDays
        '
        Me.lblDays.BackColor = System.Drawing.Color.Transparent
        Me.lblDays.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDays.Location = New System.Drawing.Point(792, 476)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(112, 37)
        Me.lblDays.TabIndex = 31
        Me.lblDays.Text = "xxx"
        Me.lblDays.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDaysToGo
        '
        Me.lblDaysToGo.BackColor = System.Drawing.Color.Transparent
        Me.lblDaysToGo.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysToGo.Location = New System.Drawing.Point(769, 513)
        Me.lblDaysToGo.Name = "lblDaysToGo"
        Me.lblDaysToGo.Size = New System.Drawing.Size(159, 28)
        Me.lblDaysToGo.TabIndex = 32
        Me.lblDaysToGo.Text = "Days To Go"
        Me.lblDaysToGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Image = Global.WEDDINGPLANNERS.My.Resources.Resources.border
        Me.PictureBox2.Location = New System.Drawing.Point(751, 462)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(212, 98)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'pnlActivation
        '
        Me.pnlActivation.AutoSize = True
        Me.pnlActivation.BackColor = System.Drawing.Color.Transparent
        Me.pnlActivation.Controls.Add(Me.txtSerial)
        Me.pnlActivation.Controls.Add(Me.Label22)
        Me.pnlActivation.Controls.Add(Me.btnSkip)
        Me.pnlActivation.Controls.Add(Me.txtAct5)
        Me.pnlActivation.Controls.Add(Me.txtAct4)
        Me.pnlActivation.Controls.Add(Me.txtAct3)
        Me.pnlActivation.Controls.Add(Me.txtAct2)
        Me.pnlActivation.Controls.Add(Me.btnActivate)
        Me.pnlActivation.Controls.Add(Me.Label8)
        Me.pnlActivation.Controls.Add(Me.txtAct1)
        Me.pnlActivation.Controls.Add(Me.Label9)
        Me.pnlActivation.Controls.Add(Me.Label10)
        Me.pnlActivation.Controls.Add(Me.Label11)
        Me.pnlActivation.Controls.Add(Me.Label12)
        Me.pnlActivation.Controls.Add(Me.Label3)
        Me.pnlActivation.Controls.Add(Me.Label1)
        Me.pnlActivation.Location = New System.Drawing.Point(5, 90)
        Me.pnlActivation.Name = "pnlActivation"
        Me.pnlActivation.Size = New System.Drawing.Size(966, 564)
        Me.pnlActivation.TabIndex = 28
        Me.pnlActivation.Visible = False
        '
        'btnSkip
        '
        Me.btnSkip.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkip.Location = New System.Drawing.Point(334, 400)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(150, 50)
        Me.btnSkip.TabIndex = 56
        Me.btnSkip.TabStop = False
        Me.btnSkip.Text = "Skip"
        Me.btnSkip.UseVisualStyleBackColor = True
        '
        'txtAct5
        '
        Me.txtAct5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAct5.Location = New System.Drawing.Point(660, 354)
        Me.txtAct5.MaxLength = 5
        Me.txtAct5.Name = "txtAct5"
        Me.txtAct5.Size = New System.Drawing.Size(92, 32)
        Me.txtAct5.TabIndex = 55
        Me.txtAct5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAct4
        '
        Me.txtAct4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAct4.Location = New System.Drawing.Point(548, 354)
        Me.txtAct4.MaxLength = 5
        Me.txtAct4.Name = "txtAct4"
        Me.txtAct4.Size = New System.Drawing.Size(92, 32)
        Me.txtAct4.TabIndex = 54
        Me.txtAct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAct3
        '
        Me.txtAct3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAct3.Location = New System.Drawing.Point(438, 354)
        Me.txtAct3.MaxLength = 5
        Me.txtAct3.Name = "txtAct3"
        Me.txtAct3.Size = New System.Drawing.Size(92, 32)
        Me.txtAct3.TabIndex = 53
        Me.txtAct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAct2
        '
        Me.txtAct2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAct2.Location = New System.Drawing.Point(327, 354)
        Me.txtAct2.MaxLength = 5
        Me.txtAct2.Name = "txtAct2"
        Me.txtAct2.Size = New System.Drawing.Size(92, 32)
        Me.txtAct2.TabIndex = 52
        Me.txtAct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnActivate
        '
        Me.btnActivate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.Location = New System.Drawing.Point(496, 400)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(150, 50)
        Me.btnActivate.TabIndex = 44
        Me.btnActivate.TabStop = False
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(412, 319)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 24)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Activation Key"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAct1
        '
        Me.txtAct1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAct1.Location = New System.Drawing.Point(213, 354)
        Me.txtAct1.MaxLength = 5
        Me.txtAct1.Name = "txtAct1"
        Me.txtAct1.Size = New System.Drawing.Size(92, 32)
        Me.txtAct1.TabIndex = 51
        Me.txtAct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(960, 120)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Thank you for choosing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Confetti and Cake Professional"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 146)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(956, 68)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Please enter the Serial Number and Activation Key below and click on Activate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you do not have an Activa" & _
            "tion Key, please contact us via:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "www.planner-support.example"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(640, 358)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 25)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(529, 358)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 25)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(420, 358)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 25)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(308, 358)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 25)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "-"
        '
        'pnlYourDetails
        '
        Me.pnlYourDetails.AutoSize = True
        Me.pnlYourDetails.BackColor = System.Drawing.Color.Transparent
        Me.pnlYourDetails.Controls.Add(Me.Label23)
        Me.pnlYourDetails.Controls.Add(Me.Label21)
        Me.pnlYourDetails.Controls.Add(Me.txtPwd2)
        Me.pnlYourDetails.Controls.Add(Me.Label20)
        Me.pnlYourDetails.Controls.Add(Me.txtPwd)
        Me.pnlYourDetails.Controls.Add(Me.Label19)
        Me.pnlYourDetails.Controls.Add(Me.Label18)
        Me.pnlYourDetails.Controls.Add(Me.txtYouWeb)
        Me.pnlYourDetails.Controls.Add(Me.Label17)
        Me.pnlYourDetails.Controls.Add(Me.txtYouMob)
        Me.pnlYourDetails.Controls.Add(Me.Label13)
        Me.pnlYourDetails.Controls.Add(Me.txtYouEmail)
        Me.pnlYourDetails.Controls.Add(Me.btnSaveYourDetails)
        Me.pnlYourDetails.Controls.Add(Me.Label14)
        Me.pnlYourDetails.Controls.Add(Me.txtYouTel)
        Me.pnlYourDetails.Controls.Add(Me.Label15)
        Me.pnlYourDetails.Controls.Add(Me.txtYouNam)
        Me.pnlYourDetails.Controls.Add(Me.Label16)
        Me.pnlYourDetails.Location = New System.Drawing.Point(5, 90)
        Me.pnlYourDetails.Name = "pnlYourDetails"
        Me.pnlYourDetails.Size = New System.Drawing.Size(966, 564)
        Me.pnlYourDetails.TabIndex = 31
        Me.pnlYourDetails.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(179, 359)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(647, 24)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "The information above will be printed at the bottom of all your reports"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(178, 465)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(188, 24)
        Me.Label21.TabIndex = 55
        Me.Label21.Text = "Re-enter password"
        '
        'txtPwd2
        '
        Me.txtPwd2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwd2.Location = New System.Drawing.Point(393, 463)
        Me.txtPwd2.Name = "txtPwd2"
        Me.txtPwd2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd2.Size = New System.Drawing.Size(400, 32)
        Me.txtPwd2.TabIndex = 56
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(179, 427)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(155, 24)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "Entry password"
        '
        'txtPwd
        '
        Me.txtPwd.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwd.Location = New System.Drawing.Point(394, 425)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(400, 32)
        Me.txtPwd.TabIndex = 55
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(178, 506)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(512, 24)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "Please note this password cannot be recovered if lost"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(178, 318)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(169, 24)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Website address"
        '
        'txtYouWeb
        '
        Me.txtYouWeb.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYouWeb.Location = New System.Drawing.Point(393, 316)
        Me.txtYouWeb.Name = "txtYouWeb"
        Me.txtYouWeb.Size = New System.Drawing.Size(400, 32)
        Me.txtYouWeb.TabIndex = 54
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(178, 242)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 24)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Mobile no"
        '
        'txtYouMob
        '
        Me.txtYouMob.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYouMob.Location = New System.Drawing.Point(393, 240)
        Me.txtYouMob.Name = "txtYouMob"
        Me.txtYouMob.Size = New System.Drawing.Size(400, 32)
        Me.txtYouMob.TabIndex = 52
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(179, 280)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 24)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Email address"
        '
        'txtYouEmail
        '
        Me.txtYouEmail.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYouEmail.Location = New System.Drawing.Point(394, 278)
        Me.txtYouEmail.Name = "txtYouEmail"
        Me.txtYouEmail.Size = New System.Drawing.Size(400, 32)
        Me.txtYouEmail.TabIndex = 53
        '
        'btnSaveYourDetails
        '
        Me.btnSaveYourDetails.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveYourDetails.Location = New System.Drawing.Point(807, 495)
        Me.btnSaveYourDetails.Name = "btnSaveYourDetails"
        Me.btnSaveYourDetails.Size = New System.Drawing.Size(150, 50)
        Me.btnSaveYourDetails.TabIndex = 44
        Me.btnSaveYourDetails.Text = "Save"
        Me.btnSaveYourDetails.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(179, 203)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 24)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Telephone no"
        '
        'txtYouTel
        '
        Me.txtYouTel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYouTel.Location = New System.Drawing.Point(394, 201)
        Me.txtYouTel.Name = "txtYouTel"
        Me.txtYouTel.Size = New System.Drawing.Size(400, 32)
        Me.txtYouTel.TabIndex = 51
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(178, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(211, 24)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Name/company name"
        '
        'txtYouNam
        '
        Me.txtYouNam.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYouNam.Location = New System.Drawing.Point(393, 163)
        Me.txtYouNam.Name = "txtYouNam"
        Me.txtYouNam.Size = New System.Drawing.Size(400, 32)
        Me.txtYouNam.TabIndex = 50
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(960, 120)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Company Details"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlSelectDB
        '
        Me.pnlSelectDB.AutoSize = True
        Me.pnlSelectDB.BackColor = System.Drawing.Color.Transparent
        Me.pnlSelectDB.Controls.Add(Me.Button2)
        Me.pnlSelectDB.Controls.Add(Me.Label37)
        Me.pnlSelectDB.Controls.Add(Me.optInactive)
        Me.pnlSelectDB.Controls.Add(Me.optActive)
        Me.pnlSelectDB.Controls.Add(Me.optAll)
        Me.pnlSelectDB.Controls.Add(Me.DataGridView1)
        Me.pnlSelectDB.Controls.Add(Me.btnAddClient)
        Me.pnlSelectDB.Controls.Add(Me.Label25)
        Me.pnlSelectDB.Location = New System.Drawing.Point(5, 90)
        Me.pnlSelectDB.Name = "pnlSelectDB"
        Me.pnlSelectDB.Size = New System.Drawing.Size(966, 564)
        Me.pnlSelectDB.TabIndex = 32
        Me.pnlSelectDB.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(377, 150)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(222, 50)
        Me.Button2.TabIndex = 348
        Me.Button2.Text = "Company Database"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(12, 101)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(951, 46)
        Me.Label37.TabIndex = 347
        Me.Label37.Text = "Please double click to select a Client Database" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or click on Company Database"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optInactive
        '
        Me.optInactive.AutoSize = True
        Me.optInactive.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInactive.Location = New System.Drawing.Point(600, 512)
        Me.optInactive.Name = "optInactive"
        Me.optInactive.Size = New System.Drawing.Size(197, 26)
        Me.optInactive.TabIndex = 345
        Me.optInactive.Text = "Display inactive only"
        Me.optInactive.UseVisualStyleBackColor = True
        '
        'optActive
        '
        Me.optActive.AutoSize = True
        Me.optActive.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optActive.Location = New System.Drawing.Point(393, 511)
        Me.optActive.Name = "optActive"
        Me.optActive.Size = New System.Drawing.Size(183, 26)
        Me.optActive.TabIndex = 344
        Me.optActive.Text = "Display active only"
        Me.optActive.UseVisualStyleBackColor = True
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Checked = True
        Me.optAll.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAll.Location = New System.Drawing.Point(177, 509)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(113, 26)
        Me.optAll.TabIndex = 343
        Me.optAll.TabStop = True
        Me.optAll.Text = "Display all"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Location = New System.Drawing.Point(177, 217)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(620, 244)
        Me.DataGridView1.TabIndex = 342
        '
        'btnAddClient
        '
        Me.btnAddClient.Enabled = False
        Me.btnAddClient.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddClient.Location = New System.Drawing.Point(807, 495)
        Me.btnAddClient.Name = "btnAddClient"
        Me.btnAddClient.Size = New System.Drawing.Size(150, 50)
        Me.btnAddClient.TabIndex = 44
        Me.btnAddClient.Text = "Add Client"
        Me.btnAddClient.UseVisualStyleBackColor = True
        Me.btnAddClient.Visible = False
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label25.Location = New System.Drawing.Point(8, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(949, 81)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "Select Database"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlPassword
        '
        Me.pnlPassword.AutoSize = True
        Me.pnlPassword.BackColor = System.Drawing.Color.Transparent
        Me.pnlPassword.Controls.Add(Me.btnNextPassword)
        Me.pnlPassword.Controls.Add(Me.txtPassword)
        Me.pnlPassword.Controls.Add(Me.Label40)
        Me.pnlPassword.Location = New System.Drawing.Point(5, 90)
        Me.pnlPassword.Name = "pnlPassword"
        Me.pnlPassword.Size = New System.Drawing.Size(966, 564)
        Me.pnlPassword.TabIndex = 33
        Me.pnlPassword.Visible = False
        '
        'btnNextPassword
        '
        Me.btnNextPassword.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextPassword.Location = New System.Drawing.Point(807, 495)
        Me.btnNextPassword.Name = "btnNextPassword"
        Me.btnNextPassword.Size = New System.Drawing.Size(150, 50)
        Me.btnNextPassword.TabIndex = 44
        Me.btnNextPassword.Text = "Next"
        Me.btnNextPassword.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(283, 175)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(400, 29)
        Me.txtPassword.TabIndex = 101
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(3, 26)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(960, 120)
        Me.Label40.TabIndex = 36
        Me.Label40.Text = "Enter Your Password"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlAttach
        '
        Me.pnlAttach.AutoSize = True
        Me.pnlAttach.BackColor = System.Drawing.Color.Transparent
        Me.pnlAttach.Controls.Add(Me.btnViewDoc)
        Me.pnlAttach.Controls.Add(Me.btnDeleteDoc)
        Me.pnlAttach.Controls.Add(Me.btnSaveDoc)
        Me.pnlAttach.Controls.Add(Me.btnSelectFile)
        Me.pnlAttach.Controls.Add(Me.Label24)
        Me.pnlAttach.Controls.Add(Me.txtDocDes)
        Me.pnlAttach.Controls.Add(Me.Label31)
        Me.pnlAttach.Controls.Add(Me.txtFilePath)
        Me.pnlAttach.Controls.Add(Me.grdDocs)
        Me.pnlAttach.Controls.Add(Me.lblSupNam2)
        Me.pnlAttach.Controls.Add(Me.btnBack4)
        Me.pnlAttach.Controls.Add(Me.Label32)
        Me.pnlAttach.Location = New System.Drawing.Point(5, 90)
        Me.pnlAttach.Name = "pnlAttach"
        Me.pnlAttach.Size = New System.Drawing.Size(966, 564)
        Me.pnlAttach.TabIndex = 55
        Me.pnlAttach.Visible = False
        '
        'btnViewDoc
        '
        Me.btnViewDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewDoc.Location = New System.Drawing.Point(770, 225)
        Me.btnViewDoc.Name = "btnViewDoc"
        Me.btnViewDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnViewDoc.TabIndex = 98
        Me.btnViewDoc.Text = "View Document"
        Me.btnViewDoc.UseVisualStyleBackColor = True
        '
        'btnDeleteDoc
        '
        Me.btnDeleteDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDoc.Location = New System.Drawing.Point(472, 224)
        Me.btnDeleteDoc.Name = "btnDeleteDoc"
        Me.btnDeleteDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnDeleteDoc.TabIndex = 97
        Me.btnDeleteDoc.Text = "Delete Document"
        Me.btnDeleteDoc.UseVisualStyleBackColor = True
        '
        'btnSaveDoc
        '
        Me.btnSaveDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDoc.Location = New System.Drawing.Point(174, 224)
        Me.btnSaveDoc.Name = "btnSaveDoc"
        Me.btnSaveDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnSaveDoc.TabIndex = 96
        Me.btnSaveDoc.Text = "Save Document"
        Me.btnSaveDoc.UseVisualStyleBackColor = True
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectFile.Location = New System.Drawing.Point(927, 125)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(32, 32)
        Me.btnSelectFile.TabIndex = 95
        Me.btnSelectFile.Text = "..."
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(15, 166)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(116, 24)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Description"
        '
        'txtDocDes
        '
        Me.txtDocDes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDocDes.Location = New System.Drawing.Point(176, 163)
        Me.txtDocDes.MaxLength = 255
        Me.txtDocDes.Multiline = True
        Me.txtDocDes.Name = "txtDocDes"
        Me.txtDocDes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDocDes.Size = New System.Drawing.Size(745, 55)
        Me.txtDocDes.TabIndex = 94
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(15, 128)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(101, 24)
        Me.Label31.TabIndex = 91
        Me.Label31.Text = "File name"
        '
        'txtFilePath
        '
        Me.txtFilePath.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilePath.Location = New System.Drawing.Point(176, 125)
        Me.txtFilePath.MaxLength = 100
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(745, 32)
        Me.txtFilePath.TabIndex = 93
        '
        'grdDocs
        '
        Me.grdDocs.AllowUserToAddRows = False
        Me.grdDocs.AllowUserToDeleteRows = False
        Me.grdDocs.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdDocs.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdDocs.ColumnHeadersHeight = 26
        Me.grdDocs.Location = New System.Drawing.Point(19, 273)
        Me.grdDocs.MultiSelect = False
        Me.grdDocs.Name = "grdDocs"
        Me.grdDocs.ReadOnly = True
        Me.grdDocs.Size = New System.Drawing.Size(940, 217)
        Me.grdDocs.TabIndex = 90
        '
        'lblSupNam2
        '
        Me.lblSupNam2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupNam2.ForeColor = System.Drawing.Color.Black
        Me.lblSupNam2.Location = New System.Drawing.Point(125, 79)
        Me.lblSupNam2.Name = "lblSupNam2"
        Me.lblSupNam2.Size = New System.Drawing.Size(717, 43)
        Me.lblSupNam2.TabIndex = 89
        Me.lblSupNam2.Text = "lblSupNam2"
        Me.lblSupNam2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack4
        '
        Me.btnBack4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack4.Location = New System.Drawing.Point(809, 499)
        Me.btnBack4.Name = "btnBack4"
        Me.btnBack4.Size = New System.Drawing.Size(150, 50)
        Me.btnBack4.TabIndex = 53
        Me.btnBack4.Text = "Back"
        Me.btnBack4.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 27.75!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(3, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(960, 120)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "Attached Files"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlClientNotes
        '
        Me.pnlClientNotes.AutoSize = True
        Me.pnlClientNotes.BackColor = System.Drawing.Color.Transparent
        Me.pnlClientNotes.Controls.Add(Me.btnPrintClientNotes)
        Me.pnlClientNotes.Controls.Add(Me.lblSupNam)
        Me.pnlClientNotes.Controls.Add(Me.txtNotes)
        Me.pnlClientNotes.Controls.Add(Me.Label33)
        Me.pnlClientNotes.Controls.Add(Me.btnSaveNotes)
        Me.pnlClientNotes.Controls.Add(Me.btnBack3)
        Me.pnlClientNotes.Controls.Add(Me.Label34)
        Me.pnlClientNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlClientNotes.Name = "pnlClientNotes"
        Me.pnlClientNotes.Size = New System.Drawing.Size(966, 564)
        Me.pnlClientNotes.TabIndex = 56
        Me.pnlClientNotes.Visible = False
        '
        'btnPrintClientNotes
        '
        Me.btnPrintClientNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintClientNotes.Location = New System.Drawing.Point(497, 498)
        Me.btnPrintClientNotes.Name = "btnPrintClientNotes"
        Me.btnPrintClientNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintClientNotes.TabIndex = 146
        Me.btnPrintClientNotes.Text = "Print"
        Me.btnPrintClientNotes.UseVisualStyleBackColor = True
        '
        'lblSupNam
        '
        Me.lblSupNam.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupNam.ForeColor = System.Drawing.Color.Black
        Me.lblSupNam.Location = New System.Drawing.Point(131, 79)
        Me.lblSupNam.Name = "lblSupNam"
        Me.lblSupNam.Size = New System.Drawing.Size(717, 43)
        Me.lblSupNam.TabIndex = 89
        Me.lblSupNam.Text = "lblSupNam"
        Me.lblSupNam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(137, 128)
        Me.txtNotes.MaxLength = 65000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(705, 326)
        Me.txtNotes.TabIndex = 79
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(19, 513)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(486, 25)
        Me.Label33.TabIndex = 58
        Me.Label33.Text = "Enter your Notes, and then click on Save"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveNotes
        '
        Me.btnSaveNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNotes.ForeColor = System.Drawing.Color.Purple
        Me.btnSaveNotes.Image = Global.WEDDINGPLANNERS.My.Resources.Resources._1save
        Me.btnSaveNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNotes.Location = New System.Drawing.Point(653, 498)
        Me.btnSaveNotes.Name = "btnSaveNotes"
        Me.btnSaveNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveNotes.TabIndex = 57
        Me.btnSaveNotes.Text = "Save"
        Me.btnSaveNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveNotes.UseVisualStyleBackColor = True
        '
        'btnBack3
        '
        Me.btnBack3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack3.Location = New System.Drawing.Point(809, 498)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(150, 45)
        Me.btnBack3.TabIndex = 53
        Me.btnBack3.Text = "Back"
        Me.btnBack3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 27.75!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(3, 26)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(960, 120)
        Me.Label34.TabIndex = 50
        Me.Label34.Text = "Client Notes"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlExpInv
        '
        Me.pnlExpInv.AutoSize = True
        Me.pnlExpInv.BackColor = System.Drawing.Color.Transparent
        Me.pnlExpInv.Controls.Add(Me.lblTotExp)
        Me.pnlExpInv.Controls.Add(Me.lblTotInv)
        Me.pnlExpInv.Controls.Add(Me.Label36)
        Me.pnlExpInv.Controls.Add(Me.lblInvoices)
        Me.pnlExpInv.Controls.Add(Me.grdExp)
        Me.pnlExpInv.Controls.Add(Me.grdInv)
        Me.pnlExpInv.Controls.Add(Me.Label35)
        Me.pnlExpInv.Controls.Add(Me.lblProLos)
        Me.pnlExpInv.Controls.Add(Me.btnBack)
        Me.pnlExpInv.Controls.Add(Me.btnDeleteLine)
        Me.pnlExpInv.Controls.Add(Me.btnSaveInvExp)
        Me.pnlExpInv.Controls.Add(Me.btnPrtInv)
        Me.pnlExpInv.Controls.Add(Me.btnPrtExp)
        Me.pnlExpInv.Controls.Add(Me.btnUpdate)
        Me.pnlExpInv.Location = New System.Drawing.Point(5, 90)
        Me.pnlExpInv.Name = "pnlExpInv"
        Me.pnlExpInv.Size = New System.Drawing.Size(966, 564)
        Me.pnlExpInv.TabIndex = 57
        Me.pnlExpInv.Visible = False
        '
        'lblTotExp
        '
        Me.lblTotExp.AutoSize = True
        Me.lblTotExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotExp.Location = New System.Drawing.Point(494, 417)
        Me.lblTotExp.Name = "lblTotExp"
        Me.lblTotExp.Size = New System.Drawing.Size(205, 24)
        Me.lblTotExp.TabIndex = 347
        Me.lblTotExp.Text = "Total Expenses Value: "
        '
        'lblTotInv
        '
        Me.lblTotInv.AutoSize = True
        Me.lblTotInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotInv.Location = New System.Drawing.Point(15, 417)
        Me.lblTotInv.Name = "lblTotInv"
        Me.lblTotInv.Size = New System.Drawing.Size(189, 24)
        Me.lblTotInv.TabIndex = 346
        Me.lblTotInv.Text = "Total Invoices Value: "
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(495, 75)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(95, 24)
        Me.Label36.TabIndex = 345
        Me.Label36.Text = "Expenses"
        '
        'lblInvoices
        '
        Me.lblInvoices.AutoSize = True
        Me.lblInvoices.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoices.Location = New System.Drawing.Point(16, 75)
        Me.lblInvoices.Name = "lblInvoices"
        Me.lblInvoices.Size = New System.Drawing.Size(79, 24)
        Me.lblInvoices.TabIndex = 344
        Me.lblInvoices.Text = "Invoices"
        '
        'grdExp
        '
        Me.grdExp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdExp.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdExp.ColumnHeadersHeight = 26
        Me.grdExp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdExp.Location = New System.Drawing.Point(495, 104)
        Me.grdExp.MultiSelect = False
        Me.grdExp.Name = "grdExp"
        Me.grdExp.ReadOnly = True
        Me.grdExp.Size = New System.Drawing.Size(450, 308)
        Me.grdExp.TabIndex = 343
        '
        'grdInv
        '
        Me.grdInv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdInv.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdInv.ColumnHeadersHeight = 26
        Me.grdInv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdInv.Location = New System.Drawing.Point(16, 103)
        Me.grdInv.MultiSelect = False
        Me.grdInv.Name = "grdInv"
        Me.grdInv.ReadOnly = True
        Me.grdInv.Size = New System.Drawing.Size(450, 308)
        Me.grdInv.TabIndex = 342
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(3, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(960, 120)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "Invoice and Expenses Logging"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblProLos
        '
        Me.lblProLos.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProLos.Location = New System.Drawing.Point(16, 468)
        Me.lblProLos.Name = "lblProLos"
        Me.lblProLos.Size = New System.Drawing.Size(929, 24)
        Me.lblProLos.TabIndex = 348
        Me.lblProLos.Text = "Profit / Loss: "
        Me.lblProLos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Location = New System.Drawing.Point(807, 505)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 45)
        Me.btnBack.TabIndex = 44
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnDeleteLine
        '
        Me.btnDeleteLine.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteLine.Image = Global.WEDDINGPLANNERS.My.Resources.Resources._1delete
        Me.btnDeleteLine.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteLine.Location = New System.Drawing.Point(807, 505)
        Me.btnDeleteLine.Name = "btnDeleteLine"
        Me.btnDeleteLine.Size = New System.Drawing.Size(150, 45)
        Me.btnDeleteLine.TabIndex = 351
        Me.btnDeleteLine.TabStop = False
        Me.btnDeleteLine.Text = "Delete line"
        Me.btnDeleteLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteLine.UseVisualStyleBackColor = True
        Me.btnDeleteLine.Visible = False
        '
        'btnSaveInvExp
        '
        Me.btnSaveInvExp.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveInvExp.ForeColor = System.Drawing.Color.Purple
        Me.btnSaveInvExp.Image = Global.WEDDINGPLANNERS.My.Resources.Resources._1save
        Me.btnSaveInvExp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveInvExp.Location = New System.Drawing.Point(651, 505)
        Me.btnSaveInvExp.Name = "btnSaveInvExp"
        Me.btnSaveInvExp.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveInvExp.TabIndex = 349
        Me.btnSaveInvExp.Text = "Save"
        Me.btnSaveInvExp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveInvExp.UseVisualStyleBackColor = True
        '
        'btnPrtInv
        '
        Me.btnPrtInv.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrtInv.Location = New System.Drawing.Point(339, 505)
        Me.btnPrtInv.Name = "btnPrtInv"
        Me.btnPrtInv.Size = New System.Drawing.Size(150, 45)
        Me.btnPrtInv.TabIndex = 352
        Me.btnPrtInv.Text = "Print Invoices"
        Me.btnPrtInv.UseVisualStyleBackColor = True
        '
        'btnPrtExp
        '
        Me.btnPrtExp.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrtExp.Location = New System.Drawing.Point(495, 505)
        Me.btnPrtExp.Name = "btnPrtExp"
        Me.btnPrtExp.Size = New System.Drawing.Size(150, 45)
        Me.btnPrtExp.TabIndex = 353
        Me.btnPrtExp.Text = "Print Expenses"
        Me.btnPrtExp.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Image = Global.WEDDINGPLANNERS.My.Resources.Resources._1update
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.Location = New System.Drawing.Point(651, 505)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdate.TabIndex = 350
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'pnlCpyMenu
        '
        Me.pnlCpyMenu.AutoSize = True
        Me.pnlCpyMenu.BackColor = System.Drawing.Color.Transparent
        Me.pnlCpyMenu.Controls.Add(Me.btnCamMnt)
        Me.pnlCpyMenu.Controls.Add(Me.btnBack5)
        Me.pnlCpyMenu.Controls.Add(Me.btnFin)
        Me.pnlCpyMenu.Controls.Add(Me.btnCpyDet)
        Me.pnlCpyMenu.Controls.Add(Me.PictureBox4)
        Me.pnlCpyMenu.Controls.Add(Me.btnRem)
        Me.pnlCpyMenu.Controls.Add(Me.btnBac)
        Me.pnlCpyMenu.Controls.Add(Me.btnDry)
        Me.pnlCpyMenu.Controls.Add(Me.btnSupEst)
        Me.pnlCpyMenu.Controls.Add(Me.btnCli)
        Me.pnlCpyMenu.Controls.Add(Me.btnChk)
        Me.pnlCpyMenu.Location = New System.Drawing.Point(5, 90)
        Me.pnlCpyMenu.Name = "pnlCpyMenu"
        Me.pnlCpyMenu.Size = New System.Drawing.Size(966, 564)
        Me.pnlCpyMenu.TabIndex = 58
        Me.pnlCpyMenu.Visible = False
        '
        'btnCamMnt
        '
        Me.btnCamMnt.BackColor = System.Drawing.Color.Transparent
        Me.btnCamMnt.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCamMnt.ForeColor = System.Drawing.Color.Black
        Me.btnCamMnt.Location = New System.Drawing.Point(296, 219)
        Me.btnCamMnt.Name = "btnCamMnt"
        Me.btnCamMnt.Size = New System.Drawing.Size(387, 33)
        Me.btnCamMnt.TabIndex = 55
        Me.btnCamMnt.Text = "Campaigns"
        Me.btnCamMnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCamMnt.UseMnemonic = False
        '
        'btnBack5
        '
        Me.btnBack5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack5.Location = New System.Drawing.Point(15, 21)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(200, 25)
        Me.btnBack5.TabIndex = 54
        Me.btnBack5.Text = "Back"
        Me.btnBack5.UseVisualStyleBackColor = True
        '
        'btnFin
        '
        Me.btnFin.BackColor = System.Drawing.Color.Transparent
        Me.btnFin.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFin.ForeColor = System.Drawing.Color.Black
        Me.btnFin.Location = New System.Drawing.Point(296, 261)
        Me.btnFin.Name = "btnFin"
        Me.btnFin.Size = New System.Drawing.Size(387, 33)
        Me.btnFin.TabIndex = 36
        Me.btnFin.Text = "Finances"
        Me.btnFin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnFin.UseMnemonic = False
        '
        'btnCpyDet
        '
        Me.btnCpyDet.BackColor = System.Drawing.Color.Transparent
        Me.btnCpyDet.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCpyDet.ForeColor = System.Drawing.Color.Black
        Me.btnCpyDet.Location = New System.Drawing.Point(296, 135)
        Me.btnCpyDet.Name = "btnCpyDet"
        Me.btnCpyDet.Size = New System.Drawing.Size(387, 33)
        Me.btnCpyDet.TabIndex = 35
        Me.btnCpyDet.Text = "Company Details"
        Me.btnCpyDet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.WEDDINGPLANNERS.My.Resources.Resources.MenuText
        Me.PictureBox4.Location = New System.Drawing.Point(332, 21)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(314, 60)
        Me.PictureBox4.TabIndex = 34
        Me.PictureBox4.TabStop = False
        '
        'btnRem
        '
        Me.btnRem.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRem.ForeColor = System.Drawing.Color.Black
        Me.btnRem.Location = New System.Drawing.Point(296, 429)
        Me.btnRem.Name = "btnRem"
        Me.btnRem.Size = New System.Drawing.Size(387, 33)
        Me.btnRem.TabIndex = 28
        Me.btnRem.Text = "Reminders"
        Me.btnRem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBac
        '
        Me.btnBac.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBac.ForeColor = System.Drawing.Color.Black
        Me.btnBac.Location = New System.Drawing.Point(296, 471)
        Me.btnBac.Name = "btnBac"
        Me.btnBac.Size = New System.Drawing.Size(387, 33)
        Me.btnBac.TabIndex = 23
        Me.btnBac.Text = "Backup"
        Me.btnBac.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDry
        '
        Me.btnDry.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDry.ForeColor = System.Drawing.Color.Black
        Me.btnDry.Location = New System.Drawing.Point(296, 387)
        Me.btnDry.Name = "btnDry"
        Me.btnDry.Size = New System.Drawing.Size(387, 33)
        Me.btnDry.TabIndex = 22
        Me.btnDry.Text = "Diary"
        Me.btnDry.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSupEst
        '
        Me.btnSupEst.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSupEst.ForeColor = System.Drawing.Color.Black
        Me.btnSupEst.Location = New System.Drawing.Point(296, 303)
        Me.btnSupEst.Name = "btnSupEst"
        Me.btnSupEst.Size = New System.Drawing.Size(387, 33)
        Me.btnSupEst.TabIndex = 21
        Me.btnSupEst.Text = "Supplier Directory and Estimates"
        Me.btnSupEst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCli
        '
        Me.btnCli.BackColor = System.Drawing.Color.Transparent
        Me.btnCli.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCli.ForeColor = System.Drawing.Color.Black
        Me.btnCli.Location = New System.Drawing.Point(296, 177)
        Me.btnCli.Name = "btnCli"
        Me.btnCli.Size = New System.Drawing.Size(387, 33)
        Me.btnCli.TabIndex = 20
        Me.btnCli.Text = "Clients"
        Me.btnCli.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnChk
        '
        Me.btnChk.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChk.ForeColor = System.Drawing.Color.Black
        Me.btnChk.Location = New System.Drawing.Point(296, 345)
        Me.btnChk.Name = "btnChk"
        Me.btnChk.Size = New System.Drawing.Size(387, 33)
        Me.btnChk.TabIndex = 24
        Me.btnChk.Text = "Checklist"
        Me.btnChk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBackup
        '
        Me.pnlBackup.AutoSize = True
        Me.pnlBackup.BackColor = System.Drawing.Color.Transparent
        Me.pnlBackup.Controls.Add(Me.Label38)
        Me.pnlBackup.Controls.Add(Me.btnBackPath)
        Me.pnlBackup.Controls.Add(Me.Label6)
        Me.pnlBackup.Controls.Add(Me.txtBackPath)
        Me.pnlBackup.Controls.Add(Me.btnBackup)
        Me.pnlBackup.Controls.Add(Me.btnBack7)
        Me.pnlBackup.Controls.Add(Me.Label39)
        Me.pnlBackup.Controls.Add(Me.grdBackup)
        Me.pnlBackup.Location = New System.Drawing.Point(5, 90)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(966, 564)
        Me.pnlBackup.TabIndex = 59
        Me.pnlBackup.Visible = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(265, 101)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(437, 58)
        Me.Label38.TabIndex = 347
        Me.Label38.Text = "All client databases and your company database will be backed up to the path speci" & _
            "fied below"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBackPath
        '
        Me.btnBackPath.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackPath.Location = New System.Drawing.Point(804, 425)
        Me.btnBackPath.Name = "btnBackPath"
        Me.btnBackPath.Size = New System.Drawing.Size(32, 32)
        Me.btnBackPath.TabIndex = 346
        Me.btnBackPath.Text = "..."
        Me.btnBackPath.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 427)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 24)
        Me.Label6.TabIndex = 344
        Me.Label6.Text = "Backup path"
        '
        'txtBackPath
        '
        Me.txtBackPath.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackPath.Location = New System.Drawing.Point(177, 424)
        Me.txtBackPath.MaxLength = 100
        Me.txtBackPath.Name = "txtBackPath"
        Me.txtBackPath.Size = New System.Drawing.Size(621, 32)
        Me.txtBackPath.TabIndex = 345
        '
        'btnBackup
        '
        Me.btnBackup.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.Location = New System.Drawing.Point(653, 498)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(150, 45)
        Me.btnBackup.TabIndex = 57
        Me.btnBackup.Text = "Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'btnBack7
        '
        Me.btnBack7.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack7.Location = New System.Drawing.Point(809, 498)
        Me.btnBack7.Name = "btnBack7"
        Me.btnBack7.Size = New System.Drawing.Size(150, 45)
        Me.btnBack7.TabIndex = 54
        Me.btnBack7.Text = "Back"
        Me.btnBack7.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(295, 52)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(387, 49)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "Backup"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdBackup
        '
        Me.grdBackup.AllowUserToAddRows = False
        Me.grdBackup.AllowUserToDeleteRows = False
        Me.grdBackup.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdBackup.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdBackup.ColumnHeadersHeight = 26
        Me.grdBackup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBackup.Location = New System.Drawing.Point(178, 164)
        Me.grdBackup.MultiSelect = False
        Me.grdBackup.Name = "grdBackup"
        Me.grdBackup.Size = New System.Drawing.Size(620, 244)
        Me.grdBackup.TabIndex = 343
        '
        'txtSerial
        '
        Me.txtSerial.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial.Location = New System.Drawing.Point(416, 265)
        Me.txtSerial.MaxLength = 7
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(137, 32)
        Me.txtSerial.TabIndex = 50
        Me.txtSerial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(414, 230)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(141, 24)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "Serial Number"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.BackgroundImage = Global.WEDDINGPLANNERS.My.Resources.Resources.PINKbackground
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(987, 674)
        Me.Controls.Add(Me.pnlActivation)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlCpyMenu)
        Me.Controls.Add(Me.pnlClientNotes)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.pnlSelectDB)
        Me.Controls.Add(Me.pnlAttach)
        Me.Controls.Add(Me.pnlPassword)
        Me.Controls.Add(Me.pnlYourDetails)
        Me.Controls.Add(Me.pnlExpInv)
        Me.Controls.Add(Me.pnlCongrats)
        Me.Controls.Add(Me.pnlMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMainMenu"
        Me.Text = "Confetti and Cake Professional - Main Menu"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCongrats.ResumeLayout(False)
        Me.pnlCongrats.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlActivation.ResumeLayout(False)
        Me.pnlActivation.PerformLayout()
        Me.pnlYourDetails.ResumeLayout(False)
        Me.pnlYourDetails.PerformLayout()
        Me.pnlSelectDB.ResumeLayout(False)
        Me.pnlSelectDB.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPassword.ResumeLayout(False)
        Me.pnlPassword.PerformLayout()
        Me.pnlAttach.ResumeLayout(False)
        Me.pnlAttach.PerformLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlClientNotes.ResumeLayout(False)
        Me.pnlClientNotes.PerformLayout()
        Me.pnlExpInv.ResumeLayout(False)
        Me.pnlExpInv.PerformLayout()
        CType(Me.grdExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCpyMenu.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBackup.ResumeLayout(False)
        Me.pnlBackup.PerformLayout()
        CType(Me.grdBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnBack6 As System.Windows.Forms.Button
    Friend WithEvents btnNot As System.Windows.Forms.Button
    Friend WithEvents btnAttFil As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSaveYourDetails As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnNextPassword As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btnViewDoc As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDoc As System.Windows.Forms.Button
    Friend WithEvents btnSaveDoc As System.Windows.Forms.Button
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnPrintClientNotes As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents btnSaveNotes As System.Windows.Forms.Button
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblInvoices As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents btnBack5 As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents btnBackPath As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnBack7 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
