<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCountdownCalendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCountdownCalendar))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picBoxHELP = New System.Windows.Forms.PictureBox()
        Me.lblWeddingDate = New System.Windows.Forms.Label()
        Me.lblBrideGroom = New System.Windows.Forms.Label()
        Me.btnMainMenu2 = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnMainMenu = New System.Windows.Forms.Button()
        Me.pnlReports = New System.Windows.Forms.Panel()
        Me.radAllMonths = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlCountdownCalendar = New System.Windows.Forms.Panel()
        Me.chkIncomplete = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.datToDat = New System.Windows.Forms.DateTimePicker()
        Me.datFromDat = New System.Windows.Forms.DateTimePicker()
        Me.optSelMon = New System.Windows.Forms.RadioButton()
        Me.optAllTim = New System.Windows.Forms.RadioButton()
        Me.DataGridView1 = New MonoSafeDataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnSaver = New System.Windows.Forms.Button()
        Me.btnPrintMonth = New System.Windows.Forms.Button()
        Me.btnDeleteLine = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReports.SuspendLayout()
        Me.pnlCountdownCalendar.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'pnlReports
        '
        Me.pnlReports.AutoSize = True
        Me.pnlReports.Controls.Add(Me.radAllMonths)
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
        'radAllMonths
        '
        Me.radAllMonths.Checked = True
        Me.radAllMonths.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radAllMonths.Location = New System.Drawing.Point(562, 127)
        Me.radAllMonths.Name = "radAllMonths"
        Me.radAllMonths.Size = New System.Drawing.Size(20, 20)
        Me.radAllMonths.TabIndex = 65
        Me.radAllMonths.TabStop = True
        Me.radAllMonths.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(397, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 27)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Print all months"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(154, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(671, 73)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Countdown Calendar Reports"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCountdownCalendar
        '
        Me.pnlCountdownCalendar.AutoSize = True
        Me.pnlCountdownCalendar.BackColor = System.Drawing.Color.LavenderBlush
        Me.pnlCountdownCalendar.Controls.Add(Me.chkIncomplete)
        Me.pnlCountdownCalendar.Controls.Add(Me.Label8)
        Me.pnlCountdownCalendar.Controls.Add(Me.Label7)
        Me.pnlCountdownCalendar.Controls.Add(Me.datToDat)
        Me.pnlCountdownCalendar.Controls.Add(Me.datFromDat)
        Me.pnlCountdownCalendar.Controls.Add(Me.optSelMon)
        Me.pnlCountdownCalendar.Controls.Add(Me.optAllTim)
        Me.pnlCountdownCalendar.Controls.Add(Me.DataGridView1)
        Me.pnlCountdownCalendar.Controls.Add(Me.btnMainMenu)
        Me.pnlCountdownCalendar.Controls.Add(Me.Label1)
        Me.pnlCountdownCalendar.Controls.Add(Me.Label2)
        Me.pnlCountdownCalendar.Controls.Add(Me.btnPrintMonth)
        Me.pnlCountdownCalendar.Controls.Add(Me.btnUpdate)
        Me.pnlCountdownCalendar.Controls.Add(Me.btnSaver)
        Me.pnlCountdownCalendar.Controls.Add(Me.btnDeleteLine)
        Me.pnlCountdownCalendar.Location = New System.Drawing.Point(5, 90)
        Me.pnlCountdownCalendar.Name = "pnlCountdownCalendar"
        Me.pnlCountdownCalendar.Size = New System.Drawing.Size(979, 581)
        Me.pnlCountdownCalendar.TabIndex = 51
        '
        'chkIncomplete
        '
        Me.chkIncomplete.AutoSize = True
        Me.chkIncomplete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncomplete.Location = New System.Drawing.Point(733, 90)
        Me.chkIncomplete.Name = "chkIncomplete"
        Me.chkIncomplete.Size = New System.Drawing.Size(232, 22)
        Me.chkIncomplete.TabIndex = 347
        Me.chkIncomplete.Text = "Only display incomplete items"
        Me.chkIncomplete.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(438, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 18)
        Me.Label8.TabIndex = 346
        Me.Label8.Text = "To"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(438, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 18)
        Me.Label7.TabIndex = 345
        Me.Label7.Text = "From"
        '
        'datToDat
        '
        Me.datToDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDat.CustomFormat = "dd/mm/yyyy"
        Me.datToDat.Enabled = False
        Me.datToDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datToDat.Location = New System.Drawing.Point(518, 115)
        Me.datToDat.Name = "datToDat"
        Me.datToDat.Size = New System.Drawing.Size(162, 26)
        Me.datToDat.TabIndex = 343
        '
        'datFromDat
        '
        Me.datFromDat.CalendarFont = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDat.CustomFormat = "dd/mm/yyyy"
        Me.datFromDat.Enabled = False
        Me.datFromDat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datFromDat.Location = New System.Drawing.Point(518, 86)
        Me.datFromDat.Name = "datFromDat"
        Me.datFromDat.Size = New System.Drawing.Size(162, 26)
        Me.datFromDat.TabIndex = 342
        '
        'optSelMon
        '
        Me.optSelMon.AutoSize = True
        Me.optSelMon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSelMon.Location = New System.Drawing.Point(328, 90)
        Me.optSelMon.Name = "optSelMon"
        Me.optSelMon.Size = New System.Drawing.Size(104, 22)
        Me.optSelMon.TabIndex = 341
        Me.optSelMon.Text = "Date range"
        Me.optSelMon.UseVisualStyleBackColor = True
        '
        'optAllTim
        '
        Me.optAllTim.AutoSize = True
        Me.optAllTim.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAllTim.Location = New System.Drawing.Point(328, 139)
        Me.optAllTim.Name = "optAllTim"
        Me.optAllTim.Size = New System.Drawing.Size(77, 22)
        Me.optAllTim.TabIndex = 340
        Me.optAllTim.Text = "All time"
        Me.optAllTim.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Location = New System.Drawing.Point(19, 171)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(940, 324)
        Me.DataGridView1.TabIndex = 60
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(217, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(545, 73)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Countdown Calendar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 502)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(644, 40)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Please enter the date as dd/mm/yy.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Double click on the C column to toggle" & _
                         " complete."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Image = My.Resources.Resources._1update
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.Location = New System.Drawing.Point(809, 500)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(150, 45)
        Me.btnUpdate.TabIndex = 192
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnSaver
        '
        Me.btnSaver.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaver.ForeColor = System.Drawing.Color.Purple
        Me.btnSaver.Image = My.Resources.Resources._1save
        Me.btnSaver.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaver.Location = New System.Drawing.Point(809, 500)
        Me.btnSaver.Name = "btnSaver"
        Me.btnSaver.Size = New System.Drawing.Size(150, 45)
        Me.btnSaver.TabIndex = 191
        Me.btnSaver.TabStop = False
        Me.btnSaver.Text = "Save"
        Me.btnSaver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaver.UseVisualStyleBackColor = True
        '
        'btnPrintMonth
        '
        Me.btnPrintMonth.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintMonth.Location = New System.Drawing.Point(653, 500)
        Me.btnPrintMonth.Name = "btnPrintMonth"
        Me.btnPrintMonth.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintMonth.TabIndex = 61
        Me.btnPrintMonth.Text = "Print"
        Me.btnPrintMonth.UseVisualStyleBackColor = True
        '
        'btnDeleteLine
        '
        Me.btnDeleteLine.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteLine.Image = My.Resources.Resources._1delete
        Me.btnDeleteLine.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteLine.Location = New System.Drawing.Point(653, 500)
        Me.btnDeleteLine.Name = "btnDeleteLine"
        Me.btnDeleteLine.Size = New System.Drawing.Size(150, 45)
        Me.btnDeleteLine.TabIndex = 339
        Me.btnDeleteLine.TabStop = False
        Me.btnDeleteLine.Text = "Delete line"
        Me.btnDeleteLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteLine.UseVisualStyleBackColor = True
        Me.btnDeleteLine.Visible = False
        '
        'frmCountdownCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlCountdownCalendar)
        Me.Controls.Add(Me.pnlReports)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCountdownCalendar"
        Me.Text = "Confetti and Cake Professional - Countdown Calendar"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReports.ResumeLayout(False)
        Me.pnlCountdownCalendar.ResumeLayout(False)
        Me.pnlCountdownCalendar.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlReports As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu2 As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents radAllMonths As System.Windows.Forms.RadioButton
    Friend WithEvents pnlCountdownCalendar As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnPrintMonth As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSaver As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLine As System.Windows.Forms.Button
    Friend WithEvents optSelMon As System.Windows.Forms.RadioButton
    Friend WithEvents optAllTim As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents datToDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents datFromDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkIncomplete As System.Windows.Forms.CheckBox
End Class
