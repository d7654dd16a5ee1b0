Partial Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSupplierDirectory))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.btnMainMenu2 = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnMainMenu = New System.Windows.Forms.Button
        Me.btnExp = New System.Windows.Forms.Button
        Me.btnAttFil = New System.Windows.Forms.Button
        Me.btnNot = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnEdi = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnBack2 = New System.Windows.Forms.Button
        Me.txtSupAdd = New System.Windows.Forms.TextBox
        Me.txtSupNam = New System.Windows.Forms.TextBox
        Me.txtSupPcd = New System.Windows.Forms.TextBox
        Me.txtSupTel = New System.Windows.Forms.TextBox
        Me.txtSupFax = New System.Windows.Forms.TextBox
        Me.txtSupMail = New System.Windows.Forms.TextBox
        Me.txtSupWeb = New System.Windows.Forms.TextBox
        Me.txtSupAddCon = New System.Windows.Forms.TextBox
        Me.txtSupCon = New System.Windows.Forms.TextBox
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.btnMainMenu3 = New System.Windows.Forms.Button
        Me.btnMainMenu4 = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.btnPrintNotes = New System.Windows.Forms.Button
        Me.btnEmail = New System.Windows.Forms.Button
        Me.btnWebsite = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnGoogleMap = New System.Windows.Forms.Button
        Me.btnMainMenu5 = New System.Windows.Forms.Button
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.txtDocDes = New System.Windows.Forms.TextBox
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.btnSaveDoc = New System.Windows.Forms.Button
        Me.btnDeleteDoc = New System.Windows.Forms.Button
        Me.btnViewDoc = New System.Windows.Forms.Button
        Me.btnBack5 = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnMainMenu6 = New System.Windows.Forms.Button
        Me.pnlSupplierReports = New System.Windows.Forms.Panel
        Me.radSupNotes = New System.Windows.Forms.RadioButton
        Me.radSup = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlSuppliers = New System.Windows.Forms.Panel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblSearch = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.btnPrintTheseSup = New System.Windows.Forms.Button
        Me.cboCategory3 = New System.Windows.Forms.ComboBox
        Me.optCatSup = New System.Windows.Forms.RadioButton
        Me.optAllSup = New System.Windows.Forms.RadioButton
        Me.btnEstimate = New System.Windows.Forms.Button
        Me.btnCategory = New System.Windows.Forms.Button
        Me.btnCopyToClientDB = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblSuppliers = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.pnlSupMnt = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSupRat = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSupAvgCos = New System.Windows.Forms.TextBox
        Me.btnPrintSup = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlSupplierNotes = New System.Windows.Forms.Panel
        Me.lblSupNam = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnSaveNotes = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.pnlAttach = New System.Windows.Forms.Panel
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.grdDocs = New System.Windows.Forms.DataGridView
        Me.lblSupNam2 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.pnlExport = New System.Windows.Forms.Panel
        Me.radExpAll = New System.Windows.Forms.RadioButton
        Me.radExpNam = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlCatMnt = New System.Windows.Forms.Panel
        Me.txtCatMnt = New System.Windows.Forms.TextBox
        Me.btnMainMenu7 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.btnBackCat = New System.Windows.Forms.Button
        Me.btnAddCat = New System.Windows.Forms.Button
        Me.btnSavCat = New System.Windows.Forms.Button
        Me.pnlCopySup = New System.Windows.Forms.Panel
        Me.btnCopySup = New System.Windows.Forms.Button
        Me.grdClients = New System.Windows.Forms.DataGridView
        Me.btnBack6 = New System.Windows.Forms.Button
        Me.grdSuppliers = New System.Windows.Forms.DataGridView
        Me.btnMainMenu8 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.pnlSupEst = New System.Windows.Forms.Panel
        Me.lblAndInv = New System.Windows.Forms.Label
        Me.datInvToDat = New System.Windows.Forms.DateTimePicker
        Me.datInvFromDat = New System.Windows.Forms.DateTimePicker
        Me.optDatInv = New System.Windows.Forms.RadioButton
        Me.optAllInv = New System.Windows.Forms.RadioButton
        Me.btnBack7 = New System.Windows.Forms.Button
        Me.btnDelEst = New System.Windows.Forms.Button
        Me.btnEdiEst = New System.Windows.Forms.Button
        Me.btnAddEst = New System.Windows.Forms.Button
        Me.grdSupEst = New System.Windows.Forms.DataGridView
        Me.btnEstRep = New System.Windows.Forms.Button
        Me.btnMainMeun9 = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.pnlEstReports = New System.Windows.Forms.Panel
        Me.radAllEst = New System.Windows.Forms.RadioButton
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.btnBack8 = New System.Windows.Forms.Button
        Me.btnPrintEst = New System.Windows.Forms.Button
        Me.btnMainMenu10 = New System.Windows.Forms.Button
        Me.pnlEstMnt = New System.Windows.Forms.Panel
        Me.datEstDat = New System.Windows.Forms.DateTimePicker
        Me.Label37 = New System.Windows.Forms.Label
        Me.Supplier = New System.Windows.Forms.Label
        Me.cboSupNam = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtEstVal = New System.Windows.Forms.TextBox
        Me.btnMainMenu11 = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.cboCategory2 = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtEstNotes = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnBack9 = New System.Windows.Forms.Button
        Me.btnSavEst = New System.Windows.Forms.Button
        Me.btnPrintCurEst = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSupplierReports.SuspendLayout()
        Me.pnlSuppliers.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSupMnt.SuspendLayout()
        Me.pnlSupplierNotes.SuspendLayout()
        Me.pnlAttach.SuspendLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExport.SuspendLayout()
        Me.pnlCatMnt.SuspendLayout()
        Me.pnlCopySup.SuspendLayout()
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSupEst.SuspendLayout()
        CType(Me.grdSupEst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEstReports.SuspendLayout()
        Me.pnlEstMnt.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.picBoxHELP)
        Me.Panel1.Controls.Add(Me.lblBrideGroom)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(984, 80)
        Me.Panel1.TabIndex = 26
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.PROlogotr
        Me.PictureBox1.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(249, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'picBoxHELP
        '
        Me.picBoxHELP.Image = My.Resources.Resources.helpicon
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
        Me.lblBrideGroom.TabIndex = 28
        Me.lblBrideGroom.Text = "lblBrideGroom"
        Me.lblBrideGroom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnMainMenu2
        '
        Me.btnMainMenu2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu2.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu2.Name = "btnMainMenu2"
        Me.btnMainMenu2.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu2.TabIndex = 47
        Me.btnMainMenu2.Text = "Main Menu"
        Me.btnMainMenu2.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(667, 500)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(150, 50)
        Me.btnPrint.TabIndex = 48
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Location = New System.Drawing.Point(823, 500)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 49
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnReports
        '
        Me.btnReports.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReports.Location = New System.Drawing.Point(3, 30)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(200, 25)
        Me.btnReports.TabIndex = 55
        Me.btnReports.Text = "Reports"
        Me.btnReports.UseVisualStyleBackColor = True
        '
        'btnMainMenu
        '
        Me.btnMainMenu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu.Name = "btnMainMenu"
        Me.btnMainMenu.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu.TabIndex = 54
        Me.btnMainMenu.Text = "Main Menu"
        Me.btnMainMenu.UseVisualStyleBackColor = True
        '
        'btnExp
        '
        Me.btnExp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExp.Location = New System.Drawing.Point(3, 57)
        Me.btnExp.Name = "btnExp"
        Me.btnExp.Size = New System.Drawing.Size(200, 25)
        Me.btnExp.TabIndex = 59
        Me.btnExp.Text = "Export"
        Me.btnExp.UseVisualStyleBackColor = True
        '
        'btnAttFil
        '
        Me.btnAttFil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttFil.Location = New System.Drawing.Point(3, 84)
        Me.btnAttFil.Name = "btnAttFil"
        Me.btnAttFil.Size = New System.Drawing.Size(200, 25)
        Me.btnAttFil.TabIndex = 60
        Me.btnAttFil.Text = "Attached Files"
        Me.btnAttFil.UseVisualStyleBackColor = True
        '
        'btnNot
        '
        Me.btnNot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNot.Location = New System.Drawing.Point(773, 111)
        Me.btnNot.Name = "btnNot"
        Me.btnNot.Size = New System.Drawing.Size(200, 25)
        Me.btnNot.TabIndex = 64
        Me.btnNot.Text = "Notes"
        Me.btnNot.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Location = New System.Drawing.Point(773, 57)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(200, 25)
        Me.btnDel.TabIndex = 63
        Me.btnDel.Text = "Delete Supplier"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnEdi
        '
        Me.btnEdi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdi.Location = New System.Drawing.Point(773, 30)
        Me.btnEdi.Name = "btnEdi"
        Me.btnEdi.Size = New System.Drawing.Size(200, 25)
        Me.btnEdi.TabIndex = 62
        Me.btnEdi.Text = "Edit Supplier"
        Me.btnEdi.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(773, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(200, 25)
        Me.btnAdd.TabIndex = 61
        Me.btnAdd.Text = "Add Supplier"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnBack2
        '
        Me.btnBack2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.Location = New System.Drawing.Point(823, 500)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(150, 45)
        Me.btnBack2.TabIndex = 53
        Me.btnBack2.Text = "Back"
        Me.btnBack2.UseVisualStyleBackColor = True
        '
        'txtSupAdd
        '
        Me.txtSupAdd.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupAdd.Location = New System.Drawing.Point(189, 201)
        Me.txtSupAdd.MaxLength = 200
        Me.txtSupAdd.Multiline = True
        Me.txtSupAdd.Name = "txtSupAdd"
        Me.txtSupAdd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSupAdd.Size = New System.Drawing.Size(301, 106)
        Me.txtSupAdd.TabIndex = 3
        '
        'txtSupNam
        '
        Me.txtSupNam.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupNam.Location = New System.Drawing.Point(189, 163)
        Me.txtSupNam.MaxLength = 100
        Me.txtSupNam.Name = "txtSupNam"
        Me.txtSupNam.Size = New System.Drawing.Size(301, 29)
        Me.txtSupNam.TabIndex = 2
        '
        'txtSupPcd
        '
        Me.txtSupPcd.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupPcd.Location = New System.Drawing.Point(189, 313)
        Me.txtSupPcd.MaxLength = 10
        Me.txtSupPcd.Name = "txtSupPcd"
        Me.txtSupPcd.Size = New System.Drawing.Size(301, 29)
        Me.txtSupPcd.TabIndex = 4
        '
        'txtSupTel
        '
        Me.txtSupTel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupTel.Location = New System.Drawing.Point(189, 351)
        Me.txtSupTel.MaxLength = 20
        Me.txtSupTel.Name = "txtSupTel"
        Me.txtSupTel.Size = New System.Drawing.Size(301, 29)
        Me.txtSupTel.TabIndex = 5
        '
        'txtSupFax
        '
        Me.txtSupFax.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupFax.Location = New System.Drawing.Point(656, 278)
        Me.txtSupFax.MaxLength = 20
        Me.txtSupFax.Name = "txtSupFax"
        Me.txtSupFax.Size = New System.Drawing.Size(301, 29)
        Me.txtSupFax.TabIndex = 8
        '
        'txtSupMail
        '
        Me.txtSupMail.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupMail.Location = New System.Drawing.Point(189, 389)
        Me.txtSupMail.MaxLength = 100
        Me.txtSupMail.Name = "txtSupMail"
        Me.txtSupMail.Size = New System.Drawing.Size(301, 29)
        Me.txtSupMail.TabIndex = 6
        '
        'txtSupWeb
        '
        Me.txtSupWeb.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupWeb.Location = New System.Drawing.Point(656, 313)
        Me.txtSupWeb.MaxLength = 100
        Me.txtSupWeb.Name = "txtSupWeb"
        Me.txtSupWeb.Size = New System.Drawing.Size(301, 29)
        Me.txtSupWeb.TabIndex = 9
        '
        'txtSupAddCon
        '
        Me.txtSupAddCon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupAddCon.Location = New System.Drawing.Point(656, 351)
        Me.txtSupAddCon.MaxLength = 100
        Me.txtSupAddCon.Name = "txtSupAddCon"
        Me.txtSupAddCon.Size = New System.Drawing.Size(301, 29)
        Me.txtSupAddCon.TabIndex = 10
        '
        'txtSupCon
        '
        Me.txtSupCon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupCon.Location = New System.Drawing.Point(189, 427)
        Me.txtSupCon.MaxLength = 100
        Me.txtSupCon.Name = "txtSupCon"
        Me.txtSupCon.Size = New System.Drawing.Size(301, 29)
        Me.txtSupCon.TabIndex = 7
        '
        'cboCategory
        '
        Me.cboCategory.BackColor = System.Drawing.SystemColors.Window
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(189, 125)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(440, 30)
        Me.cboCategory.TabIndex = 1
        '
        'btnMainMenu3
        '
        Me.btnMainMenu3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu3.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu3.Name = "btnMainMenu3"
        Me.btnMainMenu3.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu3.TabIndex = 87
        Me.btnMainMenu3.Text = "Main Menu"
        Me.btnMainMenu3.UseVisualStyleBackColor = True
        '
        'btnMainMenu4
        '
        Me.btnMainMenu4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu4.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu4.Name = "btnMainMenu4"
        Me.btnMainMenu4.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu4.TabIndex = 87
        Me.btnMainMenu4.Text = "Main Menu"
        Me.btnMainMenu4.UseVisualStyleBackColor = True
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
        'btnBack3
        '
        Me.btnBack3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack3.Location = New System.Drawing.Point(823, 500)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(150, 45)
        Me.btnBack3.TabIndex = 53
        Me.btnBack3.Text = "Back"
        Me.btnBack3.UseVisualStyleBackColor = True
        '
        'btnPrintNotes
        '
        Me.btnPrintNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintNotes.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintNotes.Name = "btnPrintNotes"
        Me.btnPrintNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintNotes.TabIndex = 88
        Me.btnPrintNotes.Text = "Print"
        Me.btnPrintNotes.UseVisualStyleBackColor = True
        '
        'btnEmail
        '
        Me.btnEmail.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.Location = New System.Drawing.Point(19, 476)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(166, 31)
        Me.btnEmail.TabIndex = 67
        Me.btnEmail.Text = "Email supplier"
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'btnWebsite
        '
        Me.btnWebsite.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWebsite.Location = New System.Drawing.Point(212, 476)
        Me.btnWebsite.Name = "btnWebsite"
        Me.btnWebsite.Size = New System.Drawing.Size(166, 31)
        Me.btnWebsite.TabIndex = 68
        Me.btnWebsite.Text = "Visit supplier website"
        Me.btnWebsite.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(405, 476)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(166, 31)
        Me.btnCopy.TabIndex = 69
        Me.btnCopy.Text = "Copy to clipboard"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnGoogleMap
        '
        Me.btnGoogleMap.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGoogleMap.Location = New System.Drawing.Point(598, 476)
        Me.btnGoogleMap.Name = "btnGoogleMap"
        Me.btnGoogleMap.Size = New System.Drawing.Size(166, 31)
        Me.btnGoogleMap.TabIndex = 70
        Me.btnGoogleMap.Text = "View Google map"
        Me.btnGoogleMap.UseVisualStyleBackColor = True
        '
        'btnMainMenu5
        '
        Me.btnMainMenu5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu5.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu5.Name = "btnMainMenu5"
        Me.btnMainMenu5.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu5.TabIndex = 87
        Me.btnMainMenu5.Text = "Main Menu"
        Me.btnMainMenu5.UseVisualStyleBackColor = True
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
        'txtFilePath
        '
        Me.txtFilePath.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilePath.Location = New System.Drawing.Point(176, 125)
        Me.txtFilePath.MaxLength = 100
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(745, 32)
        Me.txtFilePath.TabIndex = 93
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
        'btnBack5
        '
        Me.btnBack5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack5.Location = New System.Drawing.Point(823, 512)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(150, 50)
        Me.btnBack5.TabIndex = 49
        Me.btnBack5.Text = "Back"
        Me.btnBack5.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(667, 512)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(150, 50)
        Me.btnExport.TabIndex = 48
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnMainMenu6
        '
        Me.btnMainMenu6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu6.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu6.Name = "btnMainMenu6"
        Me.btnMainMenu6.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu6.TabIndex = 47
        Me.btnMainMenu6.Text = "Main Menu"
        Me.btnMainMenu6.UseVisualStyleBackColor = True
        '
        'pnlSupplierReports
        '
        Me.pnlSupplierReports.AutoSize = True
        Me.pnlSupplierReports.Controls.Add(Me.radSupNotes)
        Me.pnlSupplierReports.Controls.Add(Me.radSup)
        Me.pnlSupplierReports.Controls.Add(Me.Label8)
        Me.pnlSupplierReports.Controls.Add(Me.Label5)
        Me.pnlSupplierReports.Controls.Add(Me.Label3)
        Me.pnlSupplierReports.Controls.Add(Me.btnBack)
        Me.pnlSupplierReports.Controls.Add(Me.btnPrint)
        Me.pnlSupplierReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlSupplierReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlSupplierReports.Name = "pnlSupplierReports"
        Me.pnlSupplierReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlSupplierReports.TabIndex = 50
        Me.pnlSupplierReports.Visible = False
        '
        'radSupNotes
        '
        Me.radSupNotes.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSupNotes.Location = New System.Drawing.Point(605, 192)
        Me.radSupNotes.Name = "radSupNotes"
        Me.radSupNotes.Size = New System.Drawing.Size(20, 20)
        Me.radSupNotes.TabIndex = 66
        Me.radSupNotes.UseVisualStyleBackColor = True
        '
        'radSup
        '
        Me.radSup.Checked = True
        Me.radSup.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSup.Location = New System.Drawing.Point(605, 158)
        Me.radSup.Name = "radSup"
        Me.radSup.Size = New System.Drawing.Size(20, 20)
        Me.radSup.TabIndex = 65
        Me.radSup.TabStop = True
        Me.radSup.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(354, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(224, 27)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "All suppliers with notes"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(354, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 27)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "All suppliers"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(217, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(545, 73)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Supplier Reports"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSuppliers
        '
        Me.pnlSuppliers.AutoSize = True
        Me.pnlSuppliers.Controls.Add(Me.txtSearch)
        Me.pnlSuppliers.Controls.Add(Me.lblSearch)
        Me.pnlSuppliers.Controls.Add(Me.btnGo)
        Me.pnlSuppliers.Controls.Add(Me.btnPrintTheseSup)
        Me.pnlSuppliers.Controls.Add(Me.cboCategory3)
        Me.pnlSuppliers.Controls.Add(Me.optCatSup)
        Me.pnlSuppliers.Controls.Add(Me.optAllSup)
        Me.pnlSuppliers.Controls.Add(Me.btnEstimate)
        Me.pnlSuppliers.Controls.Add(Me.btnCategory)
        Me.pnlSuppliers.Controls.Add(Me.btnCopyToClientDB)
        Me.pnlSuppliers.Controls.Add(Me.Button1)
        Me.pnlSuppliers.Controls.Add(Me.btnGoogleMap)
        Me.pnlSuppliers.Controls.Add(Me.btnCopy)
        Me.pnlSuppliers.Controls.Add(Me.btnWebsite)
        Me.pnlSuppliers.Controls.Add(Me.btnEmail)
        Me.pnlSuppliers.Controls.Add(Me.lblSuppliers)
        Me.pnlSuppliers.Controls.Add(Me.btnNot)
        Me.pnlSuppliers.Controls.Add(Me.btnDel)
        Me.pnlSuppliers.Controls.Add(Me.btnEdi)
        Me.pnlSuppliers.Controls.Add(Me.btnAdd)
        Me.pnlSuppliers.Controls.Add(Me.btnAttFil)
        Me.pnlSuppliers.Controls.Add(Me.btnExp)
        Me.pnlSuppliers.Controls.Add(Me.btnReports)
        Me.pnlSuppliers.Controls.Add(Me.btnMainMenu)
        Me.pnlSuppliers.Controls.Add(Me.Label1)
        Me.pnlSuppliers.Controls.Add(Me.Label7)
        Me.pnlSuppliers.Controls.Add(Me.DataGridView1)
        Me.pnlSuppliers.Location = New System.Drawing.Point(5, 90)
        Me.pnlSuppliers.Name = "pnlSuppliers"
        Me.pnlSuppliers.Size = New System.Drawing.Size(979, 581)
        Me.pnlSuppliers.TabIndex = 51
        Me.pnlSuppliers.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(102, 141)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(240, 29)
        Me.txtSearch.TabIndex = 377
        '
        'lblSearch
        '
        Me.lblSearch.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(16, 141)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(100, 31)
        Me.lblSearch.TabIndex = 376
        Me.lblSearch.Text = "Search for:"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGo
        '
        Me.btnGo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.Location = New System.Drawing.Point(346, 144)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(37, 25)
        Me.btnGo.TabIndex = 375
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'btnPrintTheseSup
        '
        Me.btnPrintTheseSup.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintTheseSup.Location = New System.Drawing.Point(773, 141)
        Me.btnPrintTheseSup.Name = "btnPrintTheseSup"
        Me.btnPrintTheseSup.Size = New System.Drawing.Size(200, 25)
        Me.btnPrintTheseSup.TabIndex = 374
        Me.btnPrintTheseSup.Text = "Print Displayed Suppliers"
        Me.btnPrintTheseSup.UseVisualStyleBackColor = True
        '
        'cboCategory3
        '
        Me.cboCategory3.BackColor = System.Drawing.SystemColors.Window
        Me.cboCategory3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategory3.FormattingEnabled = True
        Me.cboCategory3.Location = New System.Drawing.Point(395, 112)
        Me.cboCategory3.Name = "cboCategory3"
        Me.cboCategory3.Size = New System.Drawing.Size(340, 26)
        Me.cboCategory3.TabIndex = 373
        Me.cboCategory3.Visible = False
        '
        'optCatSup
        '
        Me.optCatSup.AutoSize = True
        Me.optCatSup.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCatSup.Location = New System.Drawing.Point(175, 112)
        Me.optCatSup.Name = "optCatSup"
        Me.optCatSup.Size = New System.Drawing.Size(214, 26)
        Me.optCatSup.TabIndex = 372
        Me.optCatSup.Text = "Suppliers for category"
        Me.optCatSup.UseVisualStyleBackColor = True
        '
        'optAllSup
        '
        Me.optAllSup.AutoSize = True
        Me.optAllSup.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllSup.Location = New System.Drawing.Point(20, 112)
        Me.optAllSup.Name = "optAllSup"
        Me.optAllSup.Size = New System.Drawing.Size(131, 26)
        Me.optAllSup.TabIndex = 371
        Me.optAllSup.Text = "All suppliers"
        Me.optAllSup.UseVisualStyleBackColor = True
        '
        'btnEstimate
        '
        Me.btnEstimate.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEstimate.Location = New System.Drawing.Point(651, 528)
        Me.btnEstimate.Name = "btnEstimate"
        Me.btnEstimate.Size = New System.Drawing.Size(150, 50)
        Me.btnEstimate.TabIndex = 354
        Me.btnEstimate.Text = "Estimates"
        Me.btnEstimate.UseVisualStyleBackColor = True
        '
        'btnCategory
        '
        Me.btnCategory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory.Location = New System.Drawing.Point(773, 84)
        Me.btnCategory.Name = "btnCategory"
        Me.btnCategory.Size = New System.Drawing.Size(200, 25)
        Me.btnCategory.TabIndex = 353
        Me.btnCategory.Text = "Add Category"
        Me.btnCategory.UseVisualStyleBackColor = True
        '
        'btnCopyToClientDB
        '
        Me.btnCopyToClientDB.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyToClientDB.Location = New System.Drawing.Point(791, 476)
        Me.btnCopyToClientDB.Name = "btnCopyToClientDB"
        Me.btnCopyToClientDB.Size = New System.Drawing.Size(166, 31)
        Me.btnCopyToClientDB.TabIndex = 352
        Me.btnCopyToClientDB.Text = "Copy to client DB"
        Me.btnCopyToClientDB.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(807, 528)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 50)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Back"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblSuppliers
        '
        Me.lblSuppliers.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppliers.Location = New System.Drawing.Point(19, 538)
        Me.lblSuppliers.Name = "lblSuppliers"
        Me.lblSuppliers.Size = New System.Drawing.Size(324, 31)
        Me.lblSuppliers.TabIndex = 65
        Me.lblSuppliers.Text = "Total Suppliers: "
        Me.lblSuppliers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(217, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(545, 73)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Supplier Directory"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 538)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(940, 31)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Double click Supplier Name to edit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Location = New System.Drawing.Point(19, 173)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(940, 297)
        Me.DataGridView1.TabIndex = 57
        '
        'pnlSupMnt
        '
        Me.pnlSupMnt.AutoSize = True
        Me.pnlSupMnt.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlSupMnt.Controls.Add(Me.Label4)
        Me.pnlSupMnt.Controls.Add(Me.txtSupRat)
        Me.pnlSupMnt.Controls.Add(Me.Label9)
        Me.pnlSupMnt.Controls.Add(Me.txtSupAvgCos)
        Me.pnlSupMnt.Controls.Add(Me.btnPrintSup)
        Me.pnlSupMnt.Controls.Add(Me.btnMainMenu3)
        Me.pnlSupMnt.Controls.Add(Me.Label19)
        Me.pnlSupMnt.Controls.Add(Me.cboCategory)
        Me.pnlSupMnt.Controls.Add(Me.Label17)
        Me.pnlSupMnt.Controls.Add(Me.txtSupAddCon)
        Me.pnlSupMnt.Controls.Add(Me.Label18)
        Me.pnlSupMnt.Controls.Add(Me.txtSupCon)
        Me.pnlSupMnt.Controls.Add(Me.Label16)
        Me.pnlSupMnt.Controls.Add(Me.txtSupWeb)
        Me.pnlSupMnt.Controls.Add(Me.Label15)
        Me.pnlSupMnt.Controls.Add(Me.txtSupMail)
        Me.pnlSupMnt.Controls.Add(Me.Label14)
        Me.pnlSupMnt.Controls.Add(Me.txtSupFax)
        Me.pnlSupMnt.Controls.Add(Me.Label13)
        Me.pnlSupMnt.Controls.Add(Me.txtSupTel)
        Me.pnlSupMnt.Controls.Add(Me.Label12)
        Me.pnlSupMnt.Controls.Add(Me.txtSupPcd)
        Me.pnlSupMnt.Controls.Add(Me.Label10)
        Me.pnlSupMnt.Controls.Add(Me.txtSupAdd)
        Me.pnlSupMnt.Controls.Add(Me.Label11)
        Me.pnlSupMnt.Controls.Add(Me.txtSupNam)
        Me.pnlSupMnt.Controls.Add(Me.btnSave)
        Me.pnlSupMnt.Controls.Add(Me.btnBack2)
        Me.pnlSupMnt.Controls.Add(Me.Label6)
        Me.pnlSupMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlSupMnt.Name = "pnlSupMnt"
        Me.pnlSupMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlSupMnt.TabIndex = 52
        Me.pnlSupMnt.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(502, 430)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 22)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Rating"
        '
        'txtSupRat
        '
        Me.txtSupRat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupRat.Location = New System.Drawing.Point(656, 427)
        Me.txtSupRat.MaxLength = 100
        Me.txtSupRat.Name = "txtSupRat"
        Me.txtSupRat.Size = New System.Drawing.Size(301, 29)
        Me.txtSupRat.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(502, 392)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 22)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "Average cost"
        '
        'txtSupAvgCos
        '
        Me.txtSupAvgCos.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupAvgCos.Location = New System.Drawing.Point(656, 389)
        Me.txtSupAvgCos.MaxLength = 100
        Me.txtSupAvgCos.Name = "txtSupAvgCos"
        Me.txtSupAvgCos.Size = New System.Drawing.Size(301, 29)
        Me.txtSupAvgCos.TabIndex = 11
        '
        'btnPrintSup
        '
        Me.btnPrintSup.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintSup.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintSup.Name = "btnPrintSup"
        Me.btnPrintSup.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintSup.TabIndex = 89
        Me.btnPrintSup.Text = "Print"
        Me.btnPrintSup.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(35, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 22)
        Me.Label19.TabIndex = 78
        Me.Label19.Text = "Category"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(502, 354)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 22)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Other contacts"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(35, 430)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 22)
        Me.Label18.TabIndex = 74
        Me.Label18.Text = "Main contact"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(502, 316)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 22)
        Me.Label16.TabIndex = 72
        Me.Label16.Text = "Website"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(35, 392)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 22)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Email"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(502, 281)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 22)
        Me.Label14.TabIndex = 68
        Me.Label14.Text = "Fax No"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(35, 354)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 22)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Tel No"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(35, 316)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 22)
        Me.Label12.TabIndex = 64
        Me.Label12.Text = "Postcode"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(35, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 22)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Address"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(35, 166)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 22)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Name"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Purple
        Me.btnSave.Image = My.Resources.Resources._1save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Location = New System.Drawing.Point(667, 500)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(150, 45)
        Me.btnSave.TabIndex = 57
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(131, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(717, 73)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Supplier Information"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSupplierNotes
        '
        Me.pnlSupplierNotes.AutoSize = True
        Me.pnlSupplierNotes.Controls.Add(Me.lblSupNam)
        Me.pnlSupplierNotes.Controls.Add(Me.btnPrintNotes)
        Me.pnlSupplierNotes.Controls.Add(Me.btnMainMenu4)
        Me.pnlSupplierNotes.Controls.Add(Me.txtNotes)
        Me.pnlSupplierNotes.Controls.Add(Me.Label29)
        Me.pnlSupplierNotes.Controls.Add(Me.btnSaveNotes)
        Me.pnlSupplierNotes.Controls.Add(Me.btnBack3)
        Me.pnlSupplierNotes.Controls.Add(Me.Label30)
        Me.pnlSupplierNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlSupplierNotes.Name = "pnlSupplierNotes"
        Me.pnlSupplierNotes.Size = New System.Drawing.Size(979, 581)
        Me.pnlSupplierNotes.TabIndex = 53
        Me.pnlSupplierNotes.Visible = False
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
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(19, 513)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(486, 25)
        Me.Label29.TabIndex = 58
        Me.Label29.Text = "Enter your Notes, and then click on Save"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveNotes
        '
        Me.btnSaveNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNotes.ForeColor = System.Drawing.Color.Purple
        Me.btnSaveNotes.Image = My.Resources.Resources._1save
        Me.btnSaveNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNotes.Location = New System.Drawing.Point(667, 500)
        Me.btnSaveNotes.Name = "btnSaveNotes"
        Me.btnSaveNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveNotes.TabIndex = 57
        Me.btnSaveNotes.Text = "Save"
        Me.btnSaveNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveNotes.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(131, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(717, 73)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "Supplier Notes"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAttach
        '
        Me.pnlAttach.AutoSize = True
        Me.pnlAttach.Controls.Add(Me.btnViewDoc)
        Me.pnlAttach.Controls.Add(Me.btnDeleteDoc)
        Me.pnlAttach.Controls.Add(Me.btnSaveDoc)
        Me.pnlAttach.Controls.Add(Me.btnSelectFile)
        Me.pnlAttach.Controls.Add(Me.Label20)
        Me.pnlAttach.Controls.Add(Me.txtDocDes)
        Me.pnlAttach.Controls.Add(Me.Label21)
        Me.pnlAttach.Controls.Add(Me.txtFilePath)
        Me.pnlAttach.Controls.Add(Me.grdDocs)
        Me.pnlAttach.Controls.Add(Me.lblSupNam2)
        Me.pnlAttach.Controls.Add(Me.btnMainMenu5)
        Me.pnlAttach.Controls.Add(Me.btnBack4)
        Me.pnlAttach.Controls.Add(Me.Label22)
        Me.pnlAttach.Location = New System.Drawing.Point(5, 90)
        Me.pnlAttach.Name = "pnlAttach"
        Me.pnlAttach.Size = New System.Drawing.Size(979, 581)
        Me.pnlAttach.TabIndex = 54
        Me.pnlAttach.Visible = False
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
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(15, 166)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(116, 24)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "Description"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(101, 24)
        Me.Label21.TabIndex = 91
        Me.Label21.Text = "File name"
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
        Me.lblSupNam2.Location = New System.Drawing.Point(131, 79)
        Me.lblSupNam2.Name = "lblSupNam2"
        Me.lblSupNam2.Size = New System.Drawing.Size(717, 43)
        Me.lblSupNam2.TabIndex = 89
        Me.lblSupNam2.Text = "lblSupNam2"
        Me.lblSupNam2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(131, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(717, 73)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Attached Files"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlExport
        '
        Me.pnlExport.AutoSize = True
        Me.pnlExport.Controls.Add(Me.radExpAll)
        Me.pnlExport.Controls.Add(Me.radExpNam)
        Me.pnlExport.Controls.Add(Me.Label23)
        Me.pnlExport.Controls.Add(Me.Label24)
        Me.pnlExport.Controls.Add(Me.Label25)
        Me.pnlExport.Controls.Add(Me.Label26)
        Me.pnlExport.Controls.Add(Me.btnBack5)
        Me.pnlExport.Controls.Add(Me.btnExport)
        Me.pnlExport.Controls.Add(Me.btnMainMenu6)
        Me.pnlExport.Location = New System.Drawing.Point(5, 90)
        Me.pnlExport.Name = "pnlExport"
        Me.pnlExport.Size = New System.Drawing.Size(979, 578)
        Me.pnlExport.TabIndex = 55
        Me.pnlExport.Visible = False
        '
        'radExpAll
        '
        Me.radExpAll.Checked = True
        Me.radExpAll.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radExpAll.Location = New System.Drawing.Point(635, 162)
        Me.radExpAll.Name = "radExpAll"
        Me.radExpAll.Size = New System.Drawing.Size(20, 20)
        Me.radExpAll.TabIndex = 65
        Me.radExpAll.TabStop = True
        Me.radExpAll.UseVisualStyleBackColor = True
        '
        'radExpNam
        '
        Me.radExpNam.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radExpNam.Location = New System.Drawing.Point(635, 198)
        Me.radExpNam.Name = "radExpNam"
        Me.radExpNam.Size = New System.Drawing.Size(20, 20)
        Me.radExpNam.TabIndex = 64
        Me.radExpNam.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(269, 191)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(386, 27)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = "Export names and addresses"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(269, 155)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(386, 27)
        Me.Label24.TabIndex = 52
        Me.Label24.Text = "Export all supplier information"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(137, 508)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(524, 59)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "Please select the required option, then click on Export.  The file created can t" & _
            "hen be opened in Excel, or used in Word to create labels."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(217, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(545, 73)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "Export Suppliers"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCatMnt
        '
        Me.pnlCatMnt.AutoSize = True
        Me.pnlCatMnt.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlCatMnt.Controls.Add(Me.txtCatMnt)
        Me.pnlCatMnt.Controls.Add(Me.btnMainMenu7)
        Me.pnlCatMnt.Controls.Add(Me.Label31)
        Me.pnlCatMnt.Controls.Add(Me.Label41)
        Me.pnlCatMnt.Controls.Add(Me.btnBackCat)
        Me.pnlCatMnt.Controls.Add(Me.btnAddCat)
        Me.pnlCatMnt.Controls.Add(Me.btnSavCat)
        Me.pnlCatMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlCatMnt.Name = "pnlCatMnt"
        Me.pnlCatMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlCatMnt.TabIndex = 56
        Me.pnlCatMnt.Visible = False
        '
        'txtCatMnt
        '
        Me.txtCatMnt.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCatMnt.Location = New System.Drawing.Point(328, 125)
        Me.txtCatMnt.MaxLength = 100
        Me.txtCatMnt.Name = "txtCatMnt"
        Me.txtCatMnt.Size = New System.Drawing.Size(489, 29)
        Me.txtCatMnt.TabIndex = 90
        '
        'btnMainMenu7
        '
        Me.btnMainMenu7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu7.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu7.Name = "btnMainMenu7"
        Me.btnMainMenu7.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu7.TabIndex = 87
        Me.btnMainMenu7.Text = "Main Menu"
        Me.btnMainMenu7.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(192, 128)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 22)
        Me.Label31.TabIndex = 78
        Me.Label31.Text = "Category"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(131, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(717, 73)
        Me.Label41.TabIndex = 50
        Me.Label41.Text = "Add Category"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBackCat
        '
        Me.btnBackCat.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackCat.Location = New System.Drawing.Point(823, 500)
        Me.btnBackCat.Name = "btnBackCat"
        Me.btnBackCat.Size = New System.Drawing.Size(150, 45)
        Me.btnBackCat.TabIndex = 53
        Me.btnBackCat.Text = "Back"
        Me.btnBackCat.UseVisualStyleBackColor = True
        '
        'btnAddCat
        '
        Me.btnAddCat.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCat.Location = New System.Drawing.Point(667, 500)
        Me.btnAddCat.Name = "btnAddCat"
        Me.btnAddCat.Size = New System.Drawing.Size(150, 45)
        Me.btnAddCat.TabIndex = 89
        Me.btnAddCat.Text = "Add"
        Me.btnAddCat.UseVisualStyleBackColor = True
        '
        'btnSavCat
        '
        Me.btnSavCat.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavCat.ForeColor = System.Drawing.Color.Purple
        Me.btnSavCat.Image = My.Resources.Resources._1save
        Me.btnSavCat.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSavCat.Location = New System.Drawing.Point(667, 500)
        Me.btnSavCat.Name = "btnSavCat"
        Me.btnSavCat.Size = New System.Drawing.Size(150, 45)
        Me.btnSavCat.TabIndex = 57
        Me.btnSavCat.Text = "Save"
        Me.btnSavCat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavCat.UseVisualStyleBackColor = True
        '
        'pnlCopySup
        '
        Me.pnlCopySup.AutoSize = True
        Me.pnlCopySup.Controls.Add(Me.btnCopySup)
        Me.pnlCopySup.Controls.Add(Me.grdClients)
        Me.pnlCopySup.Controls.Add(Me.btnBack6)
        Me.pnlCopySup.Controls.Add(Me.grdSuppliers)
        Me.pnlCopySup.Controls.Add(Me.btnMainMenu8)
        Me.pnlCopySup.Controls.Add(Me.Label28)
        Me.pnlCopySup.Controls.Add(Me.Label32)
        Me.pnlCopySup.Location = New System.Drawing.Point(5, 90)
        Me.pnlCopySup.Name = "pnlCopySup"
        Me.pnlCopySup.Size = New System.Drawing.Size(979, 581)
        Me.pnlCopySup.TabIndex = 57
        Me.pnlCopySup.Visible = False
        '
        'btnCopySup
        '
        Me.btnCopySup.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopySup.Location = New System.Drawing.Point(651, 528)
        Me.btnCopySup.Name = "btnCopySup"
        Me.btnCopySup.Size = New System.Drawing.Size(150, 50)
        Me.btnCopySup.TabIndex = 73
        Me.btnCopySup.Text = "Copy"
        Me.btnCopySup.UseVisualStyleBackColor = True
        '
        'grdClients
        '
        Me.grdClients.AllowUserToAddRows = False
        Me.grdClients.AllowUserToDeleteRows = False
        Me.grdClients.ColumnHeadersHeight = 26
        Me.grdClients.Location = New System.Drawing.Point(139, 337)
        Me.grdClients.MultiSelect = False
        Me.grdClients.Name = "grdClients"
        Me.grdClients.ReadOnly = True
        Me.grdClients.Size = New System.Drawing.Size(700, 185)
        Me.grdClients.TabIndex = 72
        '
        'btnBack6
        '
        Me.btnBack6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack6.Location = New System.Drawing.Point(807, 528)
        Me.btnBack6.Name = "btnBack6"
        Me.btnBack6.Size = New System.Drawing.Size(150, 50)
        Me.btnBack6.TabIndex = 71
        Me.btnBack6.Text = "Back"
        Me.btnBack6.UseVisualStyleBackColor = True
        '
        'grdSuppliers
        '
        Me.grdSuppliers.AllowUserToAddRows = False
        Me.grdSuppliers.AllowUserToDeleteRows = False
        Me.grdSuppliers.ColumnHeadersHeight = 26
        Me.grdSuppliers.Location = New System.Drawing.Point(89, 128)
        Me.grdSuppliers.MultiSelect = False
        Me.grdSuppliers.Name = "grdSuppliers"
        Me.grdSuppliers.ReadOnly = True
        Me.grdSuppliers.Size = New System.Drawing.Size(800, 185)
        Me.grdSuppliers.TabIndex = 57
        '
        'btnMainMenu8
        '
        Me.btnMainMenu8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu8.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu8.Name = "btnMainMenu8"
        Me.btnMainMenu8.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu8.TabIndex = 54
        Me.btnMainMenu8.Text = "Main Menu"
        Me.btnMainMenu8.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(217, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(545, 73)
        Me.Label28.TabIndex = 50
        Me.Label28.Text = "Copy Suppliers"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(19, 538)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(603, 31)
        Me.Label32.TabIndex = 66
        Me.Label32.Text = "Please select which Suppliers you wish to copy to the Client Databases"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSupEst
        '
        Me.pnlSupEst.AutoSize = True
        Me.pnlSupEst.Controls.Add(Me.lblAndInv)
        Me.pnlSupEst.Controls.Add(Me.datInvToDat)
        Me.pnlSupEst.Controls.Add(Me.datInvFromDat)
        Me.pnlSupEst.Controls.Add(Me.optDatInv)
        Me.pnlSupEst.Controls.Add(Me.optAllInv)
        Me.pnlSupEst.Controls.Add(Me.btnBack7)
        Me.pnlSupEst.Controls.Add(Me.btnDelEst)
        Me.pnlSupEst.Controls.Add(Me.btnEdiEst)
        Me.pnlSupEst.Controls.Add(Me.btnAddEst)
        Me.pnlSupEst.Controls.Add(Me.grdSupEst)
        Me.pnlSupEst.Controls.Add(Me.btnEstRep)
        Me.pnlSupEst.Controls.Add(Me.btnMainMeun9)
        Me.pnlSupEst.Controls.Add(Me.Label33)
        Me.pnlSupEst.Location = New System.Drawing.Point(5, 90)
        Me.pnlSupEst.Name = "pnlSupEst"
        Me.pnlSupEst.Size = New System.Drawing.Size(979, 581)
        Me.pnlSupEst.TabIndex = 58
        Me.pnlSupEst.Visible = False
        '
        'lblAndInv
        '
        Me.lblAndInv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAndInv.Location = New System.Drawing.Point(615, 119)
        Me.lblAndInv.Name = "lblAndInv"
        Me.lblAndInv.Size = New System.Drawing.Size(54, 19)
        Me.lblAndInv.TabIndex = 372
        Me.lblAndInv.Text = "and"
        Me.lblAndInv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datInvToDat
        '
        Me.datInvToDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvToDat.CustomFormat = "dd/mm/yyyy"
        Me.datInvToDat.Enabled = False
        Me.datInvToDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvToDat.Location = New System.Drawing.Point(675, 116)
        Me.datInvToDat.Name = "datInvToDat"
        Me.datInvToDat.Size = New System.Drawing.Size(162, 26)
        Me.datInvToDat.TabIndex = 371
        Me.datInvToDat.Visible = False
        '
        'datInvFromDat
        '
        Me.datInvFromDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvFromDat.CustomFormat = "dd/mm/yyyy"
        Me.datInvFromDat.Enabled = False
        Me.datInvFromDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvFromDat.Location = New System.Drawing.Point(447, 116)
        Me.datInvFromDat.Name = "datInvFromDat"
        Me.datInvFromDat.Size = New System.Drawing.Size(162, 26)
        Me.datInvFromDat.TabIndex = 370
        Me.datInvFromDat.Visible = False
        '
        'optDatInv
        '
        Me.optDatInv.AutoSize = True
        Me.optDatInv.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDatInv.Location = New System.Drawing.Point(251, 116)
        Me.optDatInv.Name = "optDatInv"
        Me.optDatInv.Size = New System.Drawing.Size(155, 26)
        Me.optDatInv.TabIndex = 369
        Me.optDatInv.Text = "Dates between"
        Me.optDatInv.UseVisualStyleBackColor = True
        '
        'optAllInv
        '
        Me.optAllInv.AutoSize = True
        Me.optAllInv.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllInv.Location = New System.Drawing.Point(141, 116)
        Me.optAllInv.Name = "optAllInv"
        Me.optAllInv.Size = New System.Drawing.Size(90, 26)
        Me.optAllInv.TabIndex = 368
        Me.optAllInv.Text = "All time"
        Me.optAllInv.UseVisualStyleBackColor = True
        '
        'btnBack7
        '
        Me.btnBack7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack7.Location = New System.Drawing.Point(807, 528)
        Me.btnBack7.Name = "btnBack7"
        Me.btnBack7.Size = New System.Drawing.Size(150, 50)
        Me.btnBack7.TabIndex = 71
        Me.btnBack7.Text = "Back"
        Me.btnBack7.UseVisualStyleBackColor = True
        '
        'btnDelEst
        '
        Me.btnDelEst.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelEst.Location = New System.Drawing.Point(773, 57)
        Me.btnDelEst.Name = "btnDelEst"
        Me.btnDelEst.Size = New System.Drawing.Size(200, 25)
        Me.btnDelEst.TabIndex = 63
        Me.btnDelEst.Text = "Delete Estimate"
        Me.btnDelEst.UseVisualStyleBackColor = True
        '
        'btnEdiEst
        '
        Me.btnEdiEst.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdiEst.Location = New System.Drawing.Point(773, 30)
        Me.btnEdiEst.Name = "btnEdiEst"
        Me.btnEdiEst.Size = New System.Drawing.Size(200, 25)
        Me.btnEdiEst.TabIndex = 62
        Me.btnEdiEst.Text = "Edit Estimate"
        Me.btnEdiEst.UseVisualStyleBackColor = True
        '
        'btnAddEst
        '
        Me.btnAddEst.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEst.Location = New System.Drawing.Point(773, 3)
        Me.btnAddEst.Name = "btnAddEst"
        Me.btnAddEst.Size = New System.Drawing.Size(200, 25)
        Me.btnAddEst.TabIndex = 61
        Me.btnAddEst.Text = "Add Estimate"
        Me.btnAddEst.UseVisualStyleBackColor = True
        '
        'grdSupEst
        '
        Me.grdSupEst.AllowUserToAddRows = False
        Me.grdSupEst.AllowUserToDeleteRows = False
        Me.grdSupEst.ColumnHeadersHeight = 26
        Me.grdSupEst.Location = New System.Drawing.Point(19, 148)
        Me.grdSupEst.MultiSelect = False
        Me.grdSupEst.Name = "grdSupEst"
        Me.grdSupEst.ReadOnly = True
        Me.grdSupEst.Size = New System.Drawing.Size(940, 359)
        Me.grdSupEst.TabIndex = 57
        '
        'btnEstRep
        '
        Me.btnEstRep.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEstRep.Location = New System.Drawing.Point(3, 30)
        Me.btnEstRep.Name = "btnEstRep"
        Me.btnEstRep.Size = New System.Drawing.Size(200, 25)
        Me.btnEstRep.TabIndex = 55
        Me.btnEstRep.Text = "Reports"
        Me.btnEstRep.UseVisualStyleBackColor = True
        '
        'btnMainMeun9
        '
        Me.btnMainMeun9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMeun9.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMeun9.Name = "btnMainMeun9"
        Me.btnMainMeun9.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMeun9.TabIndex = 54
        Me.btnMainMeun9.Text = "Main Menu"
        Me.btnMainMeun9.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(217, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(545, 73)
        Me.Label33.TabIndex = 50
        Me.Label33.Text = "Supplier Estimates"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlEstReports
        '
        Me.pnlEstReports.AutoSize = True
        Me.pnlEstReports.Controls.Add(Me.radAllEst)
        Me.pnlEstReports.Controls.Add(Me.Label34)
        Me.pnlEstReports.Controls.Add(Me.Label35)
        Me.pnlEstReports.Controls.Add(Me.btnBack8)
        Me.pnlEstReports.Controls.Add(Me.btnPrintEst)
        Me.pnlEstReports.Controls.Add(Me.btnMainMenu10)
        Me.pnlEstReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlEstReports.Name = "pnlEstReports"
        Me.pnlEstReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlEstReports.TabIndex = 59
        Me.pnlEstReports.Visible = False
        '
        'radAllEst
        '
        Me.radAllEst.Checked = True
        Me.radAllEst.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAllEst.Location = New System.Drawing.Point(605, 158)
        Me.radAllEst.Name = "radAllEst"
        Me.radAllEst.Size = New System.Drawing.Size(20, 20)
        Me.radAllEst.TabIndex = 65
        Me.radAllEst.TabStop = True
        Me.radAllEst.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(354, 155)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(224, 27)
        Me.Label34.TabIndex = 52
        Me.Label34.Text = "All estimate info"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(217, 14)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(545, 73)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "Supplier Estimate Reports"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack8
        '
        Me.btnBack8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack8.Location = New System.Drawing.Point(823, 500)
        Me.btnBack8.Name = "btnBack8"
        Me.btnBack8.Size = New System.Drawing.Size(150, 50)
        Me.btnBack8.TabIndex = 49
        Me.btnBack8.Text = "Back"
        Me.btnBack8.UseVisualStyleBackColor = True
        '
        'btnPrintEst
        '
        Me.btnPrintEst.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintEst.Location = New System.Drawing.Point(667, 500)
        Me.btnPrintEst.Name = "btnPrintEst"
        Me.btnPrintEst.Size = New System.Drawing.Size(150, 50)
        Me.btnPrintEst.TabIndex = 48
        Me.btnPrintEst.Text = "Print"
        Me.btnPrintEst.UseVisualStyleBackColor = True
        '
        'btnMainMenu10
        '
        Me.btnMainMenu10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu10.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu10.Name = "btnMainMenu10"
        Me.btnMainMenu10.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu10.TabIndex = 47
        Me.btnMainMenu10.Text = "Main Menu"
        Me.btnMainMenu10.UseVisualStyleBackColor = True
        '
        'pnlEstMnt
        '
        Me.pnlEstMnt.AutoSize = True
        Me.pnlEstMnt.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlEstMnt.Controls.Add(Me.datEstDat)
        Me.pnlEstMnt.Controls.Add(Me.Label37)
        Me.pnlEstMnt.Controls.Add(Me.Supplier)
        Me.pnlEstMnt.Controls.Add(Me.cboSupNam)
        Me.pnlEstMnt.Controls.Add(Me.Label38)
        Me.pnlEstMnt.Controls.Add(Me.txtEstVal)
        Me.pnlEstMnt.Controls.Add(Me.btnMainMenu11)
        Me.pnlEstMnt.Controls.Add(Me.Label39)
        Me.pnlEstMnt.Controls.Add(Me.cboCategory2)
        Me.pnlEstMnt.Controls.Add(Me.Label48)
        Me.pnlEstMnt.Controls.Add(Me.txtEstNotes)
        Me.pnlEstMnt.Controls.Add(Me.Label50)
        Me.pnlEstMnt.Controls.Add(Me.btnBack9)
        Me.pnlEstMnt.Controls.Add(Me.btnSavEst)
        Me.pnlEstMnt.Controls.Add(Me.btnPrintCurEst)
        Me.pnlEstMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlEstMnt.Name = "pnlEstMnt"
        Me.pnlEstMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlEstMnt.TabIndex = 60
        Me.pnlEstMnt.Visible = False
        '
        'datEstDat
        '
        Me.datEstDat.Checked = False
        Me.datEstDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datEstDat.Location = New System.Drawing.Point(359, 196)
        Me.datEstDat.Name = "datEstDat"
        Me.datEstDat.ShowCheckBox = True
        Me.datEstDat.Size = New System.Drawing.Size(240, 29)
        Me.datEstDat.TabIndex = 147
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(180, 199)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(166, 22)
        Me.Label37.TabIndex = 148
        Me.Label37.Text = "Estimate Obtained"
        '
        'Supplier
        '
        Me.Supplier.AutoSize = True
        Me.Supplier.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supplier.Location = New System.Drawing.Point(180, 92)
        Me.Supplier.Name = "Supplier"
        Me.Supplier.Size = New System.Drawing.Size(80, 22)
        Me.Supplier.TabIndex = 95
        Me.Supplier.Text = "Supplier"
        '
        'cboSupNam
        '
        Me.cboSupNam.BackColor = System.Drawing.SystemColors.Window
        Me.cboSupNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupNam.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupNam.FormattingEnabled = True
        Me.cboSupNam.Location = New System.Drawing.Point(359, 89)
        Me.cboSupNam.Name = "cboSupNam"
        Me.cboSupNam.Size = New System.Drawing.Size(440, 30)
        Me.cboSupNam.TabIndex = 94
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(180, 164)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(137, 22)
        Me.Label38.TabIndex = 92
        Me.Label38.Text = "Estimate Value"
        '
        'txtEstVal
        '
        Me.txtEstVal.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstVal.Location = New System.Drawing.Point(359, 161)
        Me.txtEstVal.MaxLength = 100
        Me.txtEstVal.Name = "txtEstVal"
        Me.txtEstVal.Size = New System.Drawing.Size(301, 29)
        Me.txtEstVal.TabIndex = 11
        '
        'btnMainMenu11
        '
        Me.btnMainMenu11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu11.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu11.Name = "btnMainMenu11"
        Me.btnMainMenu11.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu11.TabIndex = 87
        Me.btnMainMenu11.Text = "Main Menu"
        Me.btnMainMenu11.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(180, 128)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(87, 22)
        Me.Label39.TabIndex = 78
        Me.Label39.Text = "Category"
        '
        'cboCategory2
        '
        Me.cboCategory2.BackColor = System.Drawing.SystemColors.Window
        Me.cboCategory2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategory2.FormattingEnabled = True
        Me.cboCategory2.Location = New System.Drawing.Point(359, 125)
        Me.cboCategory2.Name = "cboCategory2"
        Me.cboCategory2.Size = New System.Drawing.Size(440, 30)
        Me.cboCategory2.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(35, 248)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 22)
        Me.Label48.TabIndex = 62
        Me.Label48.Text = "Notes"
        '
        'txtEstNotes
        '
        Me.txtEstNotes.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstNotes.Location = New System.Drawing.Point(39, 273)
        Me.txtEstNotes.MaxLength = 200
        Me.txtEstNotes.Multiline = True
        Me.txtEstNotes.Name = "txtEstNotes"
        Me.txtEstNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEstNotes.Size = New System.Drawing.Size(892, 197)
        Me.txtEstNotes.TabIndex = 3
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(131, 12)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(717, 73)
        Me.Label50.TabIndex = 50
        Me.Label50.Text = "Estimate Information"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack9
        '
        Me.btnBack9.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack9.Location = New System.Drawing.Point(823, 500)
        Me.btnBack9.Name = "btnBack9"
        Me.btnBack9.Size = New System.Drawing.Size(150, 45)
        Me.btnBack9.TabIndex = 53
        Me.btnBack9.Text = "Back"
        Me.btnBack9.UseVisualStyleBackColor = True
        '
        'btnSavEst
        '
        Me.btnSavEst.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavEst.ForeColor = System.Drawing.Color.Purple
        Me.btnSavEst.Image = My.Resources.Resources._1save
        Me.btnSavEst.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSavEst.Location = New System.Drawing.Point(667, 500)
        Me.btnSavEst.Name = "btnSavEst"
        Me.btnSavEst.Size = New System.Drawing.Size(150, 45)
        Me.btnSavEst.TabIndex = 57
        Me.btnSavEst.Text = "Save"
        Me.btnSavEst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavEst.UseVisualStyleBackColor = True
        '
        'btnPrintCurEst
        '
        Me.btnPrintCurEst.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintCurEst.Location = New System.Drawing.Point(511, 500)
        Me.btnPrintCurEst.Name = "btnPrintCurEst"
        Me.btnPrintCurEst.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintCurEst.TabIndex = 89
        Me.btnPrintCurEst.Text = "Print"
        Me.btnPrintCurEst.UseVisualStyleBackColor = True
        '
        'frmSupplierDirectory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 678)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSupEst)
        Me.Controls.Add(Me.pnlCatMnt)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.pnlAttach)
        Me.Controls.Add(Me.pnlCopySup)
        Me.Controls.Add(Me.pnlEstReports)
        Me.Controls.Add(Me.pnlSupplierReports)
        Me.Controls.Add(Me.pnlSupplierNotes)
        Me.Controls.Add(Me.pnlSupMnt)
        Me.Controls.Add(Me.pnlEstMnt)
        Me.Controls.Add(Me.pnlSuppliers)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSupplierDirectory"
        Me.Text = "Confetti and Cake Professional - Supplier Directory"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSupplierReports.ResumeLayout(False)
        Me.pnlSuppliers.ResumeLayout(False)
        Me.pnlSuppliers.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSupMnt.ResumeLayout(False)
        Me.pnlSupMnt.PerformLayout()
        Me.pnlSupplierNotes.ResumeLayout(False)
        Me.pnlSupplierNotes.PerformLayout()
        Me.pnlAttach.ResumeLayout(False)
        Me.pnlAttach.PerformLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExport.ResumeLayout(False)
        Me.pnlCatMnt.ResumeLayout(False)
        Me.pnlCatMnt.PerformLayout()
        Me.pnlCopySup.ResumeLayout(False)
        CType(Me.grdClients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSupEst.ResumeLayout(False)
        Me.pnlSupEst.PerformLayout()
        CType(Me.grdSupEst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEstReports.ResumeLayout(False)
        Me.pnlEstMnt.ResumeLayout(False)
        Me.pnlEstMnt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
