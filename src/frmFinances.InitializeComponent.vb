Partial Public Class frmFinances
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinances))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.btnNotes = New System.Windows.Forms.Button
        Me.btnMainMenu = New System.Windows.Forms.Button
        Me.btnAttFil = New System.Windows.Forms.Button
        Me.btnTimesheet = New System.Windows.Forms.Button
        Me.btnMainMenu4 = New System.Windows.Forms.Button
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.btnPrintTimesheet = New System.Windows.Forms.Button
        Me.btnMainMenu5 = New System.Windows.Forms.Button
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.txtDocDes = New System.Windows.Forms.TextBox
        Me.txtFilePath = New System.Windows.Forms.TextBox
        Me.btnSaveDoc = New System.Windows.Forms.Button
        Me.btnDeleteDoc = New System.Windows.Forms.Button
        Me.btnViewDoc = New System.Windows.Forms.Button
        Me.pnlClients = New System.Windows.Forms.Panel
        Me.btnAddCompanyExpense = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblAndInv = New System.Windows.Forms.Label
        Me.datInvToDat = New System.Windows.Forms.DateTimePicker
        Me.datInvFromDat = New System.Windows.Forms.DateTimePicker
        Me.optDatInv = New System.Windows.Forms.RadioButton
        Me.optAllInv = New System.Windows.Forms.RadioButton
        Me.optUnpInv = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblAndExp = New System.Windows.Forms.Label
        Me.datExpToDat = New System.Windows.Forms.DateTimePicker
        Me.datExpFromDat = New System.Windows.Forms.DateTimePicker
        Me.optDatExp = New System.Windows.Forms.RadioButton
        Me.optAllExp = New System.Windows.Forms.RadioButton
        Me.btnPrtFin = New System.Windows.Forms.Button
        Me.lblTotExp = New System.Windows.Forms.Label
        Me.lblTotInv = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lblInvoices = New System.Windows.Forms.Label
        Me.grdExp = New System.Windows.Forms.DataGridView
        Me.grdInv = New System.Windows.Forms.DataGridView
        Me.lblOverdueInv = New System.Windows.Forms.Label
        Me.lblTotUnpInv = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblProLos = New System.Windows.Forms.Label
        Me.pnlTimesheet = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblAndTim = New System.Windows.Forms.Label
        Me.datTimTo = New System.Windows.Forms.DateTimePicker
        Me.datTimFrom = New System.Windows.Forms.DateTimePicker
        Me.optTimDatBet = New System.Windows.Forms.RadioButton
        Me.optTimAllTim = New System.Windows.Forms.RadioButton
        Me.grdTimesheet = New System.Windows.Forms.DataGridView
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.pnlAttach = New System.Windows.Forms.Panel
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.grdDocs = New System.Windows.Forms.DataGridView
        Me.Label22 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFinancialNotes = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSaveNotes = New System.Windows.Forms.Button
        Me.btnBack2 = New System.Windows.Forms.Button
        Me.btnPrintNotes = New System.Windows.Forms.Button
        Me.pnlCompanyExpense = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.datExpDat = New System.Windows.Forms.DateTimePicker
        Me.btnMainMenu3 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtInvExpNot = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtInvExpVal = New System.Windows.Forms.TextBox
        Me.btnBack5 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlClients.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimesheet.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.grdTimesheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAttach.SuspendLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFinancialNotes.SuspendLayout()
        Me.pnlCompanyExpense.SuspendLayout()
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
        'btnNotes
        '
        Me.btnNotes.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNotes.Location = New System.Drawing.Point(3, 30)
        Me.btnNotes.Name = "btnNotes"
        Me.btnNotes.Size = New System.Drawing.Size(200, 25)
        Me.btnNotes.TabIndex = 55
        Me.btnNotes.Text = "Notes"
        Me.btnNotes.UseVisualStyleBackColor = True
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
        'btnAttFil
        '
        Me.btnAttFil.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttFil.Location = New System.Drawing.Point(3, 57)
        Me.btnAttFil.Name = "btnAttFil"
        Me.btnAttFil.Size = New System.Drawing.Size(200, 25)
        Me.btnAttFil.TabIndex = 60
        Me.btnAttFil.Text = "Attached Files"
        Me.btnAttFil.UseVisualStyleBackColor = True
        '
        'btnTimesheet
        '
        Me.btnTimesheet.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimesheet.Location = New System.Drawing.Point(773, 3)
        Me.btnTimesheet.Name = "btnTimesheet"
        Me.btnTimesheet.Size = New System.Drawing.Size(200, 25)
        Me.btnTimesheet.TabIndex = 61
        Me.btnTimesheet.Text = "Timesheet"
        Me.btnTimesheet.UseVisualStyleBackColor = True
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
        'btnPrintTimesheet
        '
        Me.btnPrintTimesheet.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintTimesheet.Location = New System.Drawing.Point(667, 500)
        Me.btnPrintTimesheet.Name = "btnPrintTimesheet"
        Me.btnPrintTimesheet.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintTimesheet.TabIndex = 88
        Me.btnPrintTimesheet.Text = "Print"
        Me.btnPrintTimesheet.UseVisualStyleBackColor = True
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
        'pnlClients
        '
        Me.pnlClients.AutoSize = True
        Me.pnlClients.Controls.Add(Me.btnAddCompanyExpense)
        Me.pnlClients.Controls.Add(Me.btnBack)
        Me.pnlClients.Controls.Add(Me.GroupBox2)
        Me.pnlClients.Controls.Add(Me.GroupBox1)
        Me.pnlClients.Controls.Add(Me.btnPrtFin)
        Me.pnlClients.Controls.Add(Me.lblTotExp)
        Me.pnlClients.Controls.Add(Me.lblTotInv)
        Me.pnlClients.Controls.Add(Me.Label41)
        Me.pnlClients.Controls.Add(Me.lblInvoices)
        Me.pnlClients.Controls.Add(Me.grdExp)
        Me.pnlClients.Controls.Add(Me.grdInv)
        Me.pnlClients.Controls.Add(Me.lblOverdueInv)
        Me.pnlClients.Controls.Add(Me.lblTotUnpInv)
        Me.pnlClients.Controls.Add(Me.btnTimesheet)
        Me.pnlClients.Controls.Add(Me.btnAttFil)
        Me.pnlClients.Controls.Add(Me.btnNotes)
        Me.pnlClients.Controls.Add(Me.btnMainMenu)
        Me.pnlClients.Controls.Add(Me.Label1)
        Me.pnlClients.Controls.Add(Me.lblProLos)
        Me.pnlClients.Location = New System.Drawing.Point(5, 90)
        Me.pnlClients.Name = "pnlClients"
        Me.pnlClients.Size = New System.Drawing.Size(979, 581)
        Me.pnlClients.TabIndex = 51
        '
        'btnAddCompanyExpense
        '
        Me.btnAddCompanyExpense.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCompanyExpense.Location = New System.Drawing.Point(773, 30)
        Me.btnAddCompanyExpense.Name = "btnAddCompanyExpense"
        Me.btnAddCompanyExpense.Size = New System.Drawing.Size(200, 25)
        Me.btnAddCompanyExpense.TabIndex = 363
        Me.btnAddCompanyExpense.Text = "Add Company Expense"
        Me.btnAddCompanyExpense.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Location = New System.Drawing.Point(807, 533)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 45)
        Me.btnBack.TabIndex = 71
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblAndInv)
        Me.GroupBox2.Controls.Add(Me.datInvToDat)
        Me.GroupBox2.Controls.Add(Me.datInvFromDat)
        Me.GroupBox2.Controls.Add(Me.optDatInv)
        Me.GroupBox2.Controls.Add(Me.optAllInv)
        Me.GroupBox2.Controls.Add(Me.optUnpInv)
        Me.GroupBox2.Location = New System.Drawing.Point(119, 84)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(837, 35)
        Me.GroupBox2.TabIndex = 362
        Me.GroupBox2.TabStop = False
        '
        'lblAndInv
        '
        Me.lblAndInv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAndInv.Location = New System.Drawing.Point(609, 10)
        Me.lblAndInv.Name = "lblAndInv"
        Me.lblAndInv.Size = New System.Drawing.Size(54, 19)
        Me.lblAndInv.TabIndex = 367
        Me.lblAndInv.Text = "and"
        Me.lblAndInv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datInvToDat
        '
        Me.datInvToDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvToDat.CustomFormat = "dd/mm/yyyy"
        Me.datInvToDat.Enabled = False
        Me.datInvToDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvToDat.Location = New System.Drawing.Point(669, 7)
        Me.datInvToDat.Name = "datInvToDat"
        Me.datInvToDat.Size = New System.Drawing.Size(162, 26)
        Me.datInvToDat.TabIndex = 366
        Me.datInvToDat.Visible = False
        '
        'datInvFromDat
        '
        Me.datInvFromDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvFromDat.CustomFormat = "dd/mm/yyyy"
        Me.datInvFromDat.Enabled = False
        Me.datInvFromDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datInvFromDat.Location = New System.Drawing.Point(441, 7)
        Me.datInvFromDat.Name = "datInvFromDat"
        Me.datInvFromDat.Size = New System.Drawing.Size(162, 26)
        Me.datInvFromDat.TabIndex = 365
        Me.datInvFromDat.Visible = False
        '
        'optDatInv
        '
        Me.optDatInv.AutoSize = True
        Me.optDatInv.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDatInv.Location = New System.Drawing.Point(245, 7)
        Me.optDatInv.Name = "optDatInv"
        Me.optDatInv.Size = New System.Drawing.Size(155, 26)
        Me.optDatInv.TabIndex = 351
        Me.optDatInv.Text = "Dates between"
        Me.optDatInv.UseVisualStyleBackColor = True
        '
        'optAllInv
        '
        Me.optAllInv.AutoSize = True
        Me.optAllInv.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllInv.Location = New System.Drawing.Point(135, 7)
        Me.optAllInv.Name = "optAllInv"
        Me.optAllInv.Size = New System.Drawing.Size(90, 26)
        Me.optAllInv.TabIndex = 350
        Me.optAllInv.Text = "All time"
        Me.optAllInv.UseVisualStyleBackColor = True
        '
        'optUnpInv
        '
        Me.optUnpInv.AutoSize = True
        Me.optUnpInv.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnpInv.Location = New System.Drawing.Point(7, 7)
        Me.optUnpInv.Name = "optUnpInv"
        Me.optUnpInv.Size = New System.Drawing.Size(110, 26)
        Me.optUnpInv.TabIndex = 349
        Me.optUnpInv.Text = "All unpaid"
        Me.optUnpInv.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblAndExp)
        Me.GroupBox1.Controls.Add(Me.datExpToDat)
        Me.GroupBox1.Controls.Add(Me.datExpFromDat)
        Me.GroupBox1.Controls.Add(Me.optDatExp)
        Me.GroupBox1.Controls.Add(Me.optAllExp)
        Me.GroupBox1.Location = New System.Drawing.Point(119, 297)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(837, 35)
        Me.GroupBox1.TabIndex = 361
        Me.GroupBox1.TabStop = False
        '
        'lblAndExp
        '
        Me.lblAndExp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAndExp.Location = New System.Drawing.Point(609, 10)
        Me.lblAndExp.Name = "lblAndExp"
        Me.lblAndExp.Size = New System.Drawing.Size(54, 19)
        Me.lblAndExp.TabIndex = 369
        Me.lblAndExp.Text = "and"
        Me.lblAndExp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAndExp.Visible = False
        '
        'datExpToDat
        '
        Me.datExpToDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datExpToDat.CustomFormat = "dd/mm/yyyy"
        Me.datExpToDat.Enabled = False
        Me.datExpToDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datExpToDat.Location = New System.Drawing.Point(669, 7)
        Me.datExpToDat.Name = "datExpToDat"
        Me.datExpToDat.Size = New System.Drawing.Size(162, 26)
        Me.datExpToDat.TabIndex = 368
        Me.datExpToDat.Visible = False
        '
        'datExpFromDat
        '
        Me.datExpFromDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datExpFromDat.CustomFormat = "dd/mm/yyyy"
        Me.datExpFromDat.Enabled = False
        Me.datExpFromDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datExpFromDat.Location = New System.Drawing.Point(441, 7)
        Me.datExpFromDat.Name = "datExpFromDat"
        Me.datExpFromDat.Size = New System.Drawing.Size(162, 26)
        Me.datExpFromDat.TabIndex = 367
        Me.datExpFromDat.Visible = False
        '
        'optDatExp
        '
        Me.optDatExp.AutoSize = True
        Me.optDatExp.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDatExp.Location = New System.Drawing.Point(245, 7)
        Me.optDatExp.Name = "optDatExp"
        Me.optDatExp.Size = New System.Drawing.Size(155, 26)
        Me.optDatExp.TabIndex = 351
        Me.optDatExp.Text = "Dates between"
        Me.optDatExp.UseVisualStyleBackColor = True
        '
        'optAllExp
        '
        Me.optAllExp.AutoSize = True
        Me.optAllExp.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllExp.Location = New System.Drawing.Point(135, 7)
        Me.optAllExp.Name = "optAllExp"
        Me.optAllExp.Size = New System.Drawing.Size(90, 26)
        Me.optAllExp.TabIndex = 350
        Me.optAllExp.Text = "All time"
        Me.optAllExp.UseVisualStyleBackColor = True
        '
        'btnPrtFin
        '
        Me.btnPrtFin.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrtFin.Location = New System.Drawing.Point(651, 533)
        Me.btnPrtFin.Name = "btnPrtFin"
        Me.btnPrtFin.Size = New System.Drawing.Size(150, 45)
        Me.btnPrtFin.TabIndex = 360
        Me.btnPrtFin.Text = "Print"
        Me.btnPrtFin.UseVisualStyleBackColor = True
        '
        'lblTotExp
        '
        Me.lblTotExp.AutoSize = True
        Me.lblTotExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotExp.Location = New System.Drawing.Point(20, 497)
        Me.lblTotExp.Name = "lblTotExp"
        Me.lblTotExp.Size = New System.Drawing.Size(205, 24)
        Me.lblTotExp.TabIndex = 357
        Me.lblTotExp.Text = "Total Expenses Value: "
        '
        'lblTotInv
        '
        Me.lblTotInv.AutoSize = True
        Me.lblTotInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotInv.Location = New System.Drawing.Point(20, 271)
        Me.lblTotInv.Name = "lblTotInv"
        Me.lblTotInv.Size = New System.Drawing.Size(189, 24)
        Me.lblTotInv.TabIndex = 356
        Me.lblTotInv.Text = "Total Invoices Value: "
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(20, 302)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(95, 24)
        Me.Label41.TabIndex = 355
        Me.Label41.Text = "Expenses"
        '
        'lblInvoices
        '
        Me.lblInvoices.AutoSize = True
        Me.lblInvoices.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoices.Location = New System.Drawing.Point(20, 89)
        Me.lblInvoices.Name = "lblInvoices"
        Me.lblInvoices.Size = New System.Drawing.Size(79, 24)
        Me.lblInvoices.TabIndex = 354
        Me.lblInvoices.Text = "Invoices"
        '
        'grdExp
        '
        Me.grdExp.AllowUserToAddRows = False
        Me.grdExp.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdExp.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdExp.ColumnHeadersHeight = 26
        Me.grdExp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdExp.Location = New System.Drawing.Point(24, 334)
        Me.grdExp.MultiSelect = False
        Me.grdExp.Name = "grdExp"
        Me.grdExp.ReadOnly = True
        Me.grdExp.Size = New System.Drawing.Size(933, 160)
        Me.grdExp.TabIndex = 353
        '
        'grdInv
        '
        Me.grdInv.AllowUserToAddRows = False
        Me.grdInv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdInv.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdInv.ColumnHeadersHeight = 26
        Me.grdInv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdInv.Location = New System.Drawing.Point(24, 120)
        Me.grdInv.MultiSelect = False
        Me.grdInv.Name = "grdInv"
        Me.grdInv.ReadOnly = True
        Me.grdInv.Size = New System.Drawing.Size(933, 150)
        Me.grdInv.TabIndex = 352
        '
        'lblOverdueInv
        '
        Me.lblOverdueInv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverdueInv.Location = New System.Drawing.Point(279, 539)
        Me.lblOverdueInv.Name = "lblOverdueInv"
        Me.lblOverdueInv.Size = New System.Drawing.Size(324, 31)
        Me.lblOverdueInv.TabIndex = 349
        Me.lblOverdueInv.Text = "Total Overdue Unpaid Invoices:  "
        Me.lblOverdueInv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotUnpInv
        '
        Me.lblTotUnpInv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotUnpInv.Location = New System.Drawing.Point(20, 539)
        Me.lblTotUnpInv.Name = "lblTotUnpInv"
        Me.lblTotUnpInv.Size = New System.Drawing.Size(324, 31)
        Me.lblTotUnpInv.TabIndex = 65
        Me.lblTotUnpInv.Text = "Total Unpaid Invoices:  "
        Me.lblTotUnpInv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(217, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(545, 73)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Finances"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProLos
        '
        Me.lblProLos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProLos.Location = New System.Drawing.Point(20, 521)
        Me.lblProLos.Name = "lblProLos"
        Me.lblProLos.Size = New System.Drawing.Size(929, 24)
        Me.lblProLos.TabIndex = 358
        Me.lblProLos.Text = "Profit / Loss: "
        Me.lblProLos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTimesheet
        '
        Me.pnlTimesheet.AutoSize = True
        Me.pnlTimesheet.Controls.Add(Me.GroupBox3)
        Me.pnlTimesheet.Controls.Add(Me.grdTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.btnMainMenu4)
        Me.pnlTimesheet.Controls.Add(Me.Label29)
        Me.pnlTimesheet.Controls.Add(Me.Label30)
        Me.pnlTimesheet.Controls.Add(Me.btnPrintTimesheet)
        Me.pnlTimesheet.Controls.Add(Me.btnBack3)
        Me.pnlTimesheet.Location = New System.Drawing.Point(5, 90)
        Me.pnlTimesheet.Name = "pnlTimesheet"
        Me.pnlTimesheet.Size = New System.Drawing.Size(979, 581)
        Me.pnlTimesheet.TabIndex = 53
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblAndTim)
        Me.GroupBox3.Controls.Add(Me.datTimTo)
        Me.GroupBox3.Controls.Add(Me.datTimFrom)
        Me.GroupBox3.Controls.Add(Me.optTimDatBet)
        Me.GroupBox3.Controls.Add(Me.optTimAllTim)
        Me.GroupBox3.Location = New System.Drawing.Point(71, 87)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(837, 35)
        Me.GroupBox3.TabIndex = 362
        Me.GroupBox3.TabStop = False
        '
        'lblAndTim
        '
        Me.lblAndTim.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAndTim.Location = New System.Drawing.Point(609, 10)
        Me.lblAndTim.Name = "lblAndTim"
        Me.lblAndTim.Size = New System.Drawing.Size(54, 19)
        Me.lblAndTim.TabIndex = 369
        Me.lblAndTim.Text = "and"
        Me.lblAndTim.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datTimTo
        '
        Me.datTimTo.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datTimTo.CustomFormat = "dd/mm/yyyy"
        Me.datTimTo.Enabled = False
        Me.datTimTo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datTimTo.Location = New System.Drawing.Point(669, 7)
        Me.datTimTo.Name = "datTimTo"
        Me.datTimTo.Size = New System.Drawing.Size(162, 26)
        Me.datTimTo.TabIndex = 368
        Me.datTimTo.Visible = False
        '
        'datTimFrom
        '
        Me.datTimFrom.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datTimFrom.CustomFormat = "dd/mm/yyyy"
        Me.datTimFrom.Enabled = False
        Me.datTimFrom.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datTimFrom.Location = New System.Drawing.Point(441, 7)
        Me.datTimFrom.Name = "datTimFrom"
        Me.datTimFrom.Size = New System.Drawing.Size(162, 26)
        Me.datTimFrom.TabIndex = 367
        Me.datTimFrom.Visible = False
        '
        'optTimDatBet
        '
        Me.optTimDatBet.AutoSize = True
        Me.optTimDatBet.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTimDatBet.Location = New System.Drawing.Point(245, 7)
        Me.optTimDatBet.Name = "optTimDatBet"
        Me.optTimDatBet.Size = New System.Drawing.Size(155, 26)
        Me.optTimDatBet.TabIndex = 351
        Me.optTimDatBet.Text = "Dates between"
        Me.optTimDatBet.UseVisualStyleBackColor = True
        '
        'optTimAllTim
        '
        Me.optTimAllTim.AutoSize = True
        Me.optTimAllTim.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTimAllTim.Location = New System.Drawing.Point(135, 7)
        Me.optTimAllTim.Name = "optTimAllTim"
        Me.optTimAllTim.Size = New System.Drawing.Size(90, 26)
        Me.optTimAllTim.TabIndex = 350
        Me.optTimAllTim.Text = "All time"
        Me.optTimAllTim.UseVisualStyleBackColor = True
        '
        'grdTimesheet
        '
        Me.grdTimesheet.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdTimesheet.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdTimesheet.ColumnHeadersHeight = 26
        Me.grdTimesheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdTimesheet.Location = New System.Drawing.Point(9, 136)
        Me.grdTimesheet.MultiSelect = False
        Me.grdTimesheet.Name = "grdTimesheet"
        Me.grdTimesheet.ReadOnly = True
        Me.grdTimesheet.Size = New System.Drawing.Size(940, 329)
        Me.grdTimesheet.TabIndex = 344
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(19, 513)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(486, 25)
        Me.Label29.TabIndex = 58
        Me.Label29.Text = "Label label invisible label"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label29.Visible = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(131, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(717, 73)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "Timesheet for All Clients"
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
        'pnlFinancialNotes
        '
        Me.pnlFinancialNotes.AutoSize = True
        Me.pnlFinancialNotes.Controls.Add(Me.Button2)
        Me.pnlFinancialNotes.Controls.Add(Me.txtNotes)
        Me.pnlFinancialNotes.Controls.Add(Me.Label2)
        Me.pnlFinancialNotes.Controls.Add(Me.Label3)
        Me.pnlFinancialNotes.Controls.Add(Me.btnSaveNotes)
        Me.pnlFinancialNotes.Controls.Add(Me.btnBack2)
        Me.pnlFinancialNotes.Controls.Add(Me.btnPrintNotes)
        Me.pnlFinancialNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlFinancialNotes.Name = "pnlFinancialNotes"
        Me.pnlFinancialNotes.Size = New System.Drawing.Size(979, 581)
        Me.pnlFinancialNotes.TabIndex = 55
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(3, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(200, 25)
        Me.Button2.TabIndex = 87
        Me.Button2.Text = "Main Menu"
        Me.Button2.UseVisualStyleBackColor = True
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
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 513)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(486, 25)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Enter your Notes, and then click on Save"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(131, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(717, 73)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Financial Notes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'pnlCompanyExpense
        '
        Me.pnlCompanyExpense.AutoSize = True
        Me.pnlCompanyExpense.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlCompanyExpense.Controls.Add(Me.Label4)
        Me.pnlCompanyExpense.Controls.Add(Me.datExpDat)
        Me.pnlCompanyExpense.Controls.Add(Me.btnMainMenu3)
        Me.pnlCompanyExpense.Controls.Add(Me.Label15)
        Me.pnlCompanyExpense.Controls.Add(Me.txtInvExpNot)
        Me.pnlCompanyExpense.Controls.Add(Me.Label13)
        Me.pnlCompanyExpense.Controls.Add(Me.txtInvExpVal)
        Me.pnlCompanyExpense.Controls.Add(Me.btnBack5)
        Me.pnlCompanyExpense.Controls.Add(Me.Label6)
        Me.pnlCompanyExpense.Controls.Add(Me.btnSave)
        Me.pnlCompanyExpense.Location = New System.Drawing.Point(5, 90)
        Me.pnlCompanyExpense.Name = "pnlCompanyExpense"
        Me.pnlCompanyExpense.Size = New System.Drawing.Size(979, 581)
        Me.pnlCompanyExpense.TabIndex = 56
        Me.pnlCompanyExpense.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(158, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 22)
        Me.Label4.TabIndex = 369
        Me.Label4.Text = "Expense Date"
        '
        'datExpDat
        '
        Me.datExpDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datExpDat.CustomFormat = "dd/mm/yyyy"
        Me.datExpDat.Enabled = False
        Me.datExpDat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datExpDat.Location = New System.Drawing.Point(312, 180)
        Me.datExpDat.Name = "datExpDat"
        Me.datExpDat.Size = New System.Drawing.Size(207, 29)
        Me.datExpDat.TabIndex = 6
        Me.datExpDat.Visible = False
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
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(158, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 22)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "Expense Notes"
        '
        'txtInvExpNot
        '
        Me.txtInvExpNot.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvExpNot.Location = New System.Drawing.Point(162, 249)
        Me.txtInvExpNot.MaxLength = 100
        Me.txtInvExpNot.Multiline = True
        Me.txtInvExpNot.Name = "txtInvExpNot"
        Me.txtInvExpNot.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInvExpNot.Size = New System.Drawing.Size(769, 173)
        Me.txtInvExpNot.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(158, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 22)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Expense Value"
        '
        'txtInvExpVal
        '
        Me.txtInvExpVal.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvExpVal.Location = New System.Drawing.Point(312, 138)
        Me.txtInvExpVal.MaxLength = 20
        Me.txtInvExpVal.Name = "txtInvExpVal"
        Me.txtInvExpVal.Size = New System.Drawing.Size(301, 29)
        Me.txtInvExpVal.TabIndex = 5
        '
        'btnBack5
        '
        Me.btnBack5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack5.Location = New System.Drawing.Point(823, 500)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(150, 45)
        Me.btnBack5.TabIndex = 53
        Me.btnBack5.Text = "Back"
        Me.btnBack5.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(131, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(717, 73)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Add Company Expense"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'frmFinances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlClients)
        Me.Controls.Add(Me.pnlAttach)
        Me.Controls.Add(Me.pnlFinancialNotes)
        Me.Controls.Add(Me.pnlTimesheet)
        Me.Controls.Add(Me.pnlCompanyExpense)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFinances"
        Me.Text = "Confetti and Cake Professional - Finances"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlClients.ResumeLayout(False)
        Me.pnlClients.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimesheet.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.grdTimesheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAttach.ResumeLayout(False)
        Me.pnlAttach.PerformLayout()
        CType(Me.grdDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFinancialNotes.ResumeLayout(False)
        Me.pnlFinancialNotes.PerformLayout()
        Me.pnlCompanyExpense.ResumeLayout(False)
        Me.pnlCompanyExpense.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


End Class
