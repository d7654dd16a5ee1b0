<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiary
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiary))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picBoxHELP = New System.Windows.Forms.PictureBox()
        Me.lblBrideGroom = New System.Windows.Forms.Label()
        Me.btnMainMenu2 = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnReports = New System.Windows.Forms.Button()
        Me.btnMainMenu = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnEdi = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtDryTask = New System.Windows.Forms.TextBox()
        Me.btnMainMenu3 = New System.Windows.Forms.Button()
        Me.pnlReminderReports = New System.Windows.Forms.Panel()
        Me.radWeek4 = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.radWeek2 = New System.Windows.Forms.RadioButton()
        Me.radWeek3 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.radAll = New System.Windows.Forms.RadioButton()
        Me.radWeek = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlReminders = New System.Windows.Forms.Panel()
        Me.btnPrintMonth = New System.Windows.Forms.Button()
        Me.btnBack3 = New System.Windows.Forms.Button()
        Me.lblAnd = New System.Windows.Forms.Label()
        Me.datToDat = New System.Windows.Forms.DateTimePicker()
        Me.datFromDat = New System.Windows.Forms.DateTimePicker()
        Me.optDatBet = New System.Windows.Forms.RadioButton()
        Me.optAllTim = New System.Windows.Forms.RadioButton()
        Me.optTodayOn = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlRemMnt = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboDryNam = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDryNotes = New System.Windows.Forms.TextBox()
        Me.chkCreRem = New System.Windows.Forms.CheckBox()
        Me.datDryDat = New System.Windows.Forms.DateTimePicker()
        Me.lblCre = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReminderReports.SuspendLayout()
        Me.pnlReminders.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRemMnt.SuspendLayout()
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
        'btnDel
        '
        Me.btnDel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Location = New System.Drawing.Point(773, 57)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(200, 25)
        Me.btnDel.TabIndex = 63
        Me.btnDel.Text = "Delete Diary Entry"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnEdi
        '
        Me.btnEdi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdi.Location = New System.Drawing.Point(773, 30)
        Me.btnEdi.Name = "btnEdi"
        Me.btnEdi.Size = New System.Drawing.Size(200, 25)
        Me.btnEdi.TabIndex = 62
        Me.btnEdi.Text = "Edit Diary Entry"
        Me.btnEdi.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(773, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(200, 25)
        Me.btnAdd.TabIndex = 61
        Me.btnAdd.Text = "Add a Diary Entry"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnBack2
        '
        Me.btnBack2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.Location = New System.Drawing.Point(823, 500)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(150, 45)
        Me.btnBack2.TabIndex = 53
        Me.btnBack2.TabStop = False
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
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtDryTask
        '
        Me.txtDryTask.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDryTask.Location = New System.Drawing.Point(453, 198)
        Me.txtDryTask.MaxLength = 200
        Me.txtDryTask.Multiline = True
        Me.txtDryTask.Name = "txtDryTask"
        Me.txtDryTask.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDryTask.Size = New System.Drawing.Size(422, 54)
        Me.txtDryTask.TabIndex = 2
        '
        'btnMainMenu3
        '
        Me.btnMainMenu3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainMenu3.Location = New System.Drawing.Point(3, 3)
        Me.btnMainMenu3.Name = "btnMainMenu3"
        Me.btnMainMenu3.Size = New System.Drawing.Size(200, 25)
        Me.btnMainMenu3.TabIndex = 87
        Me.btnMainMenu3.TabStop = False
        Me.btnMainMenu3.Text = "Main Menu"
        Me.btnMainMenu3.UseVisualStyleBackColor = True
        '
        'pnlReminderReports
        '
        Me.pnlReminderReports.AutoSize = True
        Me.pnlReminderReports.Controls.Add(Me.radWeek4)
        Me.pnlReminderReports.Controls.Add(Me.Label21)
        Me.pnlReminderReports.Controls.Add(Me.radWeek2)
        Me.pnlReminderReports.Controls.Add(Me.radWeek3)
        Me.pnlReminderReports.Controls.Add(Me.Label2)
        Me.pnlReminderReports.Controls.Add(Me.Label20)
        Me.pnlReminderReports.Controls.Add(Me.radAll)
        Me.pnlReminderReports.Controls.Add(Me.radWeek)
        Me.pnlReminderReports.Controls.Add(Me.Label8)
        Me.pnlReminderReports.Controls.Add(Me.Label5)
        Me.pnlReminderReports.Controls.Add(Me.Label3)
        Me.pnlReminderReports.Controls.Add(Me.btnBack)
        Me.pnlReminderReports.Controls.Add(Me.btnPrint)
        Me.pnlReminderReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlReminderReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlReminderReports.Name = "pnlReminderReports"
        Me.pnlReminderReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlReminderReports.TabIndex = 50
        Me.pnlReminderReports.Visible = False
        '
        'radWeek4
        '
        Me.radWeek4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWeek4.Location = New System.Drawing.Point(635, 270)
        Me.radWeek4.Name = "radWeek4"
        Me.radWeek4.Size = New System.Drawing.Size(20, 20)
        Me.radWeek4.TabIndex = 71
        Me.radWeek4.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(336, 263)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(293, 27)
        Me.Label21.TabIndex = 70
        Me.Label21.Text = "Diary entries in the next 4 weeks"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radWeek2
        '
        Me.radWeek2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWeek2.Location = New System.Drawing.Point(635, 216)
        Me.radWeek2.Name = "radWeek2"
        Me.radWeek2.Size = New System.Drawing.Size(20, 20)
        Me.radWeek2.TabIndex = 69
        Me.radWeek2.UseVisualStyleBackColor = True
        '
        'radWeek3
        '
        Me.radWeek3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWeek3.Location = New System.Drawing.Point(635, 243)
        Me.radWeek3.Name = "radWeek3"
        Me.radWeek3.Size = New System.Drawing.Size(20, 20)
        Me.radWeek3.TabIndex = 68
        Me.radWeek3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(336, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(293, 27)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Diary entries in the next 3 weeks"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(336, 209)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(293, 27)
        Me.Label20.TabIndex = 66
        Me.Label20.Text = "Diary entries in the next 2 weeks"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'radAll
        '
        Me.radAll.Checked = True
        Me.radAll.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAll.Location = New System.Drawing.Point(635, 162)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(20, 20)
        Me.radAll.TabIndex = 65
        Me.radAll.TabStop = True
        Me.radAll.UseVisualStyleBackColor = True
        '
        'radWeek
        '
        Me.radWeek.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radWeek.Location = New System.Drawing.Point(635, 189)
        Me.radWeek.Name = "radWeek"
        Me.radWeek.Size = New System.Drawing.Size(20, 20)
        Me.radWeek.TabIndex = 64
        Me.radWeek.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(336, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(280, 27)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Diary entries in the next week"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(336, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(280, 27)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "All diary entries"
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
        Me.Label3.Text = "Diary Reports"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlReminders
        '
        Me.pnlReminders.AutoSize = True
        Me.pnlReminders.Controls.Add(Me.btnPrintMonth)
        Me.pnlReminders.Controls.Add(Me.btnBack3)
        Me.pnlReminders.Controls.Add(Me.lblAnd)
        Me.pnlReminders.Controls.Add(Me.datToDat)
        Me.pnlReminders.Controls.Add(Me.datFromDat)
        Me.pnlReminders.Controls.Add(Me.optDatBet)
        Me.pnlReminders.Controls.Add(Me.optAllTim)
        Me.pnlReminders.Controls.Add(Me.optTodayOn)
        Me.pnlReminders.Controls.Add(Me.btnDel)
        Me.pnlReminders.Controls.Add(Me.btnEdi)
        Me.pnlReminders.Controls.Add(Me.btnAdd)
        Me.pnlReminders.Controls.Add(Me.DataGridView1)
        Me.pnlReminders.Controls.Add(Me.btnReports)
        Me.pnlReminders.Controls.Add(Me.btnMainMenu)
        Me.pnlReminders.Controls.Add(Me.Label1)
        Me.pnlReminders.Controls.Add(Me.Label7)
        Me.pnlReminders.Location = New System.Drawing.Point(5, 90)
        Me.pnlReminders.Name = "pnlReminders"
        Me.pnlReminders.Size = New System.Drawing.Size(979, 581)
        Me.pnlReminders.TabIndex = 51
        '
        'btnPrintMonth
        '
        Me.btnPrintMonth.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMonth.Location = New System.Drawing.Point(651, 528)
        Me.btnPrintMonth.Name = "btnPrintMonth"
        Me.btnPrintMonth.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintMonth.TabIndex = 375
        Me.btnPrintMonth.Text = "Print"
        Me.btnPrintMonth.UseVisualStyleBackColor = True
        '
        'btnBack3
        '
        Me.btnBack3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack3.Location = New System.Drawing.Point(807, 528)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(150, 45)
        Me.btnBack3.TabIndex = 374
        Me.btnBack3.Text = "Back"
        Me.btnBack3.UseVisualStyleBackColor = True
        '
        'lblAnd
        '
        Me.lblAnd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnd.Location = New System.Drawing.Point(676, 101)
        Me.lblAnd.Name = "lblAnd"
        Me.lblAnd.Size = New System.Drawing.Size(54, 19)
        Me.lblAnd.TabIndex = 373
        Me.lblAnd.Text = "and"
        Me.lblAnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datToDat
        '
        Me.datToDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDat.CustomFormat = "dd/mm/yyyy"
        Me.datToDat.Enabled = False
        Me.datToDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDat.Location = New System.Drawing.Point(736, 98)
        Me.datToDat.Name = "datToDat"
        Me.datToDat.Size = New System.Drawing.Size(162, 26)
        Me.datToDat.TabIndex = 372
        Me.datToDat.Visible = False
        '
        'datFromDat
        '
        Me.datFromDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDat.CustomFormat = "dd/mm/yyyy"
        Me.datFromDat.Enabled = False
        Me.datFromDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDat.Location = New System.Drawing.Point(508, 98)
        Me.datFromDat.Name = "datFromDat"
        Me.datFromDat.Size = New System.Drawing.Size(162, 26)
        Me.datFromDat.TabIndex = 371
        Me.datFromDat.Visible = False
        '
        'optDatBet
        '
        Me.optDatBet.AutoSize = True
        Me.optDatBet.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDatBet.Location = New System.Drawing.Point(340, 99)
        Me.optDatBet.Name = "optDatBet"
        Me.optDatBet.Size = New System.Drawing.Size(155, 26)
        Me.optDatBet.TabIndex = 370
        Me.optDatBet.Text = "Dates between"
        Me.optDatBet.UseVisualStyleBackColor = True
        '
        'optAllTim
        '
        Me.optAllTim.AutoSize = True
        Me.optAllTim.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllTim.Location = New System.Drawing.Point(58, 99)
        Me.optAllTim.Name = "optAllTim"
        Me.optAllTim.Size = New System.Drawing.Size(90, 26)
        Me.optAllTim.TabIndex = 369
        Me.optAllTim.Text = "All time"
        Me.optAllTim.UseVisualStyleBackColor = True
        '
        'optTodayOn
        '
        Me.optTodayOn.AutoSize = True
        Me.optTodayOn.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTodayOn.Location = New System.Drawing.Point(167, 99)
        Me.optTodayOn.Name = "optTodayOn"
        Me.optTodayOn.Size = New System.Drawing.Size(157, 26)
        Me.optTodayOn.TabIndex = 368
        Me.optTodayOn.Text = "Today onwards"
        Me.optTodayOn.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Location = New System.Drawing.Point(22, 130)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(937, 360)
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
        Me.Label1.Text = "Diary"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 536)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(628, 31)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Double click Diary Entry to edit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRemMnt
        '
        Me.pnlRemMnt.AutoSize = True
        Me.pnlRemMnt.Controls.Add(Me.Label9)
        Me.pnlRemMnt.Controls.Add(Me.cboDryNam)
        Me.pnlRemMnt.Controls.Add(Me.Label4)
        Me.pnlRemMnt.Controls.Add(Me.txtDryNotes)
        Me.pnlRemMnt.Controls.Add(Me.chkCreRem)
        Me.pnlRemMnt.Controls.Add(Me.datDryDat)
        Me.pnlRemMnt.Controls.Add(Me.btnMainMenu3)
        Me.pnlRemMnt.Controls.Add(Me.lblCre)
        Me.pnlRemMnt.Controls.Add(Me.Label10)
        Me.pnlRemMnt.Controls.Add(Me.txtDryTask)
        Me.pnlRemMnt.Controls.Add(Me.Label11)
        Me.pnlRemMnt.Controls.Add(Me.btnSave)
        Me.pnlRemMnt.Controls.Add(Me.btnBack2)
        Me.pnlRemMnt.Controls.Add(Me.Label6)
        Me.pnlRemMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlRemMnt.Name = "pnlRemMnt"
        Me.pnlRemMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlRemMnt.TabIndex = 52
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(361, 165)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 22)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Client"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDryNam
        '
        Me.cboDryNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDryNam.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDryNam.FormattingEnabled = True
        Me.cboDryNam.Location = New System.Drawing.Point(453, 162)
        Me.cboDryNam.Name = "cboDryNam"
        Me.cboDryNam.Size = New System.Drawing.Size(422, 30)
        Me.cboDryNam.TabIndex = 90
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(361, 261)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 22)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "Notes"
        '
        'txtDryNotes
        '
        Me.txtDryNotes.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDryNotes.Location = New System.Drawing.Point(453, 258)
        Me.txtDryNotes.MaxLength = 200
        Me.txtDryNotes.Multiline = True
        Me.txtDryNotes.Name = "txtDryNotes"
        Me.txtDryNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDryNotes.Size = New System.Drawing.Size(422, 106)
        Me.txtDryNotes.TabIndex = 88
        '
        'chkCreRem
        '
        Me.chkCreRem.AutoSize = True
        Me.chkCreRem.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreRem.Location = New System.Drawing.Point(453, 375)
        Me.chkCreRem.Name = "chkCreRem"
        Me.chkCreRem.Size = New System.Drawing.Size(15, 14)
        Me.chkCreRem.TabIndex = 3
        Me.chkCreRem.UseVisualStyleBackColor = True
        '
        'datDryDat
        '
        Me.datDryDat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datDryDat.Location = New System.Drawing.Point(453, 127)
        Me.datDryDat.Name = "datDryDat"
        Me.datDryDat.Size = New System.Drawing.Size(197, 29)
        Me.datDryDat.TabIndex = 1
        '
        'lblCre
        '
        Me.lblCre.AutoSize = True
        Me.lblCre.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCre.Location = New System.Drawing.Point(104, 370)
        Me.lblCre.Name = "lblCre"
        Me.lblCre.Size = New System.Drawing.Size(343, 22)
        Me.lblCre.TabIndex = 64
        Me.lblCre.Text = "Create Reminder in Company database"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(361, 201)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 22)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Task"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(361, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 22)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Date"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(131, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(717, 73)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Diary Entry Information"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmDiary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlReminders)
        Me.Controls.Add(Me.pnlReminderReports)
        Me.Controls.Add(Me.pnlRemMnt)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDiary"
        Me.Text = "Confetti and Cake Professional - Diary"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReminderReports.ResumeLayout(False)
        Me.pnlReminders.ResumeLayout(False)
        Me.pnlReminders.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRemMnt.ResumeLayout(False)
        Me.pnlRemMnt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlReminderReports As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu2 As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents radWeek As System.Windows.Forms.RadioButton
    Friend WithEvents pnlReminders As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnEdi As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents pnlRemMnt As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblCre As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDryTask As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnMainMenu3 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents radWeek4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents radWeek2 As System.Windows.Forms.RadioButton
    Friend WithEvents radWeek3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents datDryDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkCreRem As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDryNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboDryNam As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnd As System.Windows.Forms.Label
    Friend WithEvents datToDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents datFromDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents optDatBet As System.Windows.Forms.RadioButton
    Friend WithEvents optAllTim As System.Windows.Forms.RadioButton
    Friend WithEvents optTodayOn As System.Windows.Forms.RadioButton
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents btnPrintMonth As System.Windows.Forms.Button
End Class
