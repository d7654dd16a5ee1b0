<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReminders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReminders))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblBrideGroom = New System.Windows.Forms.Label()
        Me.pnlReminders = New System.Windows.Forms.Panel()
        Me.btnMainMenu = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdi = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlRemMnt = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.datRemDat = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtRemTxt = New System.Windows.Forms.TextBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.chkStart = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReminders.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRemMnt.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox1)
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
        'lblBrideGroom
        '
        Me.lblBrideGroom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrideGroom.Location = New System.Drawing.Point(10, 4)
        Me.lblBrideGroom.Name = "lblBrideGroom"
        Me.lblBrideGroom.Size = New System.Drawing.Size(970, 72)
        Me.lblBrideGroom.TabIndex = 28
        Me.lblBrideGroom.Text = "lblBrideGroom"
        Me.lblBrideGroom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlReminders
        '
        Me.pnlReminders.Controls.Add(Me.btnMainMenu)
        Me.pnlReminders.Controls.Add(Me.btnAdd)
        Me.pnlReminders.Controls.Add(Me.btnEdi)
        Me.pnlReminders.Controls.Add(Me.btnDel)
        Me.pnlReminders.Controls.Add(Me.DataGridView1)
        Me.pnlReminders.Controls.Add(Me.Label1)
        Me.pnlReminders.Location = New System.Drawing.Point(5, 90)
        Me.pnlReminders.Name = "pnlReminders"
        Me.pnlReminders.Size = New System.Drawing.Size(979, 581)
        Me.pnlReminders.TabIndex = 51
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
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(773, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(200, 25)
        Me.btnAdd.TabIndex = 61
        Me.btnAdd.Text = "Add a Reminder"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEdi
        '
        Me.btnEdi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdi.Location = New System.Drawing.Point(773, 30)
        Me.btnEdi.Name = "btnEdi"
        Me.btnEdi.Size = New System.Drawing.Size(200, 25)
        Me.btnEdi.TabIndex = 62
        Me.btnEdi.Text = "Edit Reminder"
        Me.btnEdi.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.Location = New System.Drawing.Point(773, 57)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(200, 25)
        Me.btnDel.TabIndex = 63
        Me.btnDel.Text = "Delete Reminder"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeight = 26
        Me.DataGridView1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.Location = New System.Drawing.Point(22, 100)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(937, 420)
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
        Me.Label1.Text = "Wedding Reminders"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRemMnt
        '
        Me.pnlRemMnt.Controls.Add(Me.Label11)
        Me.pnlRemMnt.Controls.Add(Me.datRemDat)
        Me.pnlRemMnt.Controls.Add(Me.Label10)
        Me.pnlRemMnt.Controls.Add(Me.txtRemTxt)
        Me.pnlRemMnt.Controls.Add(Me.lblStart)
        Me.pnlRemMnt.Controls.Add(Me.chkStart)
        Me.pnlRemMnt.Controls.Add(Me.btnSave)
        Me.pnlRemMnt.Controls.Add(Me.btnBack2)
        Me.pnlRemMnt.Controls.Add(Me.Label6)
        Me.pnlRemMnt.Location = New System.Drawing.Point(5, 90)
        Me.pnlRemMnt.Name = "pnlRemMnt"
        Me.pnlRemMnt.Size = New System.Drawing.Size(979, 581)
        Me.pnlRemMnt.TabIndex = 52
        Me.pnlRemMnt.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(241, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 22)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Date"
        '
        'datRemDat
        '
        Me.datRemDat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datRemDat.Location = New System.Drawing.Point(333, 127)
        Me.datRemDat.Name = "datRemDat"
        Me.datRemDat.Size = New System.Drawing.Size(197, 29)
        Me.datRemDat.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(241, 175)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 22)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Reminder"
        '
        'txtRemTxt
        '
        Me.txtRemTxt.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemTxt.Location = New System.Drawing.Point(333, 172)
        Me.txtRemTxt.MaxLength = 255
        Me.txtRemTxt.Multiline = True
        Me.txtRemTxt.Name = "txtRemTxt"
        Me.txtRemTxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemTxt.Size = New System.Drawing.Size(422, 106)
        Me.txtRemTxt.TabIndex = 2
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStart.Location = New System.Drawing.Point(241, 295)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(180, 22)
        Me.lblStart.TabIndex = 64
        Me.lblStart.Text = "Show this reminder"
        '
        'chkStart
        '
        Me.chkStart.AutoSize = True
        Me.chkStart.Location = New System.Drawing.Point(438, 300)
        Me.chkStart.Name = "chkStart"
        Me.chkStart.Size = New System.Drawing.Size(15, 14)
        Me.chkStart.TabIndex = 3
        Me.chkStart.UseVisualStyleBackColor = True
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
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(131, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(717, 73)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Reminder Information"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmReminders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(1007, 687)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlReminders)
        Me.Controls.Add(Me.pnlRemMnt)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmReminders"
        Me.Text = "Confetti and Cake Professional - Reminders"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReminders.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRemMnt.ResumeLayout(False)
        Me.pnlRemMnt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents pnlReminders As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdi As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlRemMnt As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents datRemDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRemTxt As System.Windows.Forms.TextBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents chkStart As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
