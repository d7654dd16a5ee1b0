Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGuests))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.lblWeddingDate = New System.Windows.Forms.Label
        Me.pnlGuests = New System.Windows.Forms.Panel
        Me.btnMainMenu = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnExp = New System.Windows.Forms.Button
        Me.btnSeatingPlan = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdi = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnNot = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.lblTotalInvited = New System.Windows.Forms.Label
        Me.lblRSVPsPending = New System.Windows.Forms.Label
        Me.lblAdults = New System.Windows.Forms.Label
        Me.lblChildren = New System.Windows.Forms.Label
        Me.lblBabies = New System.Windows.Forms.Label
        Me.lblCeremony = New System.Windows.Forms.Label
        Me.lblBreakfast = New System.Windows.Forms.Label
        Me.lblReception = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlGuestMnt = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnMainMenu3 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTit = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtNam = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAdd = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtAltTel = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtMob = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtMail = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtGstRole = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboGender = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboFriend = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboHead = New System.Windows.Forms.ComboBox
        Me.chkHeadofFamily = New System.Windows.Forms.CheckBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cboAccom = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboInv = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboRSVP = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboChild = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboBaby = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboHen = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboStag = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboReh = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.cboRehDin = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.cboCer = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboBrek = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.cboRec = New System.Windows.Forms.ComboBox
        Me.chkAttending = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.cboVeget = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboVegan = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtOth = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnBack2 = New System.Windows.Forms.Button
        Me.pnlGuestNotes = New System.Windows.Forms.Panel
        Me.btnMainMenu4 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblGuestNam = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnPrintNotes = New System.Windows.Forms.Button
        Me.btnSaveNotes = New System.Windows.Forms.Button
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.pnlExport = New System.Windows.Forms.Panel
        Me.btnMainMenu6 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.radExpAll = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.radExpNam = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnBack5 = New System.Windows.Forms.Button
        Me.pnlGuestReports = New System.Windows.Forms.Panel
        Me.btnMainMenu2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.radGuests = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.radAtten = New System.Windows.Forms.RadioButton
        Me.Label62 = New System.Windows.Forms.Label
        Me.radHenlist = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.radStaglist = New System.Windows.Forms.RadioButton
        Me.Label52 = New System.Windows.Forms.Label
        Me.radReh = New System.Windows.Forms.RadioButton
        Me.Label53 = New System.Windows.Forms.Label
        Me.radRehDin = New System.Windows.Forms.RadioButton
        Me.Label54 = New System.Windows.Forms.Label
        Me.radCer = New System.Windows.Forms.RadioButton
        Me.Label55 = New System.Windows.Forms.Label
        Me.radBrek = New System.Windows.Forms.RadioButton
        Me.Label59 = New System.Windows.Forms.Label
        Me.radRec = New System.Windows.Forms.RadioButton
        Me.Label60 = New System.Windows.Forms.Label
        Me.radAccom = New System.Windows.Forms.RadioButton
        Me.Label61 = New System.Windows.Forms.Label
        Me.radRSVP = New System.Windows.Forms.RadioButton
        Me.Label56 = New System.Windows.Forms.Label
        Me.radVeg = New System.Windows.Forms.RadioButton
        Me.Label57 = New System.Windows.Forms.Label
        Me.radVegan = New System.Windows.Forms.RadioButton
        Me.Label58 = New System.Windows.Forms.Label
        Me.radAdult = New System.Windows.Forms.RadioButton
        Me.Label63 = New System.Windows.Forms.Label
        Me.radChild = New System.Windows.Forms.RadioButton
        Me.Label64 = New System.Windows.Forms.Label
        Me.radAllguestnotes = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.pnlTableSetup = New System.Windows.Forms.Panel
        Me.btnMainMenu5 = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtNosTab = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtMaxTab = New System.Windows.Forms.TextBox
        Me.btnNext = New System.Windows.Forms.Button
        Me.pnlSeatingPlan = New System.Windows.Forms.Panel
        Me.btnMainMenu7 = New System.Windows.Forms.Button
        Me.Label46 = New System.Windows.Forms.Label
        Me.grdSeatingPlan = New System.Windows.Forms.DataGridView
        Me.lblNosTables = New System.Windows.Forms.Label
        Me.lblGuestsPerTable = New System.Windows.Forms.Label
        Me.lblTopTbl = New System.Windows.Forms.Label
        Me.lblUnseatedGuests = New System.Windows.Forms.Label
        Me.lblTbl1 = New System.Windows.Forms.Label
        Me.lblTbl2 = New System.Windows.Forms.Label
        Me.lblTbl3 = New System.Windows.Forms.Label
        Me.lblTbl4 = New System.Windows.Forms.Label
        Me.lblTbl5 = New System.Windows.Forms.Label
        Me.lblTbl6 = New System.Windows.Forms.Label
        Me.lblTbl7 = New System.Windows.Forms.Label
        Me.lblTbl8 = New System.Windows.Forms.Label
        Me.lblTbl9 = New System.Windows.Forms.Label
        Me.lblTbl10 = New System.Windows.Forms.Label
        Me.lblTbl11 = New System.Windows.Forms.Label
        Me.lblTbl12 = New System.Windows.Forms.Label
        Me.lblTbl13 = New System.Windows.Forms.Label
        Me.lblTbl14 = New System.Windows.Forms.Label
        Me.lblTbl15 = New System.Windows.Forms.Label
        Me.lblTbl16 = New System.Windows.Forms.Label
        Me.lblTbl17 = New System.Windows.Forms.Label
        Me.lblTbl18 = New System.Windows.Forms.Label
        Me.lblTbl19 = New System.Windows.Forms.Label
        Me.btnTableSetup = New System.Windows.Forms.Button
        Me.btnSeatNotes = New System.Windows.Forms.Button
        Me.btnSeatReports = New System.Windows.Forms.Button
        Me.btnSaveSeatingPlan = New System.Windows.Forms.Button
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.pnlSeatingPlanNotes = New System.Windows.Forms.Panel
        Me.btnMainMenu8 = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtSeatPlanNotes = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnPrintSeatNotes = New System.Windows.Forms.Button
        Me.btnSaveSeatNotes = New System.Windows.Forms.Button
        Me.btnBack6 = New System.Windows.Forms.Button
        Me.pnlSeatingPlanReports = New System.Windows.Forms.Panel
        Me.btnMainMenu9 = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.radSeat = New System.Windows.Forms.RadioButton
        Me.Label42 = New System.Windows.Forms.Label
        Me.radUnseat = New System.Windows.Forms.RadioButton
        Me.Label43 = New System.Windows.Forms.Label
        Me.radTable = New System.Windows.Forms.RadioButton
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.cboTable = New System.Windows.Forms.ComboBox
        Me.btnPrintSeatPlan = New System.Windows.Forms.Button
        Me.btnBack9 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGuests.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGuestMnt.SuspendLayout()
        Me.pnlGuestNotes.SuspendLayout()
        Me.pnlExport.SuspendLayout()
        Me.pnlGuestReports.SuspendLayout()
        Me.pnlTableSetup.SuspendLayout()
        Me.pnlSeatingPlan.SuspendLayout()
        CType(Me.grdSeatingPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeatingPlanNotes.SuspendLayout()
        Me.pnlSeatingPlanReports.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.picBoxHELP)
        Me.Panel1.Controls.Add(Me.lblBrideGroom)
        Me.Panel1.Controls.Add(Me.lblWeddingDate)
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
        Me.picBoxHELP.Location = New System.Drawing.Point(920, 11)
        Me.picBoxHELP.Name = "picBoxHELP"
        Me.picBoxHELP.Size = New System.Drawing.Size(57, 60)
        Me.picBoxHELP.TabIndex = 1
        Me.picBoxHELP.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picBoxHELP, "Click here for help")
        '
        'lblBrideGroom
        '
        Me.lblBrideGroom.Location = New System.Drawing.Point(260, 3)
        Me.lblBrideGroom.Name = "lblBrideGroom"
        Me.lblBrideGroom.Size = New System.Drawing.Size(650, 75)
        Me.lblBrideGroom.TabIndex = 2
        Me.lblBrideGroom.Text = ""
        Me.lblBrideGroom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWeddingDate
        '
        Me.lblWeddingDate.Location = New System.Drawing.Point(260, 78)
        Me.lblWeddingDate.Name = "lblWeddingDate"
        Me.lblWeddingDate.Size = New System.Drawing.Size(650, 0)
        Me.lblWeddingDate.TabIndex = 3
        Me.lblWeddingDate.Text = ""
        '
        'pnlGuests
        '
        Me.pnlGuests.Controls.Add(Me.btnMainMenu)
        Me.pnlGuests.Controls.Add(Me.btnReports)
        Me.pnlGuests.Controls.Add(Me.btnExp)
        Me.pnlGuests.Controls.Add(Me.btnSeatingPlan)
        Me.pnlGuests.Controls.Add(Me.Label1)
        Me.pnlGuests.Controls.Add(Me.btnAdd)
        Me.pnlGuests.Controls.Add(Me.btnEdi)
        Me.pnlGuests.Controls.Add(Me.btnDel)
        Me.pnlGuests.Controls.Add(Me.btnNot)
        Me.pnlGuests.Controls.Add(Me.DataGridView1)
        Me.pnlGuests.Controls.Add(Me.lblTotalInvited)
        Me.pnlGuests.Controls.Add(Me.lblRSVPsPending)
        Me.pnlGuests.Controls.Add(Me.lblAdults)
        Me.pnlGuests.Controls.Add(Me.lblChildren)
        Me.pnlGuests.Controls.Add(Me.lblBabies)
        Me.pnlGuests.Controls.Add(Me.lblCeremony)
        Me.pnlGuests.Controls.Add(Me.lblBreakfast)
        Me.pnlGuests.Controls.Add(Me.lblReception)
        Me.pnlGuests.Controls.Add(Me.Label7)
        Me.pnlGuests.Location = New System.Drawing.Point(5, 90)
        Me.pnlGuests.Name = "pnlGuests"
        Me.pnlGuests.Size = New System.Drawing.Size(979, 581)
        Me.pnlGuests.TabIndex = 1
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
        'btnSeatingPlan
        '
        Me.btnSeatingPlan.Location = New System.Drawing.Point(3, 84)
        Me.btnSeatingPlan.Name = "btnSeatingPlan"
        Me.btnSeatingPlan.Size = New System.Drawing.Size(200, 25)
        Me.btnSeatingPlan.TabIndex = 3
        Me.btnSeatingPlan.Text = "Seating Plan"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(210, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 40)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Guests"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(773, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(200, 25)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add a Guest"
        '
        'btnEdi
        '
        Me.btnEdi.Location = New System.Drawing.Point(773, 30)
        Me.btnEdi.Name = "btnEdi"
        Me.btnEdi.Size = New System.Drawing.Size(200, 25)
        Me.btnEdi.TabIndex = 6
        Me.btnEdi.Text = "Edit Guest"
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(773, 57)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(200, 25)
        Me.btnDel.TabIndex = 7
        Me.btnDel.Text = "Delete Guest"
        '
        'btnNot
        '
        Me.btnNot.Location = New System.Drawing.Point(773, 84)
        Me.btnNot.Name = "btnNot"
        Me.btnNot.Size = New System.Drawing.Size(200, 25)
        Me.btnNot.TabIndex = 8
        Me.btnNot.Text = "Notes"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(19, 115)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(940, 300)
        Me.DataGridView1.TabIndex = 9
        '
        'lblTotalInvited
        '
        Me.lblTotalInvited.Location = New System.Drawing.Point(19, 425)
        Me.lblTotalInvited.Name = "lblTotalInvited"
        Me.lblTotalInvited.Size = New System.Drawing.Size(300, 25)
        Me.lblTotalInvited.TabIndex = 10
        Me.lblTotalInvited.Text = "Total Invited Guests: "
        '
        'lblRSVPsPending
        '
        Me.lblRSVPsPending.Location = New System.Drawing.Point(19, 450)
        Me.lblRSVPsPending.Name = "lblRSVPsPending"
        Me.lblRSVPsPending.Size = New System.Drawing.Size(300, 25)
        Me.lblRSVPsPending.TabIndex = 11
        Me.lblRSVPsPending.Text = "RSVP's Pending: "
        '
        'lblAdults
        '
        Me.lblAdults.Location = New System.Drawing.Point(19, 475)
        Me.lblAdults.Name = "lblAdults"
        Me.lblAdults.Size = New System.Drawing.Size(300, 25)
        Me.lblAdults.TabIndex = 12
        Me.lblAdults.Text = "Total Adults: "
        '
        'lblChildren
        '
        Me.lblChildren.Location = New System.Drawing.Point(19, 500)
        Me.lblChildren.Name = "lblChildren"
        Me.lblChildren.Size = New System.Drawing.Size(300, 25)
        Me.lblChildren.TabIndex = 13
        Me.lblChildren.Text = "Total Children: "
        '
        'lblBabies
        '
        Me.lblBabies.Location = New System.Drawing.Point(500, 425)
        Me.lblBabies.Name = "lblBabies"
        Me.lblBabies.Size = New System.Drawing.Size(400, 25)
        Me.lblBabies.TabIndex = 14
        Me.lblBabies.Text = "Total Babies: "
        '
        'lblCeremony
        '
        Me.lblCeremony.Location = New System.Drawing.Point(500, 450)
        Me.lblCeremony.Name = "lblCeremony"
        Me.lblCeremony.Size = New System.Drawing.Size(400, 25)
        Me.lblCeremony.TabIndex = 15
        Me.lblCeremony.Text = "Attending Ceremony: "
        '
        'lblBreakfast
        '
        Me.lblBreakfast.Location = New System.Drawing.Point(500, 475)
        Me.lblBreakfast.Name = "lblBreakfast"
        Me.lblBreakfast.Size = New System.Drawing.Size(400, 25)
        Me.lblBreakfast.TabIndex = 16
        Me.lblBreakfast.Text = "Attending Wedding Breakfast: "
        '
        'lblReception
        '
        Me.lblReception.Location = New System.Drawing.Point(500, 500)
        Me.lblReception.Name = "lblReception"
        Me.lblReception.Size = New System.Drawing.Size(400, 25)
        Me.lblReception.TabIndex = 17
        Me.lblReception.Text = "Attending Reception: "
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 540)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(940, 25)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Double click a Guest's Name to edit, or their Email to send a message"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlGuestMnt
        '
        Me.pnlGuestMnt.Controls.Add(Me.Label6)
        Me.pnlGuestMnt.Controls.Add(Me.btnMainMenu3)
        Me.pnlGuestMnt.Controls.Add(Me.Label9)
        Me.pnlGuestMnt.Controls.Add(Me.Label12)
        Me.pnlGuestMnt.Controls.Add(Me.txtTit)
        Me.pnlGuestMnt.Controls.Add(Me.Label11)
        Me.pnlGuestMnt.Controls.Add(Me.txtNam)
        Me.pnlGuestMnt.Controls.Add(Me.Label10)
        Me.pnlGuestMnt.Controls.Add(Me.txtAdd)
        Me.pnlGuestMnt.Controls.Add(Me.Label13)
        Me.pnlGuestMnt.Controls.Add(Me.txtTel)
        Me.pnlGuestMnt.Controls.Add(Me.Label67)
        Me.pnlGuestMnt.Controls.Add(Me.txtAltTel)
        Me.pnlGuestMnt.Controls.Add(Me.Label14)
        Me.pnlGuestMnt.Controls.Add(Me.txtMob)
        Me.pnlGuestMnt.Controls.Add(Me.Label15)
        Me.pnlGuestMnt.Controls.Add(Me.txtMail)
        Me.pnlGuestMnt.Controls.Add(Me.Label68)
        Me.pnlGuestMnt.Controls.Add(Me.txtGstRole)
        Me.pnlGuestMnt.Controls.Add(Me.Label16)
        Me.pnlGuestMnt.Controls.Add(Me.cboGender)
        Me.pnlGuestMnt.Controls.Add(Me.Label2)
        Me.pnlGuestMnt.Controls.Add(Me.cboFriend)
        Me.pnlGuestMnt.Controls.Add(Me.Label17)
        Me.pnlGuestMnt.Controls.Add(Me.cboHead)
        Me.pnlGuestMnt.Controls.Add(Me.chkHeadofFamily)
        Me.pnlGuestMnt.Controls.Add(Me.Label66)
        Me.pnlGuestMnt.Controls.Add(Me.Label20)
        Me.pnlGuestMnt.Controls.Add(Me.cboAccom)
        Me.pnlGuestMnt.Controls.Add(Me.Label21)
        Me.pnlGuestMnt.Controls.Add(Me.cboInv)
        Me.pnlGuestMnt.Controls.Add(Me.Label22)
        Me.pnlGuestMnt.Controls.Add(Me.cboRSVP)
        Me.pnlGuestMnt.Controls.Add(Me.Label19)
        Me.pnlGuestMnt.Controls.Add(Me.cboChild)
        Me.pnlGuestMnt.Controls.Add(Me.Label18)
        Me.pnlGuestMnt.Controls.Add(Me.cboBaby)
        Me.pnlGuestMnt.Controls.Add(Me.Label27)
        Me.pnlGuestMnt.Controls.Add(Me.Label28)
        Me.pnlGuestMnt.Controls.Add(Me.cboHen)
        Me.pnlGuestMnt.Controls.Add(Me.Label31)
        Me.pnlGuestMnt.Controls.Add(Me.cboStag)
        Me.pnlGuestMnt.Controls.Add(Me.Label33)
        Me.pnlGuestMnt.Controls.Add(Me.cboReh)
        Me.pnlGuestMnt.Controls.Add(Me.Label32)
        Me.pnlGuestMnt.Controls.Add(Me.cboRehDin)
        Me.pnlGuestMnt.Controls.Add(Me.Label36)
        Me.pnlGuestMnt.Controls.Add(Me.cboCer)
        Me.pnlGuestMnt.Controls.Add(Me.Label35)
        Me.pnlGuestMnt.Controls.Add(Me.cboBrek)
        Me.pnlGuestMnt.Controls.Add(Me.Label34)
        Me.pnlGuestMnt.Controls.Add(Me.cboRec)
        Me.pnlGuestMnt.Controls.Add(Me.chkAttending)
        Me.pnlGuestMnt.Controls.Add(Me.Label41)
        Me.pnlGuestMnt.Controls.Add(Me.Label37)
        Me.pnlGuestMnt.Controls.Add(Me.Label39)
        Me.pnlGuestMnt.Controls.Add(Me.cboVeget)
        Me.pnlGuestMnt.Controls.Add(Me.Label38)
        Me.pnlGuestMnt.Controls.Add(Me.cboVegan)
        Me.pnlGuestMnt.Controls.Add(Me.Label40)
        Me.pnlGuestMnt.Controls.Add(Me.txtOth)
        Me.pnlGuestMnt.Controls.Add(Me.btnSave)
        Me.pnlGuestMnt.Controls.Add(Me.btnBack2)
        Me.pnlGuestMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlGuestMnt.Name = "pnlGuestMnt"
        Me.pnlGuestMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlGuestMnt.TabIndex = 2
        Me.pnlGuestMnt.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(210, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(560, 40)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Guest Information"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMainMenu3
        '
        Me.btnMainMenu3.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu3.Name = "btnMainMenu3"
        Me.btnMainMenu3.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu3.TabIndex = 1
        Me.btnMainMenu3.Text = "Main Menu"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(19, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(450, 25)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Guest details"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(19, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 25)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Title"
        '
        'txtTit
        '
        Me.txtTit.Location = New System.Drawing.Point(169, 80)
        Me.txtTit.Name = "txtTit"
        Me.txtTit.Size = New System.Drawing.Size(300, 26)
        Me.txtTit.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(19, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 25)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Name"
        '
        'txtNam
        '
        Me.txtNam.Location = New System.Drawing.Point(169, 112)
        Me.txtNam.Name = "txtNam"
        Me.txtNam.Size = New System.Drawing.Size(300, 26)
        Me.txtNam.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(19, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 25)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Address"
        '
        'txtAdd
        '
        Me.txtAdd.Location = New System.Drawing.Point(169, 144)
        Me.txtAdd.Multiline = True
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdd.Size = New System.Drawing.Size(300, 60)
        Me.txtAdd.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(19, 213)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 25)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Tel no"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(169, 210)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(300, 26)
        Me.txtTel.TabIndex = 10
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(19, 245)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(150, 25)
        Me.Label67.TabIndex = 11
        Me.Label67.Text = "Alt. tel no"
        '
        'txtAltTel
        '
        Me.txtAltTel.Location = New System.Drawing.Point(169, 242)
        Me.txtAltTel.Name = "txtAltTel"
        Me.txtAltTel.Size = New System.Drawing.Size(300, 26)
        Me.txtAltTel.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(19, 277)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 25)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Mobile"
        '
        'txtMob
        '
        Me.txtMob.Location = New System.Drawing.Point(169, 274)
        Me.txtMob.Name = "txtMob"
        Me.txtMob.Size = New System.Drawing.Size(300, 26)
        Me.txtMob.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(19, 309)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 25)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Email"
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(169, 306)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(300, 26)
        Me.txtMail.TabIndex = 16
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(19, 341)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(150, 25)
        Me.Label68.TabIndex = 17
        Me.Label68.Text = "Role"
        '
        'txtGstRole
        '
        Me.txtGstRole.Location = New System.Drawing.Point(169, 338)
        Me.txtGstRole.Name = "txtGstRole"
        Me.txtGstRole.Size = New System.Drawing.Size(300, 26)
        Me.txtGstRole.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(19, 373)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 25)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Gender"
        '
        'cboGender
        '
        Me.cboGender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cboGender.Location = New System.Drawing.Point(169, 370)
        Me.cboGender.Name = "cboGender"
        Me.cboGender.Size = New System.Drawing.Size(300, 26)
        Me.cboGender.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 405)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 25)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Friend of"
        '
        'cboFriend
        '
        Me.cboFriend.Items.AddRange(New Object() {"Bride", "Groom"})
        Me.cboFriend.Location = New System.Drawing.Point(169, 402)
        Me.cboFriend.Name = "cboFriend"
        Me.cboFriend.Size = New System.Drawing.Size(300, 26)
        Me.cboFriend.TabIndex = 22
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(19, 437)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 25)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Head of family"
        '
        'cboHead
        '
        Me.cboHead.Location = New System.Drawing.Point(169, 434)
        Me.cboHead.Name = "cboHead"
        Me.cboHead.Size = New System.Drawing.Size(300, 26)
        Me.cboHead.TabIndex = 24
        '
        'chkHeadofFamily
        '
        Me.chkHeadofFamily.Location = New System.Drawing.Point(169, 469)
        Me.chkHeadofFamily.Name = "chkHeadofFamily"
        Me.chkHeadofFamily.Size = New System.Drawing.Size(20, 20)
        Me.chkHeadofFamily.TabIndex = 25
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(194, 466)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(275, 25)
        Me.Label66.TabIndex = 26
        Me.Label66.Text = "Is head of family"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(19, 501)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 25)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Accommodation"
        '
        'cboAccom
        '
        Me.cboAccom.Items.AddRange(New Object() {"Y", "N"})
        Me.cboAccom.Location = New System.Drawing.Point(169, 498)
        Me.cboAccom.Name = "cboAccom"
        Me.cboAccom.Size = New System.Drawing.Size(70, 26)
        Me.cboAccom.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(490, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 25)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Invitation sent"
        '
        'cboInv
        '
        Me.cboInv.Items.AddRange(New Object() {"Y", "N"})
        Me.cboInv.Location = New System.Drawing.Point(640, 50)
        Me.cboInv.Name = "cboInv"
        Me.cboInv.Size = New System.Drawing.Size(70, 26)
        Me.cboInv.TabIndex = 30
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(490, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 25)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "RSVP received"
        '
        'cboRSVP
        '
        Me.cboRSVP.Items.AddRange(New Object() {"Y", "N"})
        Me.cboRSVP.Location = New System.Drawing.Point(640, 82)
        Me.cboRSVP.Name = "cboRSVP"
        Me.cboRSVP.Size = New System.Drawing.Size(70, 26)
        Me.cboRSVP.TabIndex = 32
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(490, 117)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 25)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Child"
        '
        'cboChild
        '
        Me.cboChild.Items.AddRange(New Object() {"Y", "N"})
        Me.cboChild.Location = New System.Drawing.Point(640, 114)
        Me.cboChild.Name = "cboChild"
        Me.cboChild.Size = New System.Drawing.Size(70, 26)
        Me.cboChild.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(490, 149)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 25)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Baby"
        '
        'cboBaby
        '
        Me.cboBaby.Items.AddRange(New Object() {"Y", "N"})
        Me.cboBaby.Location = New System.Drawing.Point(640, 146)
        Me.cboBaby.Name = "cboBaby"
        Me.cboBaby.Size = New System.Drawing.Size(70, 26)
        Me.cboBaby.TabIndex = 36
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(490, 186)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(220, 25)
        Me.Label27.TabIndex = 37
        Me.Label27.Text = "Attending events"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(490, 217)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 25)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "Hen night"
        '
        'cboHen
        '
        Me.cboHen.Items.AddRange(New Object() {"Y", "N"})
        Me.cboHen.Location = New System.Drawing.Point(640, 214)
        Me.cboHen.Name = "cboHen"
        Me.cboHen.Size = New System.Drawing.Size(70, 26)
        Me.cboHen.TabIndex = 39
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(490, 249)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(150, 25)
        Me.Label31.TabIndex = 40
        Me.Label31.Text = "Stag night"
        '
        'cboStag
        '
        Me.cboStag.Items.AddRange(New Object() {"Y", "N"})
        Me.cboStag.Location = New System.Drawing.Point(640, 246)
        Me.cboStag.Name = "cboStag"
        Me.cboStag.Size = New System.Drawing.Size(70, 26)
        Me.cboStag.TabIndex = 41
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(490, 281)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(150, 25)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "Rehearsal"
        '
        'cboReh
        '
        Me.cboReh.Items.AddRange(New Object() {"Y", "N"})
        Me.cboReh.Location = New System.Drawing.Point(640, 278)
        Me.cboReh.Name = "cboReh"
        Me.cboReh.Size = New System.Drawing.Size(70, 26)
        Me.cboReh.TabIndex = 43
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(490, 313)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(150, 25)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "Rehearsal dinner"
        '
        'cboRehDin
        '
        Me.cboRehDin.Items.AddRange(New Object() {"Y", "N"})
        Me.cboRehDin.Location = New System.Drawing.Point(640, 310)
        Me.cboRehDin.Name = "cboRehDin"
        Me.cboRehDin.Size = New System.Drawing.Size(70, 26)
        Me.cboRehDin.TabIndex = 45
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(490, 345)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(150, 25)
        Me.Label36.TabIndex = 46
        Me.Label36.Text = "Ceremony"
        '
        'cboCer
        '
        Me.cboCer.Items.AddRange(New Object() {"Y", "N"})
        Me.cboCer.Location = New System.Drawing.Point(640, 342)
        Me.cboCer.Name = "cboCer"
        Me.cboCer.Size = New System.Drawing.Size(70, 26)
        Me.cboCer.TabIndex = 47
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(490, 377)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(150, 25)
        Me.Label35.TabIndex = 48
        Me.Label35.Text = "Wedding breakfast"
        '
        'cboBrek
        '
        Me.cboBrek.Items.AddRange(New Object() {"Y", "N"})
        Me.cboBrek.Location = New System.Drawing.Point(640, 374)
        Me.cboBrek.Name = "cboBrek"
        Me.cboBrek.Size = New System.Drawing.Size(70, 26)
        Me.cboBrek.TabIndex = 49
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(490, 409)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(150, 25)
        Me.Label34.TabIndex = 50
        Me.Label34.Text = "Reception"
        '
        'cboRec
        '
        Me.cboRec.Items.AddRange(New Object() {"Y", "N"})
        Me.cboRec.Location = New System.Drawing.Point(640, 406)
        Me.cboRec.Name = "cboRec"
        Me.cboRec.Size = New System.Drawing.Size(70, 26)
        Me.cboRec.TabIndex = 51
        '
        'chkAttending
        '
        Me.chkAttending.Enabled = False
        Me.chkAttending.Location = New System.Drawing.Point(640, 441)
        Me.chkAttending.Name = "chkAttending"
        Me.chkAttending.Size = New System.Drawing.Size(20, 20)
        Me.chkAttending.TabIndex = 52
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(490, 438)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(150, 25)
        Me.Label41.TabIndex = 53
        Me.Label41.Text = "Attending"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(740, 50)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(220, 25)
        Me.Label37.TabIndex = 54
        Me.Label37.Text = "Diet"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(740, 83)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 25)
        Me.Label39.TabIndex = 55
        Me.Label39.Text = "Vegetarian"
        '
        'cboVeget
        '
        Me.cboVeget.Items.AddRange(New Object() {"Y", "N"})
        Me.cboVeget.Location = New System.Drawing.Point(880, 80)
        Me.cboVeget.Name = "cboVeget"
        Me.cboVeget.Size = New System.Drawing.Size(70, 26)
        Me.cboVeget.TabIndex = 56
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(740, 115)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(130, 25)
        Me.Label38.TabIndex = 57
        Me.Label38.Text = "Vegan"
        '
        'cboVegan
        '
        Me.cboVegan.Items.AddRange(New Object() {"Y", "N"})
        Me.cboVegan.Location = New System.Drawing.Point(880, 112)
        Me.cboVegan.Name = "cboVegan"
        Me.cboVegan.Size = New System.Drawing.Size(70, 26)
        Me.cboVegan.TabIndex = 58
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(740, 147)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(220, 25)
        Me.Label40.TabIndex = 59
        Me.Label40.Text = "Other diet"
        '
        'txtOth
        '
        Me.txtOth.Location = New System.Drawing.Point(740, 174)
        Me.txtOth.Name = "txtOth"
        Me.txtOth.Size = New System.Drawing.Size(220, 26)
        Me.txtOth.TabIndex = 60
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources._1save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Location = New System.Drawing.Point(667, 500)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(150, 45)
        Me.btnSave.TabIndex = 61
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBack2
        '
        Me.btnBack2.Location = New System.Drawing.Point(823, 500)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(150, 45)
        Me.btnBack2.TabIndex = 62
        Me.btnBack2.Text = "Back"
        '
        'pnlGuestNotes
        '
        Me.pnlGuestNotes.Controls.Add(Me.btnMainMenu4)
        Me.pnlGuestNotes.Controls.Add(Me.Label30)
        Me.pnlGuestNotes.Controls.Add(Me.lblGuestNam)
        Me.pnlGuestNotes.Controls.Add(Me.txtNotes)
        Me.pnlGuestNotes.Controls.Add(Me.Label29)
        Me.pnlGuestNotes.Controls.Add(Me.btnPrintNotes)
        Me.pnlGuestNotes.Controls.Add(Me.btnSaveNotes)
        Me.pnlGuestNotes.Controls.Add(Me.btnBack3)
        Me.pnlGuestNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlGuestNotes.Name = "pnlGuestNotes"
        Me.pnlGuestNotes.Size = New System.Drawing.Size(979, 581)
        Me.pnlGuestNotes.TabIndex = 3
        Me.pnlGuestNotes.Visible = False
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
        Me.Label30.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(210, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(560, 40)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Guest Notes"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGuestNam
        '
        Me.lblGuestNam.Location = New System.Drawing.Point(137, 50)
        Me.lblGuestNam.Name = "lblGuestNam"
        Me.lblGuestNam.Size = New System.Drawing.Size(705, 30)
        Me.lblGuestNam.TabIndex = 2
        Me.lblGuestNam.Text = ""
        Me.lblGuestNam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(137, 90)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(705, 390)
        Me.txtNotes.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(19, 510)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(486, 25)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "Enter your Notes, and then click on Save"
        '
        'btnPrintNotes
        '
        Me.btnPrintNotes.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintNotes.Name = "btnPrintNotes"
        Me.btnPrintNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintNotes.TabIndex = 5
        Me.btnPrintNotes.Text = "Print"
        '
        'btnSaveNotes
        '
        Me.btnSaveNotes.Image = My.Resources.Resources._1save
        Me.btnSaveNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNotes.Location = New System.Drawing.Point(667, 500)
        Me.btnSaveNotes.Name = "btnSaveNotes"
        Me.btnSaveNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveNotes.TabIndex = 6
        Me.btnSaveNotes.Text = "Save"
        Me.btnSaveNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBack3
        '
        Me.btnBack3.Location = New System.Drawing.Point(823, 500)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(150, 45)
        Me.btnBack3.TabIndex = 7
        Me.btnBack3.Text = "Back"
        '
        'pnlExport
        '
        Me.pnlExport.Controls.Add(Me.btnMainMenu6)
        Me.pnlExport.Controls.Add(Me.Label26)
        Me.pnlExport.Controls.Add(Me.radExpAll)
        Me.pnlExport.Controls.Add(Me.Label24)
        Me.pnlExport.Controls.Add(Me.radExpNam)
        Me.pnlExport.Controls.Add(Me.Label23)
        Me.pnlExport.Controls.Add(Me.Label25)
        Me.pnlExport.Controls.Add(Me.btnExport)
        Me.pnlExport.Controls.Add(Me.btnBack5)
        Me.pnlExport.Location = New System.Drawing.Point(5, 90)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(979, 581)
        Me.pnlExport.TabIndex = 4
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
        Me.Label26.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(210, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(560, 40)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Export Guests"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radExpAll
        '
        Me.radExpAll.Checked = True
        Me.radExpAll.Location = New System.Drawing.Point(250, 150)
        Me.radExpAll.Name = "radExpAll"
        Me.radExpAll.Size = New System.Drawing.Size(20, 20)
        Me.radExpAll.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(275, 147)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(450, 25)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Export all guest information"
        '
        'radExpNam
        '
        Me.radExpNam.Location = New System.Drawing.Point(250, 190)
        Me.radExpNam.Name = "radExpNam"
        Me.radExpNam.Size = New System.Drawing.Size(20, 20)
        Me.radExpNam.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(275, 187)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(450, 25)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "Export names and addresses"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(19, 440)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(940, 50)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Please select the required option, then click on Export.  The file created can then be opened in Excel, or used in Word to create labels."
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(667, 500)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(150, 45)
        Me.btnExport.TabIndex = 7
        Me.btnExport.Text = "Export"
        '
        'btnBack5
        '
        Me.btnBack5.Location = New System.Drawing.Point(823, 500)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(150, 45)
        Me.btnBack5.TabIndex = 8
        Me.btnBack5.Text = "Back"
        '
        'pnlGuestReports
        '
        Me.pnlGuestReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlGuestReports.Controls.Add(Me.Label3)
        Me.pnlGuestReports.Controls.Add(Me.radGuests)
        Me.pnlGuestReports.Controls.Add(Me.Label5)
        Me.pnlGuestReports.Controls.Add(Me.radAtten)
        Me.pnlGuestReports.Controls.Add(Me.Label62)
        Me.pnlGuestReports.Controls.Add(Me.radHenlist)
        Me.pnlGuestReports.Controls.Add(Me.Label8)
        Me.pnlGuestReports.Controls.Add(Me.radStaglist)
        Me.pnlGuestReports.Controls.Add(Me.Label52)
        Me.pnlGuestReports.Controls.Add(Me.radReh)
        Me.pnlGuestReports.Controls.Add(Me.Label53)
        Me.pnlGuestReports.Controls.Add(Me.radRehDin)
        Me.pnlGuestReports.Controls.Add(Me.Label54)
        Me.pnlGuestReports.Controls.Add(Me.radCer)
        Me.pnlGuestReports.Controls.Add(Me.Label55)
        Me.pnlGuestReports.Controls.Add(Me.radBrek)
        Me.pnlGuestReports.Controls.Add(Me.Label59)
        Me.pnlGuestReports.Controls.Add(Me.radRec)
        Me.pnlGuestReports.Controls.Add(Me.Label60)
        Me.pnlGuestReports.Controls.Add(Me.radAccom)
        Me.pnlGuestReports.Controls.Add(Me.Label61)
        Me.pnlGuestReports.Controls.Add(Me.radRSVP)
        Me.pnlGuestReports.Controls.Add(Me.Label56)
        Me.pnlGuestReports.Controls.Add(Me.radVeg)
        Me.pnlGuestReports.Controls.Add(Me.Label57)
        Me.pnlGuestReports.Controls.Add(Me.radVegan)
        Me.pnlGuestReports.Controls.Add(Me.Label58)
        Me.pnlGuestReports.Controls.Add(Me.radAdult)
        Me.pnlGuestReports.Controls.Add(Me.Label63)
        Me.pnlGuestReports.Controls.Add(Me.radChild)
        Me.pnlGuestReports.Controls.Add(Me.Label64)
        Me.pnlGuestReports.Controls.Add(Me.radAllguestnotes)
        Me.pnlGuestReports.Controls.Add(Me.Label4)
        Me.pnlGuestReports.Controls.Add(Me.btnPrint)
        Me.pnlGuestReports.Controls.Add(Me.btnBack)
        Me.pnlGuestReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlGuestReports.Name = "pnlGuestReports"
        Me.pnlGuestReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlGuestReports.TabIndex = 5
        Me.pnlGuestReports.Visible = False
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
        Me.Label3.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(210, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(560, 40)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Guest Reports"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radGuests
        '
        Me.radGuests.Location = New System.Drawing.Point(150, 82)
        Me.radGuests.Name = "radGuests"
        Me.radGuests.Size = New System.Drawing.Size(20, 20)
        Me.radGuests.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(175, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 25)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "All guests"
        '
        'radAtten
        '
        Me.radAtten.Location = New System.Drawing.Point(150, 127)
        Me.radAtten.Name = "radAtten"
        Me.radAtten.Size = New System.Drawing.Size(20, 20)
        Me.radAtten.TabIndex = 4
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(175, 125)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(300, 25)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "Attending guests"
        '
        'radHenlist
        '
        Me.radHenlist.Location = New System.Drawing.Point(150, 172)
        Me.radHenlist.Name = "radHenlist"
        Me.radHenlist.Size = New System.Drawing.Size(20, 20)
        Me.radHenlist.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(175, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 25)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Hen night"
        '
        'radStaglist
        '
        Me.radStaglist.Location = New System.Drawing.Point(150, 217)
        Me.radStaglist.Name = "radStaglist"
        Me.radStaglist.Size = New System.Drawing.Size(20, 20)
        Me.radStaglist.TabIndex = 8
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(175, 215)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(300, 25)
        Me.Label52.TabIndex = 9
        Me.Label52.Text = "Stag night"
        '
        'radReh
        '
        Me.radReh.Location = New System.Drawing.Point(150, 262)
        Me.radReh.Name = "radReh"
        Me.radReh.Size = New System.Drawing.Size(20, 20)
        Me.radReh.TabIndex = 10
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(175, 260)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(300, 25)
        Me.Label53.TabIndex = 11
        Me.Label53.Text = "Rehearsal"
        '
        'radRehDin
        '
        Me.radRehDin.Location = New System.Drawing.Point(150, 307)
        Me.radRehDin.Name = "radRehDin"
        Me.radRehDin.Size = New System.Drawing.Size(20, 20)
        Me.radRehDin.TabIndex = 12
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(175, 305)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(300, 25)
        Me.Label54.TabIndex = 13
        Me.Label54.Text = "Rehearsal dinner"
        '
        'radCer
        '
        Me.radCer.Location = New System.Drawing.Point(150, 352)
        Me.radCer.Name = "radCer"
        Me.radCer.Size = New System.Drawing.Size(20, 20)
        Me.radCer.TabIndex = 14
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(175, 350)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(300, 25)
        Me.Label55.TabIndex = 15
        Me.Label55.Text = "Ceremony"
        '
        'radBrek
        '
        Me.radBrek.Location = New System.Drawing.Point(150, 397)
        Me.radBrek.Name = "radBrek"
        Me.radBrek.Size = New System.Drawing.Size(20, 20)
        Me.radBrek.TabIndex = 16
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(175, 395)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(300, 25)
        Me.Label59.TabIndex = 17
        Me.Label59.Text = "Wedding breakfast"
        '
        'radRec
        '
        Me.radRec.Location = New System.Drawing.Point(520, 82)
        Me.radRec.Name = "radRec"
        Me.radRec.Size = New System.Drawing.Size(20, 20)
        Me.radRec.TabIndex = 18
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(545, 80)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(300, 25)
        Me.Label60.TabIndex = 19
        Me.Label60.Text = "Reception"
        '
        'radAccom
        '
        Me.radAccom.Location = New System.Drawing.Point(520, 127)
        Me.radAccom.Name = "radAccom"
        Me.radAccom.Size = New System.Drawing.Size(20, 20)
        Me.radAccom.TabIndex = 20
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(545, 125)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(300, 25)
        Me.Label61.TabIndex = 21
        Me.Label61.Text = "Accommodation"
        '
        'radRSVP
        '
        Me.radRSVP.Location = New System.Drawing.Point(520, 172)
        Me.radRSVP.Name = "radRSVP"
        Me.radRSVP.Size = New System.Drawing.Size(20, 20)
        Me.radRSVP.TabIndex = 22
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(545, 170)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(300, 25)
        Me.Label56.TabIndex = 23
        Me.Label56.Text = "RSVPs pending"
        '
        'radVeg
        '
        Me.radVeg.Location = New System.Drawing.Point(520, 217)
        Me.radVeg.Name = "radVeg"
        Me.radVeg.Size = New System.Drawing.Size(20, 20)
        Me.radVeg.TabIndex = 24
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(545, 215)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(300, 25)
        Me.Label57.TabIndex = 25
        Me.Label57.Text = "Vegetarians"
        '
        'radVegan
        '
        Me.radVegan.Location = New System.Drawing.Point(520, 262)
        Me.radVegan.Name = "radVegan"
        Me.radVegan.Size = New System.Drawing.Size(20, 20)
        Me.radVegan.TabIndex = 26
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(545, 260)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(300, 25)
        Me.Label58.TabIndex = 27
        Me.Label58.Text = "Vegans"
        '
        'radAdult
        '
        Me.radAdult.Location = New System.Drawing.Point(520, 307)
        Me.radAdult.Name = "radAdult"
        Me.radAdult.Size = New System.Drawing.Size(20, 20)
        Me.radAdult.TabIndex = 28
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(545, 305)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(300, 25)
        Me.Label63.TabIndex = 29
        Me.Label63.Text = "Adults"
        '
        'radChild
        '
        Me.radChild.Location = New System.Drawing.Point(520, 352)
        Me.radChild.Name = "radChild"
        Me.radChild.Size = New System.Drawing.Size(20, 20)
        Me.radChild.TabIndex = 30
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(545, 350)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(300, 25)
        Me.Label64.TabIndex = 31
        Me.Label64.Text = "Children"
        '
        'radAllguestnotes
        '
        Me.radAllguestnotes.Location = New System.Drawing.Point(520, 397)
        Me.radAllguestnotes.Name = "radAllguestnotes"
        Me.radAllguestnotes.Size = New System.Drawing.Size(20, 20)
        Me.radAllguestnotes.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(545, 395)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 25)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "All guest notes"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(667, 500)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(150, 45)
        Me.btnPrint.TabIndex = 34
        Me.btnPrint.Text = "Print"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(823, 500)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 45)
        Me.btnBack.TabIndex = 35
        Me.btnBack.Text = "Back"
        '
        'pnlTableSetup
        '
        Me.pnlTableSetup.Controls.Add(Me.btnMainMenu5)
        Me.pnlTableSetup.Controls.Add(Me.Label45)
        Me.pnlTableSetup.Controls.Add(Me.Label48)
        Me.pnlTableSetup.Controls.Add(Me.txtNosTab)
        Me.pnlTableSetup.Controls.Add(Me.Label51)
        Me.pnlTableSetup.Controls.Add(Me.txtMaxTab)
        Me.pnlTableSetup.Controls.Add(Me.btnNext)
        Me.pnlTableSetup.Location = New System.Drawing.Point(5, 90)
        Me.pnlTableSetup.Name = "pnlTableSetup"
        Me.pnlTableSetup.Size = New System.Drawing.Size(979, 581)
        Me.pnlTableSetup.TabIndex = 6
        Me.pnlTableSetup.Visible = False
        '
        'btnMainMenu5
        '
        Me.btnMainMenu5.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu5.Name = "btnMainMenu5"
        Me.btnMainMenu5.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu5.TabIndex = 0
        Me.btnMainMenu5.Text = "Main Menu"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(210, 3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(560, 40)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Table Setup"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(250, 153)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(300, 25)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "Number of tables"
        '
        'txtNosTab
        '
        Me.txtNosTab.Location = New System.Drawing.Point(560, 150)
        Me.txtNosTab.Name = "txtNosTab"
        Me.txtNosTab.Size = New System.Drawing.Size(100, 26)
        Me.txtNosTab.TabIndex = 3
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(250, 193)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(300, 25)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "Maximum guests per table"
        '
        'txtMaxTab
        '
        Me.txtMaxTab.Location = New System.Drawing.Point(560, 190)
        Me.txtMaxTab.Name = "txtMaxTab"
        Me.txtMaxTab.Size = New System.Drawing.Size(100, 26)
        Me.txtMaxTab.TabIndex = 5
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(823, 500)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(150, 45)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "Next"
        '
        'pnlSeatingPlan
        '
        Me.pnlSeatingPlan.Controls.Add(Me.btnMainMenu7)
        Me.pnlSeatingPlan.Controls.Add(Me.Label46)
        Me.pnlSeatingPlan.Controls.Add(Me.grdSeatingPlan)
        Me.pnlSeatingPlan.Controls.Add(Me.lblNosTables)
        Me.pnlSeatingPlan.Controls.Add(Me.lblGuestsPerTable)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTopTbl)
        Me.pnlSeatingPlan.Controls.Add(Me.lblUnseatedGuests)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl1)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl2)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl3)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl4)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl5)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl6)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl7)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl8)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl9)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl10)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl11)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl12)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl13)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl14)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl15)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl16)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl17)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl18)
        Me.pnlSeatingPlan.Controls.Add(Me.lblTbl19)
        Me.pnlSeatingPlan.Controls.Add(Me.btnTableSetup)
        Me.pnlSeatingPlan.Controls.Add(Me.btnSeatNotes)
        Me.pnlSeatingPlan.Controls.Add(Me.btnSeatReports)
        Me.pnlSeatingPlan.Controls.Add(Me.btnSaveSeatingPlan)
        Me.pnlSeatingPlan.Controls.Add(Me.btnBack4)
        Me.pnlSeatingPlan.Location = New System.Drawing.Point(5, 90)
        Me.pnlSeatingPlan.Name = "pnlSeatingPlan"
        Me.pnlSeatingPlan.Size = New System.Drawing.Size(979, 581)
        Me.pnlSeatingPlan.TabIndex = 7
        '
        'btnMainMenu7
        '
        Me.btnMainMenu7.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu7.Name = "btnMainMenu7"
        Me.btnMainMenu7.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu7.TabIndex = 0
        Me.btnMainMenu7.Text = "Main Menu"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(210, 3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(560, 40)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Seating Plan"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdSeatingPlan
        '
        Me.grdSeatingPlan.AllowUserToAddRows = False
        Me.grdSeatingPlan.AllowUserToDeleteRows = False
        Me.grdSeatingPlan.Location = New System.Drawing.Point(19, 50)
        Me.grdSeatingPlan.MultiSelect = False
        Me.grdSeatingPlan.Name = "grdSeatingPlan"
        Me.grdSeatingPlan.Size = New System.Drawing.Size(940, 290)
        Me.grdSeatingPlan.TabIndex = 2
        '
        'lblNosTables
        '
        Me.lblNosTables.Location = New System.Drawing.Point(19, 345)
        Me.lblNosTables.Name = "lblNosTables"
        Me.lblNosTables.Size = New System.Drawing.Size(230, 22)
        Me.lblNosTables.TabIndex = 3
        Me.lblNosTables.Text = "Number of tables: "
        '
        'lblGuestsPerTable
        '
        Me.lblGuestsPerTable.Location = New System.Drawing.Point(254, 345)
        Me.lblGuestsPerTable.Name = "lblGuestsPerTable"
        Me.lblGuestsPerTable.Size = New System.Drawing.Size(230, 22)
        Me.lblGuestsPerTable.TabIndex = 4
        Me.lblGuestsPerTable.Text = "Maximum guests per table: "
        '
        'lblTopTbl
        '
        Me.lblTopTbl.Location = New System.Drawing.Point(489, 345)
        Me.lblTopTbl.Name = "lblTopTbl"
        Me.lblTopTbl.Size = New System.Drawing.Size(230, 22)
        Me.lblTopTbl.TabIndex = 5
        Me.lblTopTbl.Text = ""
        '
        'lblUnseatedGuests
        '
        Me.lblUnseatedGuests.Location = New System.Drawing.Point(724, 345)
        Me.lblUnseatedGuests.Name = "lblUnseatedGuests"
        Me.lblUnseatedGuests.Size = New System.Drawing.Size(230, 22)
        Me.lblUnseatedGuests.TabIndex = 6
        Me.lblUnseatedGuests.Text = ""
        '
        'lblTbl1
        '
        Me.lblTbl1.Location = New System.Drawing.Point(19, 370)
        Me.lblTbl1.Name = "lblTbl1"
        Me.lblTbl1.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl1.TabIndex = 7
        Me.lblTbl1.Text = ""
        '
        'lblTbl2
        '
        Me.lblTbl2.Location = New System.Drawing.Point(254, 370)
        Me.lblTbl2.Name = "lblTbl2"
        Me.lblTbl2.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl2.TabIndex = 8
        Me.lblTbl2.Text = ""
        '
        'lblTbl3
        '
        Me.lblTbl3.Location = New System.Drawing.Point(489, 370)
        Me.lblTbl3.Name = "lblTbl3"
        Me.lblTbl3.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl3.TabIndex = 9
        Me.lblTbl3.Text = ""
        '
        'lblTbl4
        '
        Me.lblTbl4.Location = New System.Drawing.Point(724, 370)
        Me.lblTbl4.Name = "lblTbl4"
        Me.lblTbl4.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl4.TabIndex = 10
        Me.lblTbl4.Text = ""
        '
        'lblTbl5
        '
        Me.lblTbl5.Location = New System.Drawing.Point(19, 394)
        Me.lblTbl5.Name = "lblTbl5"
        Me.lblTbl5.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl5.TabIndex = 11
        Me.lblTbl5.Text = ""
        '
        'lblTbl6
        '
        Me.lblTbl6.Location = New System.Drawing.Point(254, 394)
        Me.lblTbl6.Name = "lblTbl6"
        Me.lblTbl6.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl6.TabIndex = 12
        Me.lblTbl6.Text = ""
        '
        'lblTbl7
        '
        Me.lblTbl7.Location = New System.Drawing.Point(489, 394)
        Me.lblTbl7.Name = "lblTbl7"
        Me.lblTbl7.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl7.TabIndex = 13
        Me.lblTbl7.Text = ""
        '
        'lblTbl8
        '
        Me.lblTbl8.Location = New System.Drawing.Point(724, 394)
        Me.lblTbl8.Name = "lblTbl8"
        Me.lblTbl8.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl8.TabIndex = 14
        Me.lblTbl8.Text = ""
        '
        'lblTbl9
        '
        Me.lblTbl9.Location = New System.Drawing.Point(19, 418)
        Me.lblTbl9.Name = "lblTbl9"
        Me.lblTbl9.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl9.TabIndex = 15
        Me.lblTbl9.Text = ""
        '
        'lblTbl10
        '
        Me.lblTbl10.Location = New System.Drawing.Point(254, 418)
        Me.lblTbl10.Name = "lblTbl10"
        Me.lblTbl10.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl10.TabIndex = 16
        Me.lblTbl10.Text = ""
        '
        'lblTbl11
        '
        Me.lblTbl11.Location = New System.Drawing.Point(489, 418)
        Me.lblTbl11.Name = "lblTbl11"
        Me.lblTbl11.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl11.TabIndex = 17
        Me.lblTbl11.Text = ""
        '
        'lblTbl12
        '
        Me.lblTbl12.Location = New System.Drawing.Point(724, 418)
        Me.lblTbl12.Name = "lblTbl12"
        Me.lblTbl12.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl12.TabIndex = 18
        Me.lblTbl12.Text = ""
        '
        'lblTbl13
        '
        Me.lblTbl13.Location = New System.Drawing.Point(19, 442)
        Me.lblTbl13.Name = "lblTbl13"
        Me.lblTbl13.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl13.TabIndex = 19
        Me.lblTbl13.Text = ""
        '
        'lblTbl14
        '
        Me.lblTbl14.Location = New System.Drawing.Point(254, 442)
        Me.lblTbl14.Name = "lblTbl14"
        Me.lblTbl14.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl14.TabIndex = 20
        Me.lblTbl14.Text = ""
        '
        'lblTbl15
        '
        Me.lblTbl15.Location = New System.Drawing.Point(489, 442)
        Me.lblTbl15.Name = "lblTbl15"
        Me.lblTbl15.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl15.TabIndex = 21
        Me.lblTbl15.Text = ""
        '
        'lblTbl16
        '
        Me.lblTbl16.Location = New System.Drawing.Point(724, 442)
        Me.lblTbl16.Name = "lblTbl16"
        Me.lblTbl16.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl16.TabIndex = 22
        Me.lblTbl16.Text = ""
        '
        'lblTbl17
        '
        Me.lblTbl17.Location = New System.Drawing.Point(19, 466)
        Me.lblTbl17.Name = "lblTbl17"
        Me.lblTbl17.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl17.TabIndex = 23
        Me.lblTbl17.Text = ""
        '
        'lblTbl18
        '
        Me.lblTbl18.Location = New System.Drawing.Point(254, 466)
        Me.lblTbl18.Name = "lblTbl18"
        Me.lblTbl18.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl18.TabIndex = 24
        Me.lblTbl18.Text = ""
        '
        'lblTbl19
        '
        Me.lblTbl19.Location = New System.Drawing.Point(489, 466)
        Me.lblTbl19.Name = "lblTbl19"
        Me.lblTbl19.Size = New System.Drawing.Size(230, 22)
        Me.lblTbl19.TabIndex = 25
        Me.lblTbl19.Text = ""
        '
        'btnTableSetup
        '
        Me.btnTableSetup.Location = New System.Drawing.Point(199, 500)
        Me.btnTableSetup.Name = "btnTableSetup"
        Me.btnTableSetup.Size = New System.Drawing.Size(150, 45)
        Me.btnTableSetup.TabIndex = 26
        Me.btnTableSetup.Text = "Table Setup"
        '
        'btnSeatNotes
        '
        Me.btnSeatNotes.Location = New System.Drawing.Point(355, 500)
        Me.btnSeatNotes.Name = "btnSeatNotes"
        Me.btnSeatNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnSeatNotes.TabIndex = 27
        Me.btnSeatNotes.Text = "Notes"
        '
        'btnSeatReports
        '
        Me.btnSeatReports.Location = New System.Drawing.Point(511, 500)
        Me.btnSeatReports.Name = "btnSeatReports"
        Me.btnSeatReports.Size = New System.Drawing.Size(150, 45)
        Me.btnSeatReports.TabIndex = 28
        Me.btnSeatReports.Text = "Reports"
        '
        'btnSaveSeatingPlan
        '
        Me.btnSaveSeatingPlan.Image = My.Resources.Resources._1save
        Me.btnSaveSeatingPlan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveSeatingPlan.Location = New System.Drawing.Point(667, 500)
        Me.btnSaveSeatingPlan.Name = "btnSaveSeatingPlan"
        Me.btnSaveSeatingPlan.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveSeatingPlan.TabIndex = 29
        Me.btnSaveSeatingPlan.Text = "Save"
        Me.btnSaveSeatingPlan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBack4
        '
        Me.btnBack4.Location = New System.Drawing.Point(823, 500)
        Me.btnBack4.Name = "btnBack4"
        Me.btnBack4.Size = New System.Drawing.Size(150, 45)
        Me.btnBack4.TabIndex = 30
        Me.btnBack4.Text = "Back"
        '
        'pnlSeatingPlanNotes
        '
        Me.pnlSeatingPlanNotes.Controls.Add(Me.btnMainMenu8)
        Me.pnlSeatingPlanNotes.Controls.Add(Me.Label49)
        Me.pnlSeatingPlanNotes.Controls.Add(Me.txtSeatPlanNotes)
        Me.pnlSeatingPlanNotes.Controls.Add(Me.Label50)
        Me.pnlSeatingPlanNotes.Controls.Add(Me.btnPrintSeatNotes)
        Me.pnlSeatingPlanNotes.Controls.Add(Me.btnSaveSeatNotes)
        Me.pnlSeatingPlanNotes.Controls.Add(Me.btnBack6)
        Me.pnlSeatingPlanNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlSeatingPlanNotes.Name = "pnlSeatingPlanNotes"
        Me.pnlSeatingPlanNotes.Size = New System.Drawing.Size(979, 581)
        Me.pnlSeatingPlanNotes.TabIndex = 8
        Me.pnlSeatingPlanNotes.Visible = False
        '
        'btnMainMenu8
        '
        Me.btnMainMenu8.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu8.Name = "btnMainMenu8"
        Me.btnMainMenu8.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu8.TabIndex = 0
        Me.btnMainMenu8.Text = "Main Menu"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(210, 3)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(560, 40)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Seating Plan Notes"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSeatPlanNotes
        '
        Me.txtSeatPlanNotes.Location = New System.Drawing.Point(137, 60)
        Me.txtSeatPlanNotes.Multiline = True
        Me.txtSeatPlanNotes.Name = "txtSeatPlanNotes"
        Me.txtSeatPlanNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSeatPlanNotes.Size = New System.Drawing.Size(705, 420)
        Me.txtSeatPlanNotes.TabIndex = 2
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(19, 510)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(486, 25)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Enter your Notes, and then click on Save"
        '
        'btnPrintSeatNotes
        '
        Me.btnPrintSeatNotes.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintSeatNotes.Name = "btnPrintSeatNotes"
        Me.btnPrintSeatNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintSeatNotes.TabIndex = 4
        Me.btnPrintSeatNotes.Text = "Print"
        '
        'btnSaveSeatNotes
        '
        Me.btnSaveSeatNotes.Image = My.Resources.Resources._1save
        Me.btnSaveSeatNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveSeatNotes.Location = New System.Drawing.Point(667, 500)
        Me.btnSaveSeatNotes.Name = "btnSaveSeatNotes"
        Me.btnSaveSeatNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveSeatNotes.TabIndex = 5
        Me.btnSaveSeatNotes.Text = "Save"
        Me.btnSaveSeatNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBack6
        '
        Me.btnBack6.Location = New System.Drawing.Point(823, 500)
        Me.btnBack6.Name = "btnBack6"
        Me.btnBack6.Size = New System.Drawing.Size(150, 45)
        Me.btnBack6.TabIndex = 6
        Me.btnBack6.Text = "Back"
        '
        'pnlSeatingPlanReports
        '
        Me.pnlSeatingPlanReports.Controls.Add(Me.btnMainMenu9)
        Me.pnlSeatingPlanReports.Controls.Add(Me.Label47)
        Me.pnlSeatingPlanReports.Controls.Add(Me.radSeat)
        Me.pnlSeatingPlanReports.Controls.Add(Me.Label42)
        Me.pnlSeatingPlanReports.Controls.Add(Me.radUnseat)
        Me.pnlSeatingPlanReports.Controls.Add(Me.Label43)
        Me.pnlSeatingPlanReports.Controls.Add(Me.radTable)
        Me.pnlSeatingPlanReports.Controls.Add(Me.Label44)
        Me.pnlSeatingPlanReports.Controls.Add(Me.Label65)
        Me.pnlSeatingPlanReports.Controls.Add(Me.cboTable)
        Me.pnlSeatingPlanReports.Controls.Add(Me.btnPrintSeatPlan)
        Me.pnlSeatingPlanReports.Controls.Add(Me.btnBack9)
        Me.pnlSeatingPlanReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlSeatingPlanReports.Name = "pnlSeatingPlanReports"
        Me.pnlSeatingPlanReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlSeatingPlanReports.TabIndex = 9
        Me.pnlSeatingPlanReports.Visible = False
        '
        'btnMainMenu9
        '
        Me.btnMainMenu9.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu9.Name = "btnMainMenu9"
        Me.btnMainMenu9.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu9.TabIndex = 0
        Me.btnMainMenu9.Text = "Main Menu"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(210, 3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(560, 40)
        Me.Label47.TabIndex = 1
        Me.Label47.Text = "Seating Plan Reports"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radSeat
        '
        Me.radSeat.Location = New System.Drawing.Point(300, 123)
        Me.radSeat.Name = "radSeat"
        Me.radSeat.Size = New System.Drawing.Size(20, 20)
        Me.radSeat.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(325, 120)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(300, 25)
        Me.Label42.TabIndex = 3
        Me.Label42.Text = "Seating plan"
        '
        'radUnseat
        '
        Me.radUnseat.Location = New System.Drawing.Point(300, 163)
        Me.radUnseat.Name = "radUnseat"
        Me.radUnseat.Size = New System.Drawing.Size(20, 20)
        Me.radUnseat.TabIndex = 4
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(325, 160)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(300, 25)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "Unseated guests"
        '
        'radTable
        '
        Me.radTable.Location = New System.Drawing.Point(300, 203)
        Me.radTable.Name = "radTable"
        Me.radTable.Size = New System.Drawing.Size(20, 20)
        Me.radTable.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(325, 200)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(300, 25)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "Guests at one table"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(325, 243)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(70, 25)
        Me.Label65.TabIndex = 8
        Me.Label65.Text = "Table"
        '
        'cboTable
        '
        Me.cboTable.Location = New System.Drawing.Point(400, 240)
        Me.cboTable.Name = "cboTable"
        Me.cboTable.Size = New System.Drawing.Size(150, 26)
        Me.cboTable.TabIndex = 9
        '
        'btnPrintSeatPlan
        '
        Me.btnPrintSeatPlan.Location = New System.Drawing.Point(667, 500)
        Me.btnPrintSeatPlan.Name = "btnPrintSeatPlan"
        Me.btnPrintSeatPlan.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintSeatPlan.TabIndex = 10
        Me.btnPrintSeatPlan.Text = "Print"
        '
        'btnBack9
        '
        Me.btnBack9.Location = New System.Drawing.Point(823, 500)
        Me.btnBack9.Name = "btnBack9"
        Me.btnBack9.Size = New System.Drawing.Size(150, 45)
        Me.btnBack9.TabIndex = 11
        Me.btnBack9.Text = "Back"
        '
        'frmGuests
        '
        Me.ClientSize = New System.Drawing.Size(989, 676)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlGuests)
        Me.Controls.Add(Me.pnlGuestMnt)
        Me.Controls.Add(Me.pnlGuestNotes)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.pnlGuestReports)
        Me.Controls.Add(Me.pnlTableSetup)
        Me.Controls.Add(Me.pnlSeatingPlan)
        Me.Controls.Add(Me.pnlSeatingPlanNotes)
        Me.Controls.Add(Me.pnlSeatingPlanReports)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGuests"
        Me.Text = "Confetti and Cake Professional - Guests"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGuests.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGuestMnt.ResumeLayout(False)
        Me.pnlGuestNotes.ResumeLayout(False)
        Me.pnlExport.ResumeLayout(False)
        Me.pnlGuestReports.ResumeLayout(False)
        Me.pnlTableSetup.ResumeLayout(False)
        Me.pnlSeatingPlan.ResumeLayout(False)
        CType(Me.grdSeatingPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeatingPlanNotes.ResumeLayout(False)
        Me.pnlSeatingPlanReports.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
