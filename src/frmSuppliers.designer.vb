Partial Class frmSuppliers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuppliers))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblWeddingDate = New System.Windows.Forms.Label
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
        Me.btnSave = New System.Windows.Forms.Button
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
        Me.btnSaveNotes = New System.Windows.Forms.Button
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
        Me.radSupCost = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlSuppliers = New System.Windows.Forms.Panel
        Me.btnCategory = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblSuppliers = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlSupMnt = New System.Windows.Forms.Panel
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlSupplierNotes = New System.Windows.Forms.Panel
        Me.lblSupNam = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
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
        Me.btnBackCat = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.btnAddCat = New System.Windows.Forms.Button
        Me.btnSavCat = New System.Windows.Forms.Button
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
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.picBoxHELP)
        Me.Panel1.Controls.Add(Me.lblWeddingDate)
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
        'lblWeddingDate
        '
        Me.lblWeddingDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeddingDate.Location = New System.Drawing.Point(9, 52)
        Me.lblWeddingDate.Name = "lblWeddingDate"
        Me.lblWeddingDate.Size = New System.Drawing.Size(0, 0)
        Me.lblWeddingDate.TabIndex = 29
        Me.lblWeddingDate.Text = ""
        Me.lblWeddingDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.btnAdd.Text = "Add a Supplier"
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
        Me.txtSupFax.Location = New System.Drawing.Point(658, 354)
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
        Me.txtSupWeb.Location = New System.Drawing.Point(658, 389)
        Me.txtSupWeb.MaxLength = 100
        Me.txtSupWeb.Name = "txtSupWeb"
        Me.txtSupWeb.Size = New System.Drawing.Size(301, 29)
        Me.txtSupWeb.TabIndex = 9
        '
        'txtSupAddCon
        '
        Me.txtSupAddCon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupAddCon.Location = New System.Drawing.Point(658, 427)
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
        Me.btnEmail.Size = New System.Drawing.Size(200, 31)
        Me.btnEmail.TabIndex = 67
        Me.btnEmail.Text = "Email Supplier"
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'btnWebsite
        '
        Me.btnWebsite.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWebsite.Location = New System.Drawing.Point(265, 476)
        Me.btnWebsite.Name = "btnWebsite"
        Me.btnWebsite.Size = New System.Drawing.Size(200, 31)
        Me.btnWebsite.TabIndex = 68
        Me.btnWebsite.Text = "Visit Supplier Website"
        Me.btnWebsite.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(511, 476)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(200, 31)
        Me.btnCopy.TabIndex = 69
        Me.btnCopy.Text = "Copy to Clipboard"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnGoogleMap
        '
        Me.btnGoogleMap.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGoogleMap.Location = New System.Drawing.Point(757, 476)
        Me.btnGoogleMap.Name = "btnGoogleMap"
        Me.btnGoogleMap.Size = New System.Drawing.Size(200, 31)
        Me.btnGoogleMap.TabIndex = 70
        Me.btnGoogleMap.Text = "View Google Map"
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
        Me.pnlSupplierReports.Controls.Add(Me.radSupCost)
        Me.pnlSupplierReports.Controls.Add(Me.Label8)
        Me.pnlSupplierReports.Controls.Add(Me.Label5)
        Me.pnlSupplierReports.Controls.Add(Me.Label3)
        Me.pnlSupplierReports.Controls.Add(Me.btnBack)
        Me.pnlSupplierReports.Controls.Add(Me.btnPrint)
        Me.pnlSupplierReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlSupplierReports.Controls.Add(Me.Label2)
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
        'radSupCost
        '
        Me.radSupCost.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radSupCost.Location = New System.Drawing.Point(605, 226)
        Me.radSupCost.Name = "radSupCost"
        Me.radSupCost.Size = New System.Drawing.Size(20, 20)
        Me.radSupCost.TabIndex = 67
        Me.radSupCost.UseVisualStyleBackColor = True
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
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(354, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 27)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "All suppliers with costs"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSuppliers
        '
        Me.pnlSuppliers.AutoSize = True
        Me.pnlSuppliers.Controls.Add(Me.btnCategory)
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
        Me.pnlSuppliers.Controls.Add(Me.DataGridView1)
        Me.pnlSuppliers.Controls.Add(Me.btnReports)
        Me.pnlSuppliers.Controls.Add(Me.btnMainMenu)
        Me.pnlSuppliers.Controls.Add(Me.Label1)
        Me.pnlSuppliers.Controls.Add(Me.Label7)
        Me.pnlSuppliers.Location = New System.Drawing.Point(5, 90)
        Me.pnlSuppliers.Name = "pnlSuppliers"
        Me.pnlSuppliers.Size = New System.Drawing.Size(979, 581)
        Me.pnlSuppliers.TabIndex = 51
        '
        'btnCategory
        '
        Me.btnCategory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory.Location = New System.Drawing.Point(773, 84)
        Me.btnCategory.Name = "btnCategory"
        Me.btnCategory.Size = New System.Drawing.Size(200, 25)
        Me.btnCategory.TabIndex = 354
        Me.btnCategory.Text = "Add Category"
        Me.btnCategory.UseVisualStyleBackColor = True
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Location = New System.Drawing.Point(19, 153)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(940, 301)
        Me.DataGridView1.TabIndex = 57
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(217, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(545, 73)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Suppliers"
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
        'pnlSupMnt
        '
        Me.pnlSupMnt.AutoSize = True
        Me.pnlSupMnt.BackColor = System.Drawing.Color.LavenderBlush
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
        Me.Label17.Location = New System.Drawing.Point(504, 430)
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
        Me.Label16.Location = New System.Drawing.Point(504, 392)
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
        Me.Label14.Location = New System.Drawing.Point(504, 357)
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
        Me.pnlAttach.Size = New System.Drawing.Size(979, 575)
        Me.pnlAttach.TabIndex = 54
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
        Me.Label25.Text = "Please select the required option, then click on Export.  The file created can th" & _
            "en be opened in Excel, or used in Word to create labels."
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
        Me.pnlCatMnt.Controls.Add(Me.btnBackCat)
        Me.pnlCatMnt.Controls.Add(Me.Label41)
        Me.pnlCatMnt.Controls.Add(Me.btnAddCat)
        Me.pnlCatMnt.Controls.Add(Me.btnSavCat)
        Me.pnlCatMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlCatMnt.Name = "pnlCatMnt"
        Me.pnlCatMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlCatMnt.TabIndex = 57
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
        'frmSuppliers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSuppliers)
        Me.Controls.Add(Me.pnlSupMnt)
        Me.Controls.Add(Me.pnlExport)
        Me.Controls.Add(Me.pnlAttach)
        Me.Controls.Add(Me.pnlSupplierReports)
        Me.Controls.Add(Me.pnlSupplierNotes)
        Me.Controls.Add(Me.pnlCatMnt)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSuppliers"
        Me.Text = "Confetti and Cake Professional - Suppliers"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSupplierReports.ResumeLayout(False)
        Me.pnlSuppliers.ResumeLayout(False)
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
