<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudgetPlanner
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBudgetPlanner))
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
        Me.pnlBudgetReports = New System.Windows.Forms.Panel
        Me.radBuddet = New System.Windows.Forms.RadioButton
        Me.radBgover = New System.Windows.Forms.RadioButton
        Me.radOtherover = New System.Windows.Forms.RadioButton
        Me.radBgpaid = New System.Windows.Forms.RadioButton
        Me.radOtherpaid = New System.Windows.Forms.RadioButton
        Me.radBgweek = New System.Windows.Forms.RadioButton
        Me.radBgmonth = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlBudget = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optBudSet = New System.Windows.Forms.RadioButton
        Me.optAll = New System.Windows.Forms.RadioButton
        Me.btnCategory = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTotDue = New System.Windows.Forms.TextBox
        Me.txtTotPai = New System.Windows.Forms.TextBox
        Me.txtTotDif = New System.Windows.Forms.TextBox
        Me.txtTotAct = New System.Windows.Forms.TextBox
        Me.txtTotBud = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.radOwn = New System.Windows.Forms.RadioButton
        Me.radAuto = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlCatMnt = New System.Windows.Forms.Panel
        Me.txtCatMnt = New System.Windows.Forms.TextBox
        Me.btnMainMenu7 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.btnBackCat = New System.Windows.Forms.Button
        Me.btnSavCat = New System.Windows.Forms.Button
        Me.btnAddCat = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBudgetReports.SuspendLayout()
        Me.pnlBudget.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnMainMenu2.TabStop = False
        Me.btnMainMenu2.Text = "Main Menu"
        Me.btnMainMenu2.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(660, 500)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(150, 50)
        Me.btnPrint.TabIndex = 48
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Location = New System.Drawing.Point(816, 500)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 49
        Me.btnBack.TabStop = False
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
        Me.btnReports.TabStop = False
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
        Me.btnMainMenu.TabStop = False
        Me.btnMainMenu.Text = "Main Menu"
        Me.btnMainMenu.UseVisualStyleBackColor = True
        '
        'pnlBudgetReports
        '
        Me.pnlBudgetReports.AutoSize = True
        Me.pnlBudgetReports.Controls.Add(Me.radBuddet)
        Me.pnlBudgetReports.Controls.Add(Me.radBgover)
        Me.pnlBudgetReports.Controls.Add(Me.radOtherover)
        Me.pnlBudgetReports.Controls.Add(Me.radBgpaid)
        Me.pnlBudgetReports.Controls.Add(Me.radOtherpaid)
        Me.pnlBudgetReports.Controls.Add(Me.radBgweek)
        Me.pnlBudgetReports.Controls.Add(Me.radBgmonth)
        Me.pnlBudgetReports.Controls.Add(Me.Label11)
        Me.pnlBudgetReports.Controls.Add(Me.Label10)
        Me.pnlBudgetReports.Controls.Add(Me.Label9)
        Me.pnlBudgetReports.Controls.Add(Me.Label8)
        Me.pnlBudgetReports.Controls.Add(Me.Label7)
        Me.pnlBudgetReports.Controls.Add(Me.Label6)
        Me.pnlBudgetReports.Controls.Add(Me.Label5)
        Me.pnlBudgetReports.Controls.Add(Me.Label3)
        Me.pnlBudgetReports.Controls.Add(Me.btnBack)
        Me.pnlBudgetReports.Controls.Add(Me.btnPrint)
        Me.pnlBudgetReports.Controls.Add(Me.btnMainMenu2)
        Me.pnlBudgetReports.Location = New System.Drawing.Point(5, 90)
        Me.pnlBudgetReports.Name = "pnlBudgetReports"
        Me.pnlBudgetReports.Size = New System.Drawing.Size(979, 581)
        Me.pnlBudgetReports.TabIndex = 50
        Me.pnlBudgetReports.Visible = False
        '
        'radBuddet
        '
        Me.radBuddet.Checked = True
        Me.radBuddet.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBuddet.Location = New System.Drawing.Point(713, 127)
        Me.radBuddet.Name = "radBuddet"
        Me.radBuddet.Size = New System.Drawing.Size(20, 20)
        Me.radBuddet.TabIndex = 65
        Me.radBuddet.TabStop = True
        Me.radBuddet.UseVisualStyleBackColor = True
        '
        'radBgover
        '
        Me.radBgover.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBgover.Location = New System.Drawing.Point(713, 369)
        Me.radBgover.Name = "radBgover"
        Me.radBgover.Size = New System.Drawing.Size(20, 20)
        Me.radBgover.TabIndex = 66
        Me.radBgover.TabStop = True
        Me.radBgover.UseVisualStyleBackColor = True
        Me.radBgover.Visible = False
        '
        'radOtherover
        '
        Me.radOtherover.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOtherover.Location = New System.Drawing.Point(713, 405)
        Me.radOtherover.Name = "radOtherover"
        Me.radOtherover.Size = New System.Drawing.Size(20, 20)
        Me.radOtherover.TabIndex = 67
        Me.radOtherover.TabStop = True
        Me.radOtherover.UseVisualStyleBackColor = True
        Me.radOtherover.Visible = False
        '
        'radBgpaid
        '
        Me.radBgpaid.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBgpaid.Location = New System.Drawing.Point(713, 160)
        Me.radBgpaid.Name = "radBgpaid"
        Me.radBgpaid.Size = New System.Drawing.Size(20, 20)
        Me.radBgpaid.TabIndex = 68
        Me.radBgpaid.TabStop = True
        Me.radBgpaid.UseVisualStyleBackColor = True
        '
        'radOtherpaid
        '
        Me.radOtherpaid.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOtherpaid.Location = New System.Drawing.Point(713, 196)
        Me.radOtherpaid.Name = "radOtherpaid"
        Me.radOtherpaid.Size = New System.Drawing.Size(20, 20)
        Me.radOtherpaid.TabIndex = 69
        Me.radOtherpaid.TabStop = True
        Me.radOtherpaid.UseVisualStyleBackColor = True
        '
        'radBgweek
        '
        Me.radBgweek.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBgweek.Location = New System.Drawing.Point(713, 232)
        Me.radBgweek.Name = "radBgweek"
        Me.radBgweek.Size = New System.Drawing.Size(20, 20)
        Me.radBgweek.TabIndex = 70
        Me.radBgweek.TabStop = True
        Me.radBgweek.UseVisualStyleBackColor = True
        '
        'radBgmonth
        '
        Me.radBgmonth.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radBgmonth.Location = New System.Drawing.Point(713, 268)
        Me.radBgmonth.Name = "radBgmonth"
        Me.radBgmonth.Size = New System.Drawing.Size(20, 20)
        Me.radBgmonth.TabIndex = 71
        Me.radBgmonth.TabStop = True
        Me.radBgmonth.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(245, 265)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(462, 27)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "Amount due by Bride and Groom in the next 4 weeks"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(245, 229)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(462, 27)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Amount due by Bride and Groom in the next week"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(245, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(462, 27)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Amount paid / to be paid by others"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(245, 366)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(462, 27)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Bride and Groom overdue payments"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(245, 402)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(462, 27)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Other overdue payments"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(245, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(462, 27)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Amount paid / to be paid by bride and groom"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(245, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(462, 27)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "All budget details"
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
        Me.Label3.Text = "Budget Reports"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBudget
        '
        Me.pnlBudget.AutoSize = True
        Me.pnlBudget.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlBudget.Controls.Add(Me.GroupBox1)
        Me.pnlBudget.Controls.Add(Me.btnCategory)
        Me.pnlBudget.Controls.Add(Me.Label16)
        Me.pnlBudget.Controls.Add(Me.Label15)
        Me.pnlBudget.Controls.Add(Me.Label14)
        Me.pnlBudget.Controls.Add(Me.Label13)
        Me.pnlBudget.Controls.Add(Me.Label12)
        Me.pnlBudget.Controls.Add(Me.txtTotDue)
        Me.pnlBudget.Controls.Add(Me.txtTotPai)
        Me.pnlBudget.Controls.Add(Me.txtTotDif)
        Me.pnlBudget.Controls.Add(Me.txtTotAct)
        Me.pnlBudget.Controls.Add(Me.txtTotBud)
        Me.pnlBudget.Controls.Add(Me.DataGridView1)
        Me.pnlBudget.Controls.Add(Me.btnReports)
        Me.pnlBudget.Controls.Add(Me.btnMainMenu)
        Me.pnlBudget.Controls.Add(Me.radOwn)
        Me.pnlBudget.Controls.Add(Me.radAuto)
        Me.pnlBudget.Controls.Add(Me.Label1)
        Me.pnlBudget.Controls.Add(Me.btnSave)
        Me.pnlBudget.Controls.Add(Me.btnUpdate)
        Me.pnlBudget.Controls.Add(Me.Label2)
        Me.pnlBudget.Location = New System.Drawing.Point(5, 90)
        Me.pnlBudget.Name = "pnlBudget"
        Me.pnlBudget.Size = New System.Drawing.Size(979, 581)
        Me.pnlBudget.TabIndex = 51
        Me.pnlBudget.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optBudSet)
        Me.GroupBox1.Controls.Add(Me.optAll)
        Me.GroupBox1.Location = New System.Drawing.Point(298, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(435, 37)
        Me.GroupBox1.TabIndex = 357
        Me.GroupBox1.TabStop = False
        '
        'optBudSet
        '
        Me.optBudSet.AutoSize = True
        Me.optBudSet.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBudSet.Location = New System.Drawing.Point(201, 7)
        Me.optBudSet.Name = "optBudSet"
        Me.optBudSet.Size = New System.Drawing.Size(195, 26)
        Me.optBudSet.TabIndex = 358
        Me.optBudSet.Text = "Display budgets set"
        Me.optBudSet.UseVisualStyleBackColor = True
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Checked = True
        Me.optAll.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAll.Location = New System.Drawing.Point(38, 7)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(113, 26)
        Me.optAll.TabIndex = 357
        Me.optAll.TabStop = True
        Me.optAll.Text = "Display all"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'btnCategory
        '
        Me.btnCategory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory.Location = New System.Drawing.Point(3, 59)
        Me.btnCategory.Name = "btnCategory"
        Me.btnCategory.Size = New System.Drawing.Size(200, 25)
        Me.btnCategory.TabIndex = 354
        Me.btnCategory.Text = "Add Category"
        Me.btnCategory.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(647, 493)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 18)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "Total Unpaid"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(503, 493)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 18)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "Total Paid"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(361, 493)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 18)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "Total Difference"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(219, 493)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 18)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "Total Actual"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(77, 493)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 18)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "Total Budget"
        '
        'txtTotDue
        '
        Me.txtTotDue.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDue.Location = New System.Drawing.Point(648, 514)
        Me.txtTotDue.Name = "txtTotDue"
        Me.txtTotDue.ReadOnly = True
        Me.txtTotDue.Size = New System.Drawing.Size(136, 26)
        Me.txtTotDue.TabIndex = 62
        Me.txtTotDue.TabStop = False
        Me.txtTotDue.Text = "0.00"
        '
        'txtTotPai
        '
        Me.txtTotPai.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotPai.Location = New System.Drawing.Point(506, 514)
        Me.txtTotPai.Name = "txtTotPai"
        Me.txtTotPai.ReadOnly = True
        Me.txtTotPai.Size = New System.Drawing.Size(136, 26)
        Me.txtTotPai.TabIndex = 61
        Me.txtTotPai.TabStop = False
        Me.txtTotPai.Text = "0.00"
        '
        'txtTotDif
        '
        Me.txtTotDif.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDif.Location = New System.Drawing.Point(364, 514)
        Me.txtTotDif.Name = "txtTotDif"
        Me.txtTotDif.ReadOnly = True
        Me.txtTotDif.Size = New System.Drawing.Size(136, 26)
        Me.txtTotDif.TabIndex = 60
        Me.txtTotDif.TabStop = False
        Me.txtTotDif.Text = "0.00"
        '
        'txtTotAct
        '
        Me.txtTotAct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAct.Location = New System.Drawing.Point(222, 514)
        Me.txtTotAct.Name = "txtTotAct"
        Me.txtTotAct.ReadOnly = True
        Me.txtTotAct.Size = New System.Drawing.Size(136, 26)
        Me.txtTotAct.TabIndex = 59
        Me.txtTotAct.TabStop = False
        Me.txtTotAct.Text = "0.00"
        '
        'txtTotBud
        '
        Me.txtTotBud.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotBud.Location = New System.Drawing.Point(80, 514)
        Me.txtTotBud.Name = "txtTotBud"
        Me.txtTotBud.ReadOnly = True
        Me.txtTotBud.Size = New System.Drawing.Size(136, 26)
        Me.txtTotBud.TabIndex = 58
        Me.txtTotBud.TabStop = False
        Me.txtTotBud.Text = "0.00"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Location = New System.Drawing.Point(19, 102)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(940, 366)
        Me.DataGridView1.TabIndex = 57
        '
        'radOwn
        '
        Me.radOwn.AutoSize = True
        Me.radOwn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radOwn.Location = New System.Drawing.Point(707, 28)
        Me.radOwn.Name = "radOwn"
        Me.radOwn.Size = New System.Drawing.Size(136, 22)
        Me.radOwn.TabIndex = 52
        Me.radOwn.Text = "Enter own costs"
        Me.radOwn.UseVisualStyleBackColor = True
        '
        'radAuto
        '
        Me.radAuto.AutoSize = True
        Me.radAuto.Checked = True
        Me.radAuto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAuto.Location = New System.Drawing.Point(707, 3)
        Me.radAuto.Name = "radAuto"
        Me.radAuto.Size = New System.Drawing.Size(269, 22)
        Me.radAuto.TabIndex = 51
        Me.radAuto.TabStop = True
        Me.radAuto.Text = "Automatically calculate actual costs"
        Me.radAuto.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(217, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(545, 52)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Budget Planner"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Purple
        Me.btnSave.Image = My.Resources.Resources._1save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Location = New System.Drawing.Point(809, 505)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(150, 45)
        Me.btnSave.TabIndex = 187
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Image = My.Resources.Resources._1update
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.Location = New System.Drawing.Point(809, 505)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdate.TabIndex = 188
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 546)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(968, 25)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Enter or amend the Budget values and click on Save"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.pnlCatMnt.Controls.Add(Me.btnSavCat)
        Me.pnlCatMnt.Controls.Add(Me.btnAddCat)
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
        'frmBudgetPlanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1005, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlBudget)
        Me.Controls.Add(Me.pnlBudgetReports)
        Me.Controls.Add(Me.pnlCatMnt)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBudgetPlanner"
        Me.Text = "Confetti and Cake Professional - Budget Planner"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBudgetReports.ResumeLayout(False)
        Me.pnlBudget.ResumeLayout(False)
        Me.pnlBudget.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCatMnt.ResumeLayout(False)
        Me.pnlCatMnt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBudgetReports As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu2 As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents radBgmonth As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radBuddet As System.Windows.Forms.RadioButton
    Friend WithEvents radBgover As System.Windows.Forms.RadioButton
    Friend WithEvents radOtherover As System.Windows.Forms.RadioButton
    Friend WithEvents radBgpaid As System.Windows.Forms.RadioButton
    Friend WithEvents radOtherpaid As System.Windows.Forms.RadioButton
    Friend WithEvents radBgweek As System.Windows.Forms.RadioButton
    Friend WithEvents pnlBudget As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents radOwn As System.Windows.Forms.RadioButton
    Friend WithEvents radAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotBud As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotDue As System.Windows.Forms.TextBox
    Friend WithEvents txtTotPai As System.Windows.Forms.TextBox
    Friend WithEvents txtTotDif As System.Windows.Forms.TextBox
    Friend WithEvents txtTotAct As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pnlCatMnt As System.Windows.Forms.Panel
    Friend WithEvents txtCatMnt As System.Windows.Forms.TextBox
    Friend WithEvents btnMainMenu7 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnAddCat As System.Windows.Forms.Button
    Friend WithEvents btnBackCat As System.Windows.Forms.Button
    Friend WithEvents btnSavCat As System.Windows.Forms.Button
    Friend WithEvents btnCategory As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optBudSet As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
End Class
