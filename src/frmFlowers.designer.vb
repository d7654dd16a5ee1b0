Partial Class frmFlowers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFlowers))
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
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtPewDes = New System.Windows.Forms.TextBox
        Me.txtPewNum = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtRegDes = New System.Windows.Forms.TextBox
        Me.txtRegNum = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtAltarDes = New System.Windows.Forms.TextBox
        Me.txtAltarNum = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtButDes = New System.Windows.Forms.TextBox
        Me.txtButNum = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtCakeDes = New System.Windows.Forms.TextBox
        Me.txtCakeNum = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtFGPosDes = New System.Windows.Forms.TextBox
        Me.txtFGPosNum = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtTableDes = New System.Windows.Forms.TextBox
        Me.txtTableNum = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtBMBouDes = New System.Windows.Forms.TextBox
        Me.txtBMBouNum = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRecDes = New System.Windows.Forms.TextBox
        Me.txtRecNum = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtBBouDes = New System.Windows.Forms.TextBox
        Me.txtBBouNum = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboDelCol = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtDelInfo = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtDelWho = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.datDelDat = New System.Windows.Forms.DateTimePicker
        Me.chkDelDat = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.datConDat = New System.Windows.Forms.DateTimePicker
        Me.chkConDat = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.datBkCon = New System.Windows.Forms.DateTimePicker
        Me.chkBkCon = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.datProvBkDat = New System.Windows.Forms.DateTimePicker
        Me.chkProvBkDat = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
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
        'btnMainMenu5
        '
        Me.btnMainMenu5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu5.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu5.Name = "btnMainMenu5"
        Me.btnMainMenu5.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu5.TabIndex = 87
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
        Me.btnViewDoc.Location = New System.Drawing.Point(770, 224)
        Me.btnViewDoc.Name = "btnViewDoc"
        Me.btnViewDoc.Size = New System.Drawing.Size(150, 25)
        Me.btnViewDoc.TabIndex = 98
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
        Me.btnSuppliers.Location = New System.Drawing.Point(773, 3)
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
        Me.btnCosts.Location = New System.Drawing.Point(773, 30)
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
        Me.btnNot.Location = New System.Drawing.Point(773, 57)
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
        Me.btnSave.Location = New System.Drawing.Point(823, 456)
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
        Me.cboSupplier.Location = New System.Drawing.Point(328, 96)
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
        Me.rad3.Location = New System.Drawing.Point(640, 194)
        Me.rad3.Name = "rad3"
        Me.rad3.Size = New System.Drawing.Size(20, 20)
        Me.rad3.TabIndex = 75
        Me.rad3.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(319, 191)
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
        Me.rad1.Location = New System.Drawing.Point(640, 128)
        Me.rad1.Name = "rad1"
        Me.rad1.Size = New System.Drawing.Size(20, 20)
        Me.rad1.TabIndex = 73
        Me.rad1.TabStop = True
        Me.rad1.UseVisualStyleBackColor = True
        '
        'rad2
        '
        Me.rad2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad2.Location = New System.Drawing.Point(640, 161)
        Me.rad2.Name = "rad2"
        Me.rad2.Size = New System.Drawing.Size(20, 20)
        Me.rad2.TabIndex = 72
        Me.rad2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(319, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(306, 27)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "Information, supplier info and notes"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(319, 125)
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
        Me.Label3.Location = New System.Drawing.Point(145, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(689, 73)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Wedding Music Reports"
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
        Me.Label20.Location = New System.Drawing.Point(19, 166)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(116, 24)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "Description"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(19, 128)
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
        Me.Label1.Location = New System.Drawing.Point(210, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(558, 73)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Flowers"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlToDoItem
        '
        Me.pnlToDoItem.AutoSize = True
        Me.pnlToDoItem.Controls.Add(Me.btnDelete)
        Me.pnlToDoItem.Controls.Add(Me.btnCancel)
        Me.pnlToDoItem.Controls.Add(Me.txtPewDes)
        Me.pnlToDoItem.Controls.Add(Me.txtPewNum)
        Me.pnlToDoItem.Controls.Add(Me.Label38)
        Me.pnlToDoItem.Controls.Add(Me.txtRegDes)
        Me.pnlToDoItem.Controls.Add(Me.txtRegNum)
        Me.pnlToDoItem.Controls.Add(Me.Label39)
        Me.pnlToDoItem.Controls.Add(Me.txtAltarDes)
        Me.pnlToDoItem.Controls.Add(Me.txtAltarNum)
        Me.pnlToDoItem.Controls.Add(Me.Label40)
        Me.pnlToDoItem.Controls.Add(Me.txtButDes)
        Me.pnlToDoItem.Controls.Add(Me.txtButNum)
        Me.pnlToDoItem.Controls.Add(Me.Label41)
        Me.pnlToDoItem.Controls.Add(Me.txtCakeDes)
        Me.pnlToDoItem.Controls.Add(Me.txtCakeNum)
        Me.pnlToDoItem.Controls.Add(Me.Label34)
        Me.pnlToDoItem.Controls.Add(Me.txtFGPosDes)
        Me.pnlToDoItem.Controls.Add(Me.txtFGPosNum)
        Me.pnlToDoItem.Controls.Add(Me.Label35)
        Me.pnlToDoItem.Controls.Add(Me.txtTableDes)
        Me.pnlToDoItem.Controls.Add(Me.txtTableNum)
        Me.pnlToDoItem.Controls.Add(Me.Label32)
        Me.pnlToDoItem.Controls.Add(Me.txtBMBouDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBMBouNum)
        Me.pnlToDoItem.Controls.Add(Me.Label33)
        Me.pnlToDoItem.Controls.Add(Me.Label6)
        Me.pnlToDoItem.Controls.Add(Me.Label9)
        Me.pnlToDoItem.Controls.Add(Me.txtRecDes)
        Me.pnlToDoItem.Controls.Add(Me.txtRecNum)
        Me.pnlToDoItem.Controls.Add(Me.Label31)
        Me.pnlToDoItem.Controls.Add(Me.Label26)
        Me.pnlToDoItem.Controls.Add(Me.Label10)
        Me.pnlToDoItem.Controls.Add(Me.txtBBouDes)
        Me.pnlToDoItem.Controls.Add(Me.txtBBouNum)
        Me.pnlToDoItem.Controls.Add(Me.Label16)
        Me.pnlToDoItem.Controls.Add(Me.cboDelCol)
        Me.pnlToDoItem.Controls.Add(Me.Label28)
        Me.pnlToDoItem.Controls.Add(Me.txtDelInfo)
        Me.pnlToDoItem.Controls.Add(Me.Label27)
        Me.pnlToDoItem.Controls.Add(Me.txtDelWho)
        Me.pnlToDoItem.Controls.Add(Me.Label17)
        Me.pnlToDoItem.Controls.Add(Me.datDelDat)
        Me.pnlToDoItem.Controls.Add(Me.chkDelDat)
        Me.pnlToDoItem.Controls.Add(Me.Label18)
        Me.pnlToDoItem.Controls.Add(Me.datConDat)
        Me.pnlToDoItem.Controls.Add(Me.chkConDat)
        Me.pnlToDoItem.Controls.Add(Me.Label13)
        Me.pnlToDoItem.Controls.Add(Me.datBkCon)
        Me.pnlToDoItem.Controls.Add(Me.chkBkCon)
        Me.pnlToDoItem.Controls.Add(Me.Label12)
        Me.pnlToDoItem.Controls.Add(Me.datProvBkDat)
        Me.pnlToDoItem.Controls.Add(Me.chkProvBkDat)
        Me.pnlToDoItem.Controls.Add(Me.Label11)
        Me.pnlToDoItem.Controls.Add(Me.Label19)
        Me.pnlToDoItem.Controls.Add(Me.cboSupplier)
        Me.pnlToDoItem.Controls.Add(Me.btnSave)
        Me.pnlToDoItem.Controls.Add(Me.btnNot)
        Me.pnlToDoItem.Controls.Add(Me.btnCosts)
        Me.pnlToDoItem.Controls.Add(Me.btnSuppliers)
        Me.pnlToDoItem.Controls.Add(Me.btnAttFil)
        Me.pnlToDoItem.Controls.Add(Me.btnReports)
        Me.pnlToDoItem.Controls.Add(Me.btnMainMenu)
        Me.pnlToDoItem.Controls.Add(Me.Label1)
        Me.pnlToDoItem.Controls.Add(Me.btnUpdate)
        Me.pnlToDoItem.Location = New System.Drawing.Point(5, 90)
        Me.pnlToDoItem.Name = "pnlToDoItem"
        Me.pnlToDoItem.Size = New System.Drawing.Size(980, 581)
        Me.pnlToDoItem.TabIndex = 51
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Image = My.Resources.Resources._1delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.Location = New System.Drawing.Point(823, 509)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(150, 45)
        Me.btnDelete.TabIndex = 186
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
        Me.btnCancel.Location = New System.Drawing.Point(823, 509)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 45)
        Me.btnCancel.TabIndex = 185
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'txtPewDes
        '
        Me.txtPewDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPewDes.Location = New System.Drawing.Point(709, 271)
        Me.txtPewDes.MaxLength = 50
        Me.txtPewDes.Name = "txtPewDes"
        Me.txtPewDes.Size = New System.Drawing.Size(268, 26)
        Me.txtPewDes.TabIndex = 21
        '
        'txtPewNum
        '
        Me.txtPewNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPewNum.Location = New System.Drawing.Point(650, 271)
        Me.txtPewNum.MaxLength = 3
        Me.txtPewNum.Name = "txtPewNum"
        Me.txtPewNum.Size = New System.Drawing.Size(53, 26)
        Me.txtPewNum.TabIndex = 20
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(502, 276)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(77, 18)
        Me.Label38.TabIndex = 183
        Me.Label38.Text = "Pew ends"
        '
        'txtRegDes
        '
        Me.txtRegDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegDes.Location = New System.Drawing.Point(224, 273)
        Me.txtRegDes.MaxLength = 50
        Me.txtRegDes.Name = "txtRegDes"
        Me.txtRegDes.Size = New System.Drawing.Size(268, 26)
        Me.txtRegDes.TabIndex = 11
        '
        'txtRegNum
        '
        Me.txtRegNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNum.Location = New System.Drawing.Point(166, 273)
        Me.txtRegNum.MaxLength = 3
        Me.txtRegNum.Name = "txtRegNum"
        Me.txtRegNum.Size = New System.Drawing.Size(53, 26)
        Me.txtRegNum.TabIndex = 10
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(2, 276)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(118, 18)
        Me.Label39.TabIndex = 180
        Me.Label39.Text = "Registrars table"
        '
        'txtAltarDes
        '
        Me.txtAltarDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAltarDes.Location = New System.Drawing.Point(709, 244)
        Me.txtAltarDes.MaxLength = 50
        Me.txtAltarDes.Name = "txtAltarDes"
        Me.txtAltarDes.Size = New System.Drawing.Size(268, 26)
        Me.txtAltarDes.TabIndex = 19
        '
        'txtAltarNum
        '
        Me.txtAltarNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAltarNum.Location = New System.Drawing.Point(650, 244)
        Me.txtAltarNum.MaxLength = 3
        Me.txtAltarNum.Name = "txtAltarNum"
        Me.txtAltarNum.Size = New System.Drawing.Size(53, 26)
        Me.txtAltarNum.TabIndex = 18
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(502, 249)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(140, 18)
        Me.Label40.TabIndex = 177
        Me.Label40.Text = "Altar arrangements"
        '
        'txtButDes
        '
        Me.txtButDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtButDes.Location = New System.Drawing.Point(224, 246)
        Me.txtButDes.MaxLength = 50
        Me.txtButDes.Name = "txtButDes"
        Me.txtButDes.Size = New System.Drawing.Size(268, 26)
        Me.txtButDes.TabIndex = 9
        '
        'txtButNum
        '
        Me.txtButNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtButNum.Location = New System.Drawing.Point(166, 246)
        Me.txtButNum.MaxLength = 3
        Me.txtButNum.Name = "txtButNum"
        Me.txtButNum.Size = New System.Drawing.Size(53, 26)
        Me.txtButNum.TabIndex = 8
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(2, 249)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(89, 18)
        Me.Label41.TabIndex = 174
        Me.Label41.Text = "Buttonholes"
        '
        'txtCakeDes
        '
        Me.txtCakeDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCakeDes.Location = New System.Drawing.Point(709, 216)
        Me.txtCakeDes.MaxLength = 50
        Me.txtCakeDes.Name = "txtCakeDes"
        Me.txtCakeDes.Size = New System.Drawing.Size(268, 26)
        Me.txtCakeDes.TabIndex = 17
        '
        'txtCakeNum
        '
        Me.txtCakeNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCakeNum.Location = New System.Drawing.Point(650, 216)
        Me.txtCakeNum.MaxLength = 3
        Me.txtCakeNum.Name = "txtCakeNum"
        Me.txtCakeNum.Size = New System.Drawing.Size(53, 26)
        Me.txtCakeNum.TabIndex = 16
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(502, 221)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(84, 18)
        Me.Label34.TabIndex = 171
        Me.Label34.Text = "Cake table"
        '
        'txtFGPosDes
        '
        Me.txtFGPosDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFGPosDes.Location = New System.Drawing.Point(224, 218)
        Me.txtFGPosDes.MaxLength = 50
        Me.txtFGPosDes.Name = "txtFGPosDes"
        Me.txtFGPosDes.Size = New System.Drawing.Size(268, 26)
        Me.txtFGPosDes.TabIndex = 7
        '
        'txtFGPosNum
        '
        Me.txtFGPosNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFGPosNum.Location = New System.Drawing.Point(166, 218)
        Me.txtFGPosNum.MaxLength = 3
        Me.txtFGPosNum.Name = "txtFGPosNum"
        Me.txtFGPosNum.Size = New System.Drawing.Size(53, 26)
        Me.txtFGPosNum.TabIndex = 6
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(2, 221)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(139, 18)
        Me.Label35.TabIndex = 168
        Me.Label35.Text = "Flower girls posies"
        '
        'txtTableDes
        '
        Me.txtTableDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTableDes.Location = New System.Drawing.Point(709, 189)
        Me.txtTableDes.MaxLength = 50
        Me.txtTableDes.Name = "txtTableDes"
        Me.txtTableDes.Size = New System.Drawing.Size(268, 26)
        Me.txtTableDes.TabIndex = 15
        '
        'txtTableNum
        '
        Me.txtTableNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTableNum.Location = New System.Drawing.Point(650, 189)
        Me.txtTableNum.MaxLength = 3
        Me.txtTableNum.Name = "txtTableNum"
        Me.txtTableNum.Size = New System.Drawing.Size(53, 26)
        Me.txtTableNum.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(502, 194)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(133, 18)
        Me.Label32.TabIndex = 165
        Me.Label32.Text = "Table decorations"
        '
        'txtBMBouDes
        '
        Me.txtBMBouDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMBouDes.Location = New System.Drawing.Point(224, 191)
        Me.txtBMBouDes.MaxLength = 50
        Me.txtBMBouDes.Name = "txtBMBouDes"
        Me.txtBMBouDes.Size = New System.Drawing.Size(268, 26)
        Me.txtBMBouDes.TabIndex = 5
        '
        'txtBMBouNum
        '
        Me.txtBMBouNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBMBouNum.Location = New System.Drawing.Point(166, 191)
        Me.txtBMBouNum.MaxLength = 3
        Me.txtBMBouNum.Name = "txtBMBouNum"
        Me.txtBMBouNum.Size = New System.Drawing.Size(53, 26)
        Me.txtBMBouNum.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(2, 194)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(165, 18)
        Me.Label33.TabIndex = 162
        Me.Label33.Text = "Bridesmaids bouquets"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(799, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 18)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Description"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(645, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 18)
        Me.Label9.TabIndex = 160
        Me.Label9.Text = "Number"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtRecDes
        '
        Me.txtRecDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecDes.Location = New System.Drawing.Point(709, 162)
        Me.txtRecDes.MaxLength = 50
        Me.txtRecDes.Name = "txtRecDes"
        Me.txtRecDes.Size = New System.Drawing.Size(268, 26)
        Me.txtRecDes.TabIndex = 13
        '
        'txtRecNum
        '
        Me.txtRecNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecNum.Location = New System.Drawing.Point(650, 162)
        Me.txtRecNum.MaxLength = 3
        Me.txtRecNum.Name = "txtRecNum"
        Me.txtRecNum.Size = New System.Drawing.Size(53, 26)
        Me.txtRecNum.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(502, 167)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(143, 18)
        Me.Label31.TabIndex = 157
        Me.Label31.Text = "Reception entrance"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(314, 139)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 18)
        Me.Label26.TabIndex = 156
        Me.Label26.Text = "Description"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(161, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 18)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "Number"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtBBouDes
        '
        Me.txtBBouDes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBBouDes.Location = New System.Drawing.Point(224, 164)
        Me.txtBBouDes.MaxLength = 50
        Me.txtBBouDes.Name = "txtBBouDes"
        Me.txtBBouDes.Size = New System.Drawing.Size(268, 26)
        Me.txtBBouDes.TabIndex = 3
        '
        'txtBBouNum
        '
        Me.txtBBouNum.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBBouNum.Location = New System.Drawing.Point(166, 164)
        Me.txtBBouNum.MaxLength = 3
        Me.txtBBouNum.Name = "txtBBouNum"
        Me.txtBBouNum.Size = New System.Drawing.Size(53, 26)
        Me.txtBBouNum.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(114, 18)
        Me.Label16.TabIndex = 152
        Me.Label16.Text = "Brides bouquet"
        '
        'cboDelCol
        '
        Me.cboDelCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDelCol.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDelCol.FormattingEnabled = True
        Me.cboDelCol.Items.AddRange(New Object() {"Delivered", "Collected"})
        Me.cboDelCol.Location = New System.Drawing.Point(387, 429)
        Me.cboDelCol.Name = "cboDelCol"
        Me.cboDelCol.Size = New System.Drawing.Size(249, 26)
        Me.cboDelCol.TabIndex = 30
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(155, 432)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(168, 18)
        Me.Label28.TabIndex = 146
        Me.Label28.Text = "Delivered or collected?"
        '
        'txtDelInfo
        '
        Me.txtDelInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelInfo.Location = New System.Drawing.Point(387, 483)
        Me.txtDelInfo.MaxLength = 255
        Me.txtDelInfo.Name = "txtDelInfo"
        Me.txtDelInfo.Size = New System.Drawing.Size(430, 26)
        Me.txtDelInfo.TabIndex = 32
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(155, 486)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(222, 18)
        Me.Label27.TabIndex = 144
        Me.Label27.Text = "Delivery / collection information"
        '
        'txtDelWho
        '
        Me.txtDelWho.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelWho.Location = New System.Drawing.Point(387, 456)
        Me.txtDelWho.MaxLength = 255
        Me.txtDelWho.Name = "txtDelWho"
        Me.txtDelWho.Size = New System.Drawing.Size(430, 26)
        Me.txtDelWho.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(155, 459)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(180, 18)
        Me.Label17.TabIndex = 142
        Me.Label17.Text = "Who will deliver / collect?"
        '
        'datDelDat
        '
        Me.datDelDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datDelDat.CustomFormat = "dd/mm/yyyy"
        Me.datDelDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datDelDat.Location = New System.Drawing.Point(387, 402)
        Me.datDelDat.Name = "datDelDat"
        Me.datDelDat.Size = New System.Drawing.Size(249, 26)
        Me.datDelDat.TabIndex = 29
        Me.datDelDat.Visible = False
        '
        'chkDelDat
        '
        Me.chkDelDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelDat.Location = New System.Drawing.Point(361, 405)
        Me.chkDelDat.Name = "chkDelDat"
        Me.chkDelDat.Size = New System.Drawing.Size(32, 20)
        Me.chkDelDat.TabIndex = 28
        Me.chkDelDat.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(155, 405)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(193, 18)
        Me.Label18.TabIndex = 139
        Me.Label18.Text = "Date of delivery / collection"
        '
        'datConDat
        '
        Me.datConDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datConDat.CustomFormat = "dd/mm/yyyy"
        Me.datConDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datConDat.Location = New System.Drawing.Point(387, 316)
        Me.datConDat.Name = "datConDat"
        Me.datConDat.Size = New System.Drawing.Size(250, 26)
        Me.datConDat.TabIndex = 23
        Me.datConDat.Visible = False
        '
        'chkConDat
        '
        Me.chkConDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConDat.Location = New System.Drawing.Point(361, 319)
        Me.chkConDat.Name = "chkConDat"
        Me.chkConDat.Size = New System.Drawing.Size(32, 20)
        Me.chkConDat.TabIndex = 22
        Me.chkConDat.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(155, 322)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 18)
        Me.Label13.TabIndex = 117
        Me.Label13.Text = "Date of consultation"
        '
        'datBkCon
        '
        Me.datBkCon.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datBkCon.CustomFormat = "dd/mm/yyyy"
        Me.datBkCon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datBkCon.Location = New System.Drawing.Point(387, 373)
        Me.datBkCon.Name = "datBkCon"
        Me.datBkCon.Size = New System.Drawing.Size(250, 26)
        Me.datBkCon.TabIndex = 27
        Me.datBkCon.Visible = False
        '
        'chkBkCon
        '
        Me.chkBkCon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBkCon.Location = New System.Drawing.Point(361, 376)
        Me.chkBkCon.Name = "chkBkCon"
        Me.chkBkCon.Size = New System.Drawing.Size(32, 20)
        Me.chkBkCon.TabIndex = 26
        Me.chkBkCon.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(155, 379)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(175, 18)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Date booking confirmed"
        '
        'datProvBkDat
        '
        Me.datProvBkDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datProvBkDat.CustomFormat = "dd/mm/yyyy"
        Me.datProvBkDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datProvBkDat.Location = New System.Drawing.Point(387, 345)
        Me.datProvBkDat.Name = "datProvBkDat"
        Me.datProvBkDat.Size = New System.Drawing.Size(250, 26)
        Me.datProvBkDat.TabIndex = 25
        Me.datProvBkDat.Visible = False
        '
        'chkProvBkDat
        '
        Me.chkProvBkDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProvBkDat.Location = New System.Drawing.Point(361, 348)
        Me.chkProvBkDat.Name = "chkProvBkDat"
        Me.chkProvBkDat.Size = New System.Drawing.Size(32, 20)
        Me.chkProvBkDat.TabIndex = 24
        Me.chkProvBkDat.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(155, 351)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(188, 18)
        Me.Label11.TabIndex = 103
        Me.Label11.Text = "Date provisionally booked"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(203, 99)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 18)
        Me.Label19.TabIndex = 80
        Me.Label19.Text = "Supplier name"
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Image = My.Resources.Resources._1update
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.Location = New System.Drawing.Point(823, 457)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdate.TabIndex = 184
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'frmFlowers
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
        Me.Name = "frmFlowers"
        Me.Text = "Confetti and Cake Professional - Flowers"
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
