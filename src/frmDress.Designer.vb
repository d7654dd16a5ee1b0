Partial Class frmDress
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDress))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblWeddingDate = New System.Windows.Forms.Label
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.btnMainMenu2 = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnMainMenu4 = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnSaveNotes = New System.Windows.Forms.Button
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.btnPrintNotes = New System.Windows.Forms.Button
        Me.btnMainMenu5 = New System.Windows.Forms.Button
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.txtDocDes = New System.Windows.Forms.TextBox
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.btnSaveDoc = New System.Windows.Forms.Button
        Me.btnDeleteDoc = New System.Windows.Forms.Button
        Me.btnViewDoc = New System.Windows.Forms.Button
        Me.btnMainMenu = New System.Windows.Forms.Button
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnAttFil = New System.Windows.Forms.Button
        Me.btnSuppliers = New System.Windows.Forms.Button
        Me.btnCosts = New System.Windows.Forms.Button
        Me.btnNot = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.cboSupplier = New System.Windows.Forms.ComboBox
        Me.pnlReports = New System.Windows.Forms.Panel
        Me.rad3 = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.rad1 = New System.Windows.Forms.RadioButton
        Me.rad2 = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlNotes = New System.Windows.Forms.Panel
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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlToDoItem = New System.Windows.Forms.Panel
        Me.txtBMHairCos = New System.Windows.Forms.TextBox
        Me.txtBMJewelCos = New System.Windows.Forms.TextBox
        Me.txtBMShoeCos = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtBMDressCos = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtBMHairDes = New System.Windows.Forms.TextBox
        Me.txtBMHairNum = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtBMJewelDes = New System.Windows.Forms.TextBox
        Me.txtBMJewelNum = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtBMShoeDes = New System.Windows.Forms.TextBox
        Me.txtBMShoeNum = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtBMDressDes = New System.Windows.Forms.TextBox
        Me.txtBMDressNum = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtBHairDes = New System.Windows.Forms.TextBox
        Me.txtBHairCos = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtBLinDes = New System.Windows.Forms.TextBox
        Me.txtBLinCos = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtBJewelDes = New System.Windows.Forms.TextBox
        Me.txtBJewelCos = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtBShoeDes = New System.Windows.Forms.TextBox
        Me.txtBShoeCos = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtBTiaDes = New System.Windows.Forms.TextBox
        Me.txtBTiaCos = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtBVeilDes = New System.Windows.Forms.TextBox
        Me.txtBVeilCos = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtBDressDes = New System.Windows.Forms.TextBox
        Me.txtBDressCos = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.datAltFitDat2 = New System.Windows.Forms.DateTimePicker
        Me.chkAltFitDat2 = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.datAltDat = New System.Windows.Forms.DateTimePicker
        Me.chkAltDat = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.datAltDat2 = New System.Windows.Forms.DateTimePicker
        Me.chkAltDat2 = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.datAltFitDat = New System.Windows.Forms.DateTimePicker
        Me.chkAltFitDat = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.datFitDat2 = New System.Windows.Forms.DateTimePicker
        Me.chkFitDat2 = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboDelCol = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtDelInfo = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtDelWho = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.datDelDat = New System.Windows.Forms.DateTimePicker
        Me.chkDelDat = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.datOrdDat = New System.Windows.Forms.DateTimePicker
        Me.chkOrdDat = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.datFitDat = New System.Windows.Forms.DateTimePicker
        Me.chkFitDat = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.datOrdDat2 = New System.Windows.Forms.DateTimePicker
        Me.chkOrdDat2 = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReports.SuspendLayout()
        Me.pnlNotes.SuspendLayout()
        Me.pnlAttach.SuspendLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToDoItem.SuspendLayout()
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
        Me.btnMainMenu2.Text = "Return to To List"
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
        'btnMainMenu4
        '
        Me.btnMainMenu4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu4.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu4.Name = "btnMainMenu4"
        Me.btnMainMenu4.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu4.TabIndex = 87
        Me.btnMainMenu4.TabStop = False
        Me.btnMainMenu4.Text = "Return to To Do List"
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
        Me.btnSaveNotes.TabStop = False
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
        Me.btnBack3.TabStop = False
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
        Me.btnPrintNotes.TabStop = False
        Me.btnPrintNotes.Text = "Print"
        Me.btnPrintNotes.UseVisualStyleBackColor = True
        '
        'btnMainMenu5
        '
        Me.btnMainMenu5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu5.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu5.Name = "btnMainMenu5"
        Me.btnMainMenu5.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu5.TabIndex = 87
        Me.btnMainMenu5.TabStop = False
        Me.btnMainMenu5.Text = "Return to To Do List"
        Me.btnMainMenu5.UseVisualStyleBackColor = True
        '
        'btnBack4
        '
        Me.btnBack4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack4.Location = New System.Drawing.Point(823, 500)
        Me.btnBack4.Name = "btnBack4"
        Me.btnBack4.Size = New System.Drawing.Size(150, 50)
        Me.btnBack4.TabIndex = 53
        Me.btnBack4.TabStop = False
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
        Me.btnSaveDoc.TabStop = False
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
        Me.btnDeleteDoc.TabStop = False
        Me.btnDeleteDoc.Text = "Delete Document"
        Me.btnDeleteDoc.UseVisualStyleBackColor = True
        '
        'btnViewDoc
        '
        Me.btnViewDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewDoc.Location = New System.Drawing.Point(770, 224)
        Me.btnViewDoc.Name = "btnViewDoc"
        Me.btnViewDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnViewDoc.TabIndex = 98
        Me.btnViewDoc.TabStop = False
        Me.btnViewDoc.Text = "View Document"
        Me.btnViewDoc.UseVisualStyleBackColor = True
        '
        'btnMainMenu
        '
        Me.btnMainMenu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu.Name = "btnMainMenu"
        Me.btnMainMenu.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu.TabIndex = 54
        Me.btnMainMenu.TabStop = False
        Me.btnMainMenu.Text = "Return to To Do List"
        Me.btnMainMenu.UseVisualStyleBackColor = True
        '
        'btnReports
        '
        Me.btnReports.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReports.Location = New System.Drawing.Point(3, 30)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(200, 25)
        Me.btnReports.TabIndex = 55
        Me.btnReports.TabStop = False
        Me.btnReports.Text = "Reports"
        Me.btnReports.UseVisualStyleBackColor = True
        '
        'btnAttFil
        '
        Me.btnAttFil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttFil.Location = New System.Drawing.Point(3, 57)
        Me.btnAttFil.Name = "btnAttFil"
        Me.btnAttFil.Size = New System.Drawing.Size(200, 25)
        Me.btnAttFil.TabIndex = 60
        Me.btnAttFil.TabStop = False
        Me.btnAttFil.Text = "Attached Files"
        Me.btnAttFil.UseVisualStyleBackColor = True
        '
        'btnSuppliers
        '
        Me.btnSuppliers.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuppliers.Location = New System.Drawing.Point(761, 3)
        Me.btnSuppliers.Name = "btnSuppliers"
        Me.btnSuppliers.Size = New System.Drawing.Size(200, 25)
        Me.btnSuppliers.TabIndex = 61
        Me.btnSuppliers.TabStop = False
        Me.btnSuppliers.Text = "Suppliers"
        Me.btnSuppliers.UseVisualStyleBackColor = True
        '
        'btnCosts
        '
        Me.btnCosts.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCosts.Location = New System.Drawing.Point(761, 30)
        Me.btnCosts.Name = "btnCosts"
        Me.btnCosts.Size = New System.Drawing.Size(200, 25)
        Me.btnCosts.TabIndex = 62
        Me.btnCosts.TabStop = False
        Me.btnCosts.Text = "Costs"
        Me.btnCosts.UseVisualStyleBackColor = True
        '
        'btnNot
        '
        Me.btnNot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNot.Location = New System.Drawing.Point(761, 57)
        Me.btnNot.Name = "btnNot"
        Me.btnNot.Size = New System.Drawing.Size(200, 25)
        Me.btnNot.TabIndex = 64
        Me.btnNot.TabStop = False
        Me.btnNot.Text = "Notes"
        Me.btnNot.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Purple
        Me.btnSave.Image = My.Resources.Resources._1save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Location = New System.Drawing.Point(806, 858)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(150, 45)
        Me.btnSave.TabIndex = 67
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'cboSupplier
        '
        Me.cboSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupplier.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSupplier.FormattingEnabled = True
        Me.cboSupplier.Location = New System.Drawing.Point(370, 98)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(440, 26)
        Me.cboSupplier.TabIndex = 1
        '
        'pnlReports
        '
        Me.pnlReports.AutoSize = True
        Me.pnlReports.Controls.Add(Me.rad3)
        Me.pnlReports.Controls.Add(Me.Label23)
        Me.pnlReports.Controls.Add(Me.rad1)
        Me.pnlReports.Controls.Add(Me.rad2)
        Me.pnlReports.Controls.Add(Me.Label8)
        Me.pnlReports.Controls.Add(Me.Label5)
        Me.pnlReports.Controls.Add(Me.btnBack)
        Me.pnlReports.Controls.Add(Me.btnPrint)
        Me.pnlReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlReports.Controls.Add(Me.Label3)
        Me.pnlReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlReports.Name = "pnlReports"
        Me.pnlReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlReports.TabIndex = 50
        Me.pnlReports.Visible = False
        '
        'rad3
        '
        Me.rad3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad3.Location = New System.Drawing.Point(640, 191)
        Me.rad3.Name = "rad3"
        Me.rad3.Size = New System.Drawing.Size(20, 20)
        Me.rad3.TabIndex = 75
        Me.rad3.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(319, 188)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(306, 27)
        Me.Label23.TabIndex = 74
        Me.Label23.Text = "Information, costs and notes"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rad1
        '
        Me.rad1.Checked = True
        Me.rad1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad1.Location = New System.Drawing.Point(640, 125)
        Me.rad1.Name = "rad1"
        Me.rad1.Size = New System.Drawing.Size(20, 20)
        Me.rad1.TabIndex = 73
        Me.rad1.TabStop = True
        Me.rad1.UseVisualStyleBackColor = True
        '
        'rad2
        '
        Me.rad2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad2.Location = New System.Drawing.Point(640, 158)
        Me.rad2.Name = "rad2"
        Me.rad2.Size = New System.Drawing.Size(20, 20)
        Me.rad2.TabIndex = 72
        Me.rad2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(319, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(306, 27)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "Information, supplier info and notes"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(319, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(306, 27)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Information and notes"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(126, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(727, 73)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Wedding and Bridesmaid Dresses Reports"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlNotes
        '
        Me.pnlNotes.AutoSize = True
        Me.pnlNotes.Controls.Add(Me.lblSupNam)
        Me.pnlNotes.Controls.Add(Me.btnPrintNotes)
        Me.pnlNotes.Controls.Add(Me.btnMainMenu4)
        Me.pnlNotes.Controls.Add(Me.txtNotes)
        Me.pnlNotes.Controls.Add(Me.Label29)
        Me.pnlNotes.Controls.Add(Me.btnSaveNotes)
        Me.pnlNotes.Controls.Add(Me.btnBack3)
        Me.pnlNotes.Controls.Add(Me.Label30)
        Me.pnlNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(979, 581)
        Me.pnlNotes.TabIndex = 53
        '
        'lblSupNam
        '
        Me.lblSupNam.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupNam.ForeColor = System.Drawing.Color.Black
        Me.lblSupNam.Location = New System.Drawing.Point(131, 79)
        Me.lblSupNam.Name = "lblSupNam"
        Me.lblSupNam.Size = New System.Drawing.Size(717, 43)
        Me.lblSupNam.TabIndex = 89
        Me.lblSupNam.Text = "Wedding Music"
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
        Me.Label30.Text = "To Do List Notes"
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
        Me.pnlAttach.Size = New System.Drawing.Size(979, 560)
        Me.pnlAttach.TabIndex = 54
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectFile.Location = New System.Drawing.Point(927, 122)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(32, 32)
        Me.btnSelectFile.TabIndex = 95
        Me.btnSelectFile.TabStop = False
        Me.btnSelectFile.Text = "..."
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(18, 163)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(116, 24)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "Description"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(18, 125)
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
        Me.lblSupNam2.Text = "Wedding Music"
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(189, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(592, 73)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Wedding and Bridesmaid Dresses"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlToDoItem
        '
        Me.pnlToDoItem.AutoScroll = True
        Me.pnlToDoItem.AutoSize = True
        Me.pnlToDoItem.Controls.Add(Me.txtBMHairCos)
        Me.pnlToDoItem.Controls.Add(Me.txtBMJewelCos)
        Me.pnlToDoItem.Controls.Add(Me.txtBMShoeCos)
        Me.pnlToDoItem.Controls.Add(Me.Label52)
        Me.pnlToDoItem.Controls.Add(Me.txtBMDressCos)
        Me.pnlToDoItem.Controls.Add(Me.Label45)
        Me.pnlToDoItem.Controls.Add(Me.txtBMHairDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBMHairNum)
        Me.pnlToDoItem.Controls.Add(Me.Label46)
        Me.pnlToDoItem.Controls.Add(Me.txtBMJewelDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBMJewelNum)
        Me.pnlToDoItem.Controls.Add(Me.Label47)
        Me.pnlToDoItem.Controls.Add(Me.txtBMShoeDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBMShoeNum)
        Me.pnlToDoItem.Controls.Add(Me.Label48)
        Me.pnlToDoItem.Controls.Add(Me.Label49)
        Me.pnlToDoItem.Controls.Add(Me.Label50)
        Me.pnlToDoItem.Controls.Add(Me.txtBMDressDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBMDressNum)
        Me.pnlToDoItem.Controls.Add(Me.Label51)
        Me.pnlToDoItem.Controls.Add(Me.Label44)
        Me.pnlToDoItem.Controls.Add(Me.txtBHairDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBHairCos)
        Me.pnlToDoItem.Controls.Add(Me.Label42)
        Me.pnlToDoItem.Controls.Add(Me.txtBLinDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBLinCos)
        Me.pnlToDoItem.Controls.Add(Me.Label43)
        Me.pnlToDoItem.Controls.Add(Me.txtBJewelDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBJewelCos)
        Me.pnlToDoItem.Controls.Add(Me.Label35)
        Me.pnlToDoItem.Controls.Add(Me.txtBShoeDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBShoeCos)
        Me.pnlToDoItem.Controls.Add(Me.Label41)
        Me.pnlToDoItem.Controls.Add(Me.txtBTiaDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBTiaCos)
        Me.pnlToDoItem.Controls.Add(Me.Label36)
        Me.pnlToDoItem.Controls.Add(Me.txtBVeilDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBVeilCos)
        Me.pnlToDoItem.Controls.Add(Me.Label37)
        Me.pnlToDoItem.Controls.Add(Me.Label38)
        Me.pnlToDoItem.Controls.Add(Me.Label39)
        Me.pnlToDoItem.Controls.Add(Me.txtBDressDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBDressCos)
        Me.pnlToDoItem.Controls.Add(Me.Label40)
        Me.pnlToDoItem.Controls.Add(Me.datAltFitDat2)
        Me.pnlToDoItem.Controls.Add(Me.chkAltFitDat2)
        Me.pnlToDoItem.Controls.Add(Me.Label31)
        Me.pnlToDoItem.Controls.Add(Me.datAltDat)
        Me.pnlToDoItem.Controls.Add(Me.chkAltDat)
        Me.pnlToDoItem.Controls.Add(Me.Label32)
        Me.pnlToDoItem.Controls.Add(Me.datAltDat2)
        Me.pnlToDoItem.Controls.Add(Me.chkAltDat2)
        Me.pnlToDoItem.Controls.Add(Me.Label33)
        Me.pnlToDoItem.Controls.Add(Me.datAltFitDat)
        Me.pnlToDoItem.Controls.Add(Me.chkAltFitDat)
        Me.pnlToDoItem.Controls.Add(Me.Label34)
        Me.pnlToDoItem.Controls.Add(Me.datFitDat2)
        Me.pnlToDoItem.Controls.Add(Me.chkFitDat2)
        Me.pnlToDoItem.Controls.Add(Me.Label26)
        Me.pnlToDoItem.Controls.Add(Me.cboDelCol)
        Me.pnlToDoItem.Controls.Add(Me.Label28)
        Me.pnlToDoItem.Controls.Add(Me.txtDelInfo)
        Me.pnlToDoItem.Controls.Add(Me.Label27)
        Me.pnlToDoItem.Controls.Add(Me.txtDelWho)
        Me.pnlToDoItem.Controls.Add(Me.Label17)
        Me.pnlToDoItem.Controls.Add(Me.datDelDat)
        Me.pnlToDoItem.Controls.Add(Me.chkDelDat)
        Me.pnlToDoItem.Controls.Add(Me.Label18)
        Me.pnlToDoItem.Controls.Add(Me.datOrdDat)
        Me.pnlToDoItem.Controls.Add(Me.chkOrdDat)
        Me.pnlToDoItem.Controls.Add(Me.Label13)
        Me.pnlToDoItem.Controls.Add(Me.datFitDat)
        Me.pnlToDoItem.Controls.Add(Me.chkFitDat)
        Me.pnlToDoItem.Controls.Add(Me.Label12)
        Me.pnlToDoItem.Controls.Add(Me.datOrdDat2)
        Me.pnlToDoItem.Controls.Add(Me.chkOrdDat2)
        Me.pnlToDoItem.Controls.Add(Me.Label11)
        Me.pnlToDoItem.Controls.Add(Me.Label19)
        Me.pnlToDoItem.Controls.Add(Me.cboSupplier)
        Me.pnlToDoItem.Controls.Add(Me.btnNot)
        Me.pnlToDoItem.Controls.Add(Me.btnCosts)
        Me.pnlToDoItem.Controls.Add(Me.btnSuppliers)
        Me.pnlToDoItem.Controls.Add(Me.btnAttFil)
        Me.pnlToDoItem.Controls.Add(Me.btnReports)
        Me.pnlToDoItem.Controls.Add(Me.btnMainMenu)
        Me.pnlToDoItem.Controls.Add(Me.Label1)
        Me.pnlToDoItem.Controls.Add(Me.btnDelete)
        Me.pnlToDoItem.Controls.Add(Me.btnCancel)
        Me.pnlToDoItem.Controls.Add(Me.btnUpdate)
        Me.pnlToDoItem.Controls.Add(Me.btnSave)
        Me.pnlToDoItem.Location = New System.Drawing.Point(5, 90)
        Me.pnlToDoItem.Name = "pnlToDoItem"
        Me.pnlToDoItem.Size = New System.Drawing.Size(979, 958)
        Me.pnlToDoItem.TabIndex = 51
        '
        'txtBMHairCos
        '
        Me.txtBMHairCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMHairCos.Location = New System.Drawing.Point(485, 472)
        Me.txtBMHairCos.MaxLength = 8
        Me.txtBMHairCos.Name = "txtBMHairCos"
        Me.txtBMHairCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBMHairCos.TabIndex = 26
        '
        'txtBMJewelCos
        '
        Me.txtBMJewelCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMJewelCos.Location = New System.Drawing.Point(485, 445)
        Me.txtBMJewelCos.MaxLength = 8
        Me.txtBMJewelCos.Name = "txtBMJewelCos"
        Me.txtBMJewelCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBMJewelCos.TabIndex = 23
        '
        'txtBMShoeCos
        '
        Me.txtBMShoeCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMShoeCos.Location = New System.Drawing.Point(485, 418)
        Me.txtBMShoeCos.MaxLength = 8
        Me.txtBMShoeCos.Name = "txtBMShoeCos"
        Me.txtBMShoeCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBMShoeCos.TabIndex = 20
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(485, 366)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(81, 18)
        Me.Label52.TabIndex = 267
        Me.Label52.Text = "Cost Each"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtBMDressCos
        '
        Me.txtBMDressCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMDressCos.Location = New System.Drawing.Point(485, 391)
        Me.txtBMDressCos.MaxLength = 8
        Me.txtBMDressCos.Name = "txtBMDressCos"
        Me.txtBMDressCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBMDressCos.TabIndex = 17
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(139, 366)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(105, 19)
        Me.Label45.TabIndex = 265
        Me.Label45.Text = "Bridesmaids"
        '
        'txtBMHairDes
        '
        Me.txtBMHairDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMHairDes.Location = New System.Drawing.Point(595, 472)
        Me.txtBMHairDes.MaxLength = 50
        Me.txtBMHairDes.Name = "txtBMHairDes"
        Me.txtBMHairDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBMHairDes.TabIndex = 27
        '
        'txtBMHairNum
        '
        Me.txtBMHairNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMHairNum.Location = New System.Drawing.Point(370, 472)
        Me.txtBMHairNum.MaxLength = 2
        Me.txtBMHairNum.Name = "txtBMHairNum"
        Me.txtBMHairNum.Size = New System.Drawing.Size(80, 26)
        Me.txtBMHairNum.TabIndex = 25
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(139, 475)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(126, 18)
        Me.Label46.TabIndex = 262
        Me.Label46.Text = "Hair accessories"
        '
        'txtBMJewelDes
        '
        Me.txtBMJewelDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMJewelDes.Location = New System.Drawing.Point(595, 445)
        Me.txtBMJewelDes.MaxLength = 50
        Me.txtBMJewelDes.Name = "txtBMJewelDes"
        Me.txtBMJewelDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBMJewelDes.TabIndex = 24
        '
        'txtBMJewelNum
        '
        Me.txtBMJewelNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMJewelNum.Location = New System.Drawing.Point(370, 445)
        Me.txtBMJewelNum.MaxLength = 2
        Me.txtBMJewelNum.Name = "txtBMJewelNum"
        Me.txtBMJewelNum.Size = New System.Drawing.Size(80, 26)
        Me.txtBMJewelNum.TabIndex = 22
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(139, 448)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 18)
        Me.Label47.TabIndex = 259
        Me.Label47.Text = "Jewellery"
        '
        'txtBMShoeDes
        '
        Me.txtBMShoeDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMShoeDes.Location = New System.Drawing.Point(595, 418)
        Me.txtBMShoeDes.MaxLength = 50
        Me.txtBMShoeDes.Name = "txtBMShoeDes"
        Me.txtBMShoeDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBMShoeDes.TabIndex = 21
        '
        'txtBMShoeNum
        '
        Me.txtBMShoeNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMShoeNum.Location = New System.Drawing.Point(370, 418)
        Me.txtBMShoeNum.MaxLength = 2
        Me.txtBMShoeNum.Name = "txtBMShoeNum"
        Me.txtBMShoeNum.Size = New System.Drawing.Size(80, 26)
        Me.txtBMShoeNum.TabIndex = 19
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(139, 421)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 18)
        Me.Label48.TabIndex = 256
        Me.Label48.Text = "Shoes"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(719, 366)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(88, 18)
        Me.Label49.TabIndex = 255
        Me.Label49.Text = "Description"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(348, 366)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(125, 18)
        Me.Label50.TabIndex = 254
        Me.Label50.Text = "Number required"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtBMDressDes
        '
        Me.txtBMDressDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMDressDes.Location = New System.Drawing.Point(595, 391)
        Me.txtBMDressDes.MaxLength = 50
        Me.txtBMDressDes.Name = "txtBMDressDes"
        Me.txtBMDressDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBMDressDes.TabIndex = 18
        '
        'txtBMDressNum
        '
        Me.txtBMDressNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMDressNum.Location = New System.Drawing.Point(370, 391)
        Me.txtBMDressNum.MaxLength = 2
        Me.txtBMDressNum.Name = "txtBMDressNum"
        Me.txtBMDressNum.Size = New System.Drawing.Size(80, 26)
        Me.txtBMDressNum.TabIndex = 16
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(139, 394)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(50, 18)
        Me.Label51.TabIndex = 251
        Me.Label51.Text = "Dress"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(139, 140)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 19)
        Me.Label44.TabIndex = 250
        Me.Label44.Text = "Bride"
        '
        'txtBHairDes
        '
        Me.txtBHairDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBHairDes.Location = New System.Drawing.Point(473, 326)
        Me.txtBHairDes.MaxLength = 50
        Me.txtBHairDes.Name = "txtBHairDes"
        Me.txtBHairDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBHairDes.TabIndex = 15
        '
        'txtBHairCos
        '
        Me.txtBHairCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBHairCos.Location = New System.Drawing.Point(370, 326)
        Me.txtBHairCos.MaxLength = 8
        Me.txtBHairCos.Name = "txtBHairCos"
        Me.txtBHairCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBHairCos.TabIndex = 14
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(139, 329)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(126, 18)
        Me.Label42.TabIndex = 247
        Me.Label42.Text = "Hair accessories"
        '
        'txtBLinDes
        '
        Me.txtBLinDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBLinDes.Location = New System.Drawing.Point(473, 299)
        Me.txtBLinDes.MaxLength = 50
        Me.txtBLinDes.Name = "txtBLinDes"
        Me.txtBLinDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBLinDes.TabIndex = 13
        '
        'txtBLinCos
        '
        Me.txtBLinCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBLinCos.Location = New System.Drawing.Point(370, 299)
        Me.txtBLinCos.MaxLength = 8
        Me.txtBLinCos.Name = "txtBLinCos"
        Me.txtBLinCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBLinCos.TabIndex = 12
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(139, 302)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(65, 18)
        Me.Label43.TabIndex = 244
        Me.Label43.Text = "Lingerie"
        '
        'txtBJewelDes
        '
        Me.txtBJewelDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBJewelDes.Location = New System.Drawing.Point(473, 273)
        Me.txtBJewelDes.MaxLength = 50
        Me.txtBJewelDes.Name = "txtBJewelDes"
        Me.txtBJewelDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBJewelDes.TabIndex = 11
        '
        'txtBJewelCos
        '
        Me.txtBJewelCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBJewelCos.Location = New System.Drawing.Point(370, 273)
        Me.txtBJewelCos.MaxLength = 8
        Me.txtBJewelCos.Name = "txtBJewelCos"
        Me.txtBJewelCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBJewelCos.TabIndex = 10
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(139, 276)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 18)
        Me.Label35.TabIndex = 241
        Me.Label35.Text = "Jewellery"
        '
        'txtBShoeDes
        '
        Me.txtBShoeDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBShoeDes.Location = New System.Drawing.Point(473, 246)
        Me.txtBShoeDes.MaxLength = 50
        Me.txtBShoeDes.Name = "txtBShoeDes"
        Me.txtBShoeDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBShoeDes.TabIndex = 9
        '
        'txtBShoeCos
        '
        Me.txtBShoeCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBShoeCos.Location = New System.Drawing.Point(370, 246)
        Me.txtBShoeCos.MaxLength = 8
        Me.txtBShoeCos.Name = "txtBShoeCos"
        Me.txtBShoeCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBShoeCos.TabIndex = 8
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(139, 249)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 18)
        Me.Label41.TabIndex = 238
        Me.Label41.Text = "Shoes"
        '
        'txtBTiaDes
        '
        Me.txtBTiaDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBTiaDes.Location = New System.Drawing.Point(473, 219)
        Me.txtBTiaDes.MaxLength = 50
        Me.txtBTiaDes.Name = "txtBTiaDes"
        Me.txtBTiaDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBTiaDes.TabIndex = 7
        '
        'txtBTiaCos
        '
        Me.txtBTiaCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBTiaCos.Location = New System.Drawing.Point(370, 219)
        Me.txtBTiaCos.MaxLength = 8
        Me.txtBTiaCos.Name = "txtBTiaCos"
        Me.txtBTiaCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBTiaCos.TabIndex = 6
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(139, 222)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 18)
        Me.Label36.TabIndex = 235
        Me.Label36.Text = "Tiara"
        '
        'txtBVeilDes
        '
        Me.txtBVeilDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBVeilDes.Location = New System.Drawing.Point(473, 192)
        Me.txtBVeilDes.MaxLength = 50
        Me.txtBVeilDes.Name = "txtBVeilDes"
        Me.txtBVeilDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBVeilDes.TabIndex = 5
        '
        'txtBVeilCos
        '
        Me.txtBVeilCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBVeilCos.Location = New System.Drawing.Point(370, 192)
        Me.txtBVeilCos.MaxLength = 8
        Me.txtBVeilCos.Name = "txtBVeilCos"
        Me.txtBVeilCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBVeilCos.TabIndex = 4
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(139, 195)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 18)
        Me.Label37.TabIndex = 232
        Me.Label37.Text = "Veil"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(597, 140)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 18)
        Me.Label38.TabIndex = 231
        Me.Label38.Text = "Description"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(390, 140)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 18)
        Me.Label39.TabIndex = 230
        Me.Label39.Text = "Cost"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtBDressDes
        '
        Me.txtBDressDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBDressDes.Location = New System.Drawing.Point(473, 165)
        Me.txtBDressDes.MaxLength = 50
        Me.txtBDressDes.Name = "txtBDressDes"
        Me.txtBDressDes.Size = New System.Drawing.Size(337, 26)
        Me.txtBDressDes.TabIndex = 3
        '
        'txtBDressCos
        '
        Me.txtBDressCos.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBDressCos.Location = New System.Drawing.Point(370, 165)
        Me.txtBDressCos.MaxLength = 8
        Me.txtBDressCos.Name = "txtBDressCos"
        Me.txtBDressCos.Size = New System.Drawing.Size(80, 26)
        Me.txtBDressCos.TabIndex = 2
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(139, 168)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(159, 18)
        Me.Label40.TabIndex = 227
        Me.Label40.Text = "Wedding dress / outfit"
        '
        'datAltFitDat2
        '
        Me.datAltFitDat2.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltFitDat2.CustomFormat = "dd/mm/yyyy"
        Me.datAltFitDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltFitDat2.Location = New System.Drawing.Point(428, 700)
        Me.datAltFitDat2.Name = "datAltFitDat2"
        Me.datAltFitDat2.Size = New System.Drawing.Size(250, 26)
        Me.datAltFitDat2.TabIndex = 43
        Me.datAltFitDat2.Visible = False
        '
        'chkAltFitDat2
        '
        Me.chkAltFitDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAltFitDat2.Location = New System.Drawing.Point(399, 703)
        Me.chkAltFitDat2.Name = "chkAltFitDat2"
        Me.chkAltFitDat2.Size = New System.Drawing.Size(32, 20)
        Me.chkAltFitDat2.TabIndex = 42
        Me.chkAltFitDat2.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(71, 704)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(283, 18)
        Me.Label31.TabIndex = 217
        Me.Label31.Text = "Bridesmaid(s) alteration final fitting date"
        '
        'datAltDat
        '
        Me.datAltDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltDat.CustomFormat = "dd/mm/yyyy"
        Me.datAltDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltDat.Location = New System.Drawing.Point(428, 622)
        Me.datAltDat.Name = "datAltDat"
        Me.datAltDat.Size = New System.Drawing.Size(250, 26)
        Me.datAltDat.TabIndex = 37
        Me.datAltDat.Visible = False
        '
        'chkAltDat
        '
        Me.chkAltDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAltDat.Location = New System.Drawing.Point(399, 625)
        Me.chkAltDat.Name = "chkAltDat"
        Me.chkAltDat.Size = New System.Drawing.Size(32, 20)
        Me.chkAltDat.TabIndex = 36
        Me.chkAltDat.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(71, 626)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(149, 18)
        Me.Label32.TabIndex = 214
        Me.Label32.Text = "Bride alteration date"
        '
        'datAltDat2
        '
        Me.datAltDat2.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltDat2.CustomFormat = "dd/mm/yyyy"
        Me.datAltDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltDat2.Location = New System.Drawing.Point(428, 674)
        Me.datAltDat2.Name = "datAltDat2"
        Me.datAltDat2.Size = New System.Drawing.Size(250, 26)
        Me.datAltDat2.TabIndex = 41
        Me.datAltDat2.Visible = False
        '
        'chkAltDat2
        '
        Me.chkAltDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAltDat2.Location = New System.Drawing.Point(399, 677)
        Me.chkAltDat2.Name = "chkAltDat2"
        Me.chkAltDat2.Size = New System.Drawing.Size(32, 20)
        Me.chkAltDat2.TabIndex = 40
        Me.chkAltDat2.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(71, 678)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(210, 18)
        Me.Label33.TabIndex = 211
        Me.Label33.Text = "Bridesmaid(s) alteration date"
        '
        'datAltFitDat
        '
        Me.datAltFitDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltFitDat.CustomFormat = "dd/mm/yyyy"
        Me.datAltFitDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datAltFitDat.Location = New System.Drawing.Point(428, 648)
        Me.datAltFitDat.Name = "datAltFitDat"
        Me.datAltFitDat.Size = New System.Drawing.Size(250, 26)
        Me.datAltFitDat.TabIndex = 39
        Me.datAltFitDat.Visible = False
        '
        'chkAltFitDat
        '
        Me.chkAltFitDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAltFitDat.Location = New System.Drawing.Point(399, 651)
        Me.chkAltFitDat.Name = "chkAltFitDat"
        Me.chkAltFitDat.Size = New System.Drawing.Size(32, 20)
        Me.chkAltFitDat.TabIndex = 38
        Me.chkAltFitDat.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(71, 652)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(222, 18)
        Me.Label34.TabIndex = 208
        Me.Label34.Text = "Bride alteration final fitting date"
        '
        'datFitDat2
        '
        Me.datFitDat2.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFitDat2.CustomFormat = "dd/mm/yyyy"
        Me.datFitDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFitDat2.Location = New System.Drawing.Point(428, 596)
        Me.datFitDat2.Name = "datFitDat2"
        Me.datFitDat2.Size = New System.Drawing.Size(250, 26)
        Me.datFitDat2.TabIndex = 35
        Me.datFitDat2.Visible = False
        '
        'chkFitDat2
        '
        Me.chkFitDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFitDat2.Location = New System.Drawing.Point(399, 599)
        Me.chkFitDat2.Name = "chkFitDat2"
        Me.chkFitDat2.Size = New System.Drawing.Size(32, 20)
        Me.chkFitDat2.TabIndex = 34
        Me.chkFitDat2.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(71, 600)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(197, 18)
        Me.Label26.TabIndex = 205
        Me.Label26.Text = "Bridesmaid final fitting date"
        '
        'cboDelCol
        '
        Me.cboDelCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDelCol.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDelCol.FormattingEnabled = True
        Me.cboDelCol.Items.AddRange(New Object() {"Delivered", "Collected"})
        Me.cboDelCol.Location = New System.Drawing.Point(428, 764)
        Me.cboDelCol.Name = "cboDelCol"
        Me.cboDelCol.Size = New System.Drawing.Size(250, 26)
        Me.cboDelCol.TabIndex = 46
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(71, 768)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(168, 18)
        Me.Label28.TabIndex = 203
        Me.Label28.Text = "Delivered or collected?"
        '
        'txtDelInfo
        '
        Me.txtDelInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelInfo.Location = New System.Drawing.Point(428, 816)
        Me.txtDelInfo.MaxLength = 255
        Me.txtDelInfo.Name = "txtDelInfo"
        Me.txtDelInfo.Size = New System.Drawing.Size(440, 26)
        Me.txtDelInfo.TabIndex = 48
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(71, 820)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(222, 18)
        Me.Label27.TabIndex = 201
        Me.Label27.Text = "Delivery / collection information"
        '
        'txtDelWho
        '
        Me.txtDelWho.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelWho.Location = New System.Drawing.Point(428, 790)
        Me.txtDelWho.MaxLength = 255
        Me.txtDelWho.Name = "txtDelWho"
        Me.txtDelWho.Size = New System.Drawing.Size(440, 26)
        Me.txtDelWho.TabIndex = 47
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(71, 794)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(180, 18)
        Me.Label17.TabIndex = 199
        Me.Label17.Text = "Who will deliver / collect?"
        '
        'datDelDat
        '
        Me.datDelDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datDelDat.CustomFormat = "dd/mm/yyyy"
        Me.datDelDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datDelDat.Location = New System.Drawing.Point(428, 738)
        Me.datDelDat.Name = "datDelDat"
        Me.datDelDat.Size = New System.Drawing.Size(250, 26)
        Me.datDelDat.TabIndex = 45
        Me.datDelDat.Visible = False
        '
        'chkDelDat
        '
        Me.chkDelDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelDat.Location = New System.Drawing.Point(399, 741)
        Me.chkDelDat.Name = "chkDelDat"
        Me.chkDelDat.Size = New System.Drawing.Size(32, 20)
        Me.chkDelDat.TabIndex = 44
        Me.chkDelDat.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(71, 742)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(193, 18)
        Me.Label18.TabIndex = 196
        Me.Label18.Text = "Date of delivery / collection"
        '
        'datOrdDat
        '
        Me.datOrdDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datOrdDat.CustomFormat = "dd/mm/yyyy"
        Me.datOrdDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datOrdDat.Location = New System.Drawing.Point(428, 518)
        Me.datOrdDat.Name = "datOrdDat"
        Me.datOrdDat.Size = New System.Drawing.Size(250, 26)
        Me.datOrdDat.TabIndex = 29
        Me.datOrdDat.Visible = False
        '
        'chkOrdDat
        '
        Me.chkOrdDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdDat.Location = New System.Drawing.Point(399, 521)
        Me.chkOrdDat.Name = "chkOrdDat"
        Me.chkOrdDat.Size = New System.Drawing.Size(32, 20)
        Me.chkOrdDat.TabIndex = 28
        Me.chkOrdDat.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(71, 522)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(249, 18)
        Me.Label13.TabIndex = 117
        Me.Label13.Text = "Date the brides dress was ordered"
        '
        'datFitDat
        '
        Me.datFitDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFitDat.CustomFormat = "dd/mm/yyyy"
        Me.datFitDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFitDat.Location = New System.Drawing.Point(428, 570)
        Me.datFitDat.Name = "datFitDat"
        Me.datFitDat.Size = New System.Drawing.Size(250, 26)
        Me.datFitDat.TabIndex = 33
        Me.datFitDat.Visible = False
        '
        'chkFitDat
        '
        Me.chkFitDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFitDat.Location = New System.Drawing.Point(399, 573)
        Me.chkFitDat.Name = "chkFitDat"
        Me.chkFitDat.Size = New System.Drawing.Size(32, 20)
        Me.chkFitDat.TabIndex = 32
        Me.chkFitDat.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(71, 574)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(154, 18)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Bride final fitting date"
        '
        'datOrdDat2
        '
        Me.datOrdDat2.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datOrdDat2.CustomFormat = "dd/mm/yyyy"
        Me.datOrdDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datOrdDat2.Location = New System.Drawing.Point(428, 544)
        Me.datOrdDat2.Name = "datOrdDat2"
        Me.datOrdDat2.Size = New System.Drawing.Size(250, 26)
        Me.datOrdDat2.TabIndex = 31
        Me.datOrdDat2.Visible = False
        '
        'chkOrdDat2
        '
        Me.chkOrdDat2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdDat2.Location = New System.Drawing.Point(399, 547)
        Me.chkOrdDat2.Name = "chkOrdDat2"
        Me.chkOrdDat2.Size = New System.Drawing.Size(32, 20)
        Me.chkOrdDat2.TabIndex = 30
        Me.chkOrdDat2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(71, 548)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(315, 18)
        Me.Label11.TabIndex = 103
        Me.Label11.Text = "Date the bridesmaids dresses were ordered"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(139, 101)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 18)
        Me.Label19.TabIndex = 80
        Me.Label19.Text = "Supplier name"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Image = My.Resources.Resources._1delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.Location = New System.Drawing.Point(806, 910)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(150, 45)
        Me.btnDelete.TabIndex = 270
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = My.Resources.Resources._1cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(806, 910)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 45)
        Me.btnCancel.TabIndex = 269
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Image = My.Resources.Resources._1update
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.Location = New System.Drawing.Point(806, 858)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdate.TabIndex = 268
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'frmDress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlToDoItem)
        Me.Controls.Add(Me.pnlAttach)
        Me.Controls.Add(Me.pnlNotes)
        Me.Controls.Add(Me.pnlReports)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDress"
        Me.Text = "Confetti and Cake Professional - Wedding and Bridesmaid Dresses"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReports.ResumeLayout(False)
        Me.pnlNotes.ResumeLayout(False)
        Me.pnlNotes.PerformLayout()
        Me.pnlAttach.ResumeLayout(False)
        Me.pnlAttach.PerformLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToDoItem.ResumeLayout(False)
        Me.pnlToDoItem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
