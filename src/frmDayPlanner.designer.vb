<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDayPlanner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDayPlanner))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblWeddingDate = New System.Windows.Forms.Label
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.btnMainMenu = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnBack2 = New System.Windows.Forms.Button
        Me.btnSavePlan = New System.Windows.Forms.Button
        Me.txtReminder = New System.Windows.Forms.TextBox
        Me.btnMainMenu3 = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.pnlDayPlanner = New System.Windows.Forms.Panel
        Me.btnDeleteLine = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboPlan = New System.Windows.Forms.ComboBox
        Me.DataGridView1 = New MonoSafeDataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnSaver = New System.Windows.Forms.Button
        Me.pnlPlanMnt = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDayPlanner.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlanMnt.SuspendLayout()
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
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(773, 30)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(200, 25)
        Me.btnDelete.TabIndex = 62
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete Plan"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(773, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(200, 25)
        Me.btnAdd.TabIndex = 61
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "Add a Plan"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnBack2
        '
        Me.btnBack2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.Location = New System.Drawing.Point(823, 500)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(150, 50)
        Me.btnBack2.TabIndex = 53
        Me.btnBack2.Text = "Back"
        Me.btnBack2.UseVisualStyleBackColor = True
        '
        'btnSavePlan
        '
        Me.btnSavePlan.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePlan.ForeColor = System.Drawing.Color.Purple
        Me.btnSavePlan.Image = My.Resources.Resources._1save
        Me.btnSavePlan.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSavePlan.Location = New System.Drawing.Point(667, 500)
        Me.btnSavePlan.Name = "btnSavePlan"
        Me.btnSavePlan.Size = New System.Drawing.Size(150, 50)
        Me.btnSavePlan.TabIndex = 57
        Me.btnSavePlan.Text = "Save"
        Me.btnSavePlan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavePlan.UseVisualStyleBackColor = True
        '
        'txtReminder
        '
        Me.txtReminder.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReminder.Location = New System.Drawing.Point(382, 197)
        Me.txtReminder.MaxLength = 200
        Me.txtReminder.Name = "txtReminder"
        Me.txtReminder.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReminder.Size = New System.Drawing.Size(369, 32)
        Me.txtReminder.TabIndex = 79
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
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(653, 500)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(150, 45)
        Me.btnPrint.TabIndex = 63
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'pnlDayPlanner
        '
        Me.pnlDayPlanner.AutoSize = True
        Me.pnlDayPlanner.Controls.Add(Me.Label3)
        Me.pnlDayPlanner.Controls.Add(Me.Label2)
        Me.pnlDayPlanner.Controls.Add(Me.cboPlan)
        Me.pnlDayPlanner.Controls.Add(Me.btnDelete)
        Me.pnlDayPlanner.Controls.Add(Me.btnAdd)
        Me.pnlDayPlanner.Controls.Add(Me.DataGridView1)
        Me.pnlDayPlanner.Controls.Add(Me.btnMainMenu)
        Me.pnlDayPlanner.Controls.Add(Me.Label1)
        Me.pnlDayPlanner.Controls.Add(Me.btnSaver)
        Me.pnlDayPlanner.Controls.Add(Me.btnDeleteLine)
        Me.pnlDayPlanner.Controls.Add(Me.btnPrint)
        Me.pnlDayPlanner.Controls.Add(Me.btnUpdate)
        Me.pnlDayPlanner.Location = New System.Drawing.Point(5, 90)
        Me.pnlDayPlanner.Name = "pnlDayPlanner"
        Me.pnlDayPlanner.Size = New System.Drawing.Size(979, 581)
        Me.pnlDayPlanner.TabIndex = 51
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
        Me.btnDeleteLine.TabIndex = 338
        Me.btnDeleteLine.TabStop = False
        Me.btnDeleteLine.Text = "Delete line"
        Me.btnDeleteLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteLine.UseVisualStyleBackColor = True
        Me.btnDeleteLine.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 500)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(625, 56)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Please use 24hr clock for the time, e.g. 8pm would be 20:00 and 9:30am would be 0" & _
            "9:30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use Add a Plan" & _
            " to enter another day planner for a different person"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(292, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 22)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Plan"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlan
        '
        Me.cboPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlan.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPlan.FormattingEnabled = True
        Me.cboPlan.Location = New System.Drawing.Point(366, 93)
        Me.cboPlan.Name = "cboPlan"
        Me.cboPlan.Size = New System.Drawing.Size(322, 30)
        Me.cboPlan.TabIndex = 66
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Location = New System.Drawing.Point(22, 130)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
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
        Me.Label1.Text = "Day Planner"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.btnUpdate.TabIndex = 190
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
        Me.btnSaver.TabIndex = 189
        Me.btnSaver.TabStop = False
        Me.btnSaver.Text = "Save"
        Me.btnSaver.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaver.UseVisualStyleBackColor = True
        Me.btnSaver.Visible = False
        '
        'pnlPlanMnt
        '
        Me.pnlPlanMnt.AutoSize = True
        Me.pnlPlanMnt.Controls.Add(Me.btnMainMenu3)
        Me.pnlPlanMnt.Controls.Add(Me.Label10)
        Me.pnlPlanMnt.Controls.Add(Me.txtReminder)
        Me.pnlPlanMnt.Controls.Add(Me.Label9)
        Me.pnlPlanMnt.Controls.Add(Me.btnSavePlan)
        Me.pnlPlanMnt.Controls.Add(Me.btnBack2)
        Me.pnlPlanMnt.Controls.Add(Me.Label6)
        Me.pnlPlanMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlPlanMnt.Name = "pnlPlanMnt"
        Me.pnlPlanMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlPlanMnt.TabIndex = 52
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(228, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 24)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Plan Name"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 513)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(642, 25)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Enter the required Plan Information, then click Save"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(131, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(717, 73)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Add a New Plan"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmDayPlanner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlDayPlanner)
        Me.Controls.Add(Me.pnlPlanMnt)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDayPlanner"
        Me.Text = "Confetti and Cake Professional - Day Planner"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDayPlanner.ResumeLayout(False)
        Me.pnlDayPlanner.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPlanMnt.ResumeLayout(False)
        Me.pnlPlanMnt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlDayPlanner As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents pnlPlanMnt As System.Windows.Forms.Panel
    Friend WithEvents btnSavePlan As System.Windows.Forms.Button
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtReminder As System.Windows.Forms.TextBox
    Friend WithEvents btnMainMenu3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents cboPlan As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSaver As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLine As System.Windows.Forms.Button
End Class
