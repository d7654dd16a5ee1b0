<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToDoList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmToDoList))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picBoxHELP = New System.Windows.Forms.PictureBox
        Me.lblWeddingDate = New System.Windows.Forms.Label
        Me.lblBrideGroom = New System.Windows.Forms.Label
        Me.btnMainMenu3 = New System.Windows.Forms.Button
        Me.pnlToDo = New System.Windows.Forms.Panel
        Me.btnCategory = New System.Windows.Forms.Button
        Me.btnGo = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.lblMisc = New System.Windows.Forms.Label
        Me.lblRehearsal = New System.Windows.Forms.Label
        Me.lblHen = New System.Windows.Forms.Label
        Me.lblStag = New System.Windows.Forms.Label
        Me.lblGiftParty = New System.Windows.Forms.Label
        Me.lblGifts = New System.Windows.Forms.Label
        Me.lblInsurance = New System.Windows.Forms.Label
        Me.lblLicense = New System.Windows.Forms.Label
        Me.lblMakeup = New System.Windows.Forms.Label
        Me.lblHair = New System.Windows.Forms.Label
        Me.lblSuits = New System.Windows.Forms.Label
        Me.lblDresses = New System.Windows.Forms.Label
        Me.lblStationery = New System.Windows.Forms.Label
        Me.lblCake = New System.Windows.Forms.Label
        Me.lblRings = New System.Windows.Forms.Label
        Me.lblFlowers = New System.Windows.Forms.Label
        Me.lblVideo = New System.Windows.Forms.Label
        Me.lblPhoto = New System.Windows.Forms.Label
        Me.lblTransport = New System.Windows.Forms.Label
        Me.lblMusic = New System.Windows.Forms.Label
        Me.lblNight = New System.Windows.Forms.Label
        Me.lblHoney = New System.Windows.Forms.Label
        Me.lblCater = New System.Windows.Forms.Label
        Me.lblRec = New System.Windows.Forms.Label
        Me.lblWedBrek = New System.Windows.Forms.Label
        Me.lblCeremony = New System.Windows.Forms.Label
        Me.lblVenue = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlSupplierNotes = New System.Windows.Forms.Panel
        Me.lblSupNam = New System.Windows.Forms.Label
        Me.btnMainMenu4 = New System.Windows.Forms.Button
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnSaveNotes = New System.Windows.Forms.Button
        Me.btnPrintNotes = New System.Windows.Forms.Button
        Me.pnlCatMnt = New System.Windows.Forms.Panel
        Me.txtCatMnt = New System.Windows.Forms.TextBox
        Me.btnMainMenu7 = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.btnBackCat = New System.Windows.Forms.Button
        Me.btnAddCat = New System.Windows.Forms.Button
        Me.btnSavCat = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlToDo.SuspendLayout()
        Me.pnlSupplierNotes.SuspendLayout()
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
        'pnlToDo
        '
        Me.pnlToDo.AutoSize = True
        Me.pnlToDo.Controls.Add(Me.btnCategory)
        Me.pnlToDo.Controls.Add(Me.btnGo)
        Me.pnlToDo.Controls.Add(Me.Label19)
        Me.pnlToDo.Controls.Add(Me.cboCategory)
        Me.pnlToDo.Controls.Add(Me.lblMisc)
        Me.pnlToDo.Controls.Add(Me.lblRehearsal)
        Me.pnlToDo.Controls.Add(Me.lblHen)
        Me.pnlToDo.Controls.Add(Me.lblStag)
        Me.pnlToDo.Controls.Add(Me.lblGiftParty)
        Me.pnlToDo.Controls.Add(Me.lblGifts)
        Me.pnlToDo.Controls.Add(Me.lblInsurance)
        Me.pnlToDo.Controls.Add(Me.lblLicense)
        Me.pnlToDo.Controls.Add(Me.lblMakeup)
        Me.pnlToDo.Controls.Add(Me.lblHair)
        Me.pnlToDo.Controls.Add(Me.lblSuits)
        Me.pnlToDo.Controls.Add(Me.lblDresses)
        Me.pnlToDo.Controls.Add(Me.lblStationery)
        Me.pnlToDo.Controls.Add(Me.lblCake)
        Me.pnlToDo.Controls.Add(Me.lblRings)
        Me.pnlToDo.Controls.Add(Me.lblFlowers)
        Me.pnlToDo.Controls.Add(Me.lblVideo)
        Me.pnlToDo.Controls.Add(Me.lblPhoto)
        Me.pnlToDo.Controls.Add(Me.lblTransport)
        Me.pnlToDo.Controls.Add(Me.lblMusic)
        Me.pnlToDo.Controls.Add(Me.lblNight)
        Me.pnlToDo.Controls.Add(Me.lblHoney)
        Me.pnlToDo.Controls.Add(Me.lblCater)
        Me.pnlToDo.Controls.Add(Me.lblRec)
        Me.pnlToDo.Controls.Add(Me.lblWedBrek)
        Me.pnlToDo.Controls.Add(Me.lblCeremony)
        Me.pnlToDo.Controls.Add(Me.lblVenue)
        Me.pnlToDo.Controls.Add(Me.btnMainMenu3)
        Me.pnlToDo.Controls.Add(Me.Label6)
        Me.pnlToDo.Location = New System.Drawing.Point(5, 90)
        Me.pnlToDo.Name = "pnlToDo"
        Me.pnlToDo.Size = New System.Drawing.Size(970, 572)
        Me.pnlToDo.TabIndex = 52
        '
        'btnCategory
        '
        Me.btnCategory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCategory.Location = New System.Drawing.Point(3, 34)
        Me.btnCategory.Name = "btnCategory"
        Me.btnCategory.Size = New System.Drawing.Size(200, 25)
        Me.btnCategory.TabIndex = 355
        Me.btnCategory.Text = "Add Category"
        Me.btnCategory.UseVisualStyleBackColor = True
        '
        'btnGo
        '
        Me.btnGo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.Location = New System.Drawing.Point(913, 527)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(42, 25)
        Me.btnGo.TabIndex = 117
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(553, 496)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(137, 22)
        Me.Label19.TabIndex = 116
        Me.Label19.Text = "User Category:"
        '
        'cboCategory
        '
        Me.cboCategory.BackColor = System.Drawing.SystemColors.Window
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(557, 524)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(350, 30)
        Me.cboCategory.TabIndex = 115
        '
        'lblMisc
        '
        Me.lblMisc.AutoSize = True
        Me.lblMisc.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMisc.Location = New System.Drawing.Point(553, 466)
        Me.lblMisc.Name = "lblMisc"
        Me.lblMisc.Size = New System.Drawing.Size(130, 22)
        Me.lblMisc.TabIndex = 114
        Me.lblMisc.Text = "Miscellaneous"
        '
        'lblRehearsal
        '
        Me.lblRehearsal.AutoSize = True
        Me.lblRehearsal.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRehearsal.Location = New System.Drawing.Point(553, 436)
        Me.lblRehearsal.Name = "lblRehearsal"
        Me.lblRehearsal.Size = New System.Drawing.Size(156, 22)
        Me.lblRehearsal.TabIndex = 113
        Me.lblRehearsal.Text = "Rehearsal Dinner"
        '
        'lblHen
        '
        Me.lblHen.AutoSize = True
        Me.lblHen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHen.Location = New System.Drawing.Point(553, 376)
        Me.lblHen.Name = "lblHen"
        Me.lblHen.Size = New System.Drawing.Size(92, 22)
        Me.lblHen.TabIndex = 112
        Me.lblHen.Text = "Hen Night"
        '
        'lblStag
        '
        Me.lblStag.AutoSize = True
        Me.lblStag.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStag.Location = New System.Drawing.Point(553, 406)
        Me.lblStag.Name = "lblStag"
        Me.lblStag.Size = New System.Drawing.Size(97, 22)
        Me.lblStag.TabIndex = 111
        Me.lblStag.Text = "Stag Night"
        '
        'lblGiftParty
        '
        Me.lblGiftParty.AutoSize = True
        Me.lblGiftParty.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGiftParty.Location = New System.Drawing.Point(553, 346)
        Me.lblGiftParty.Name = "lblGiftParty"
        Me.lblGiftParty.Size = New System.Drawing.Size(346, 22)
        Me.lblGiftParty.TabIndex = 110
        Me.lblGiftParty.Text = "Gifts for Members of the Wedding Party"
        '
        'lblGifts
        '
        Me.lblGifts.AutoSize = True
        Me.lblGifts.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGifts.Location = New System.Drawing.Point(553, 316)
        Me.lblGifts.Name = "lblGifts"
        Me.lblGifts.Size = New System.Drawing.Size(75, 22)
        Me.lblGifts.TabIndex = 109
        Me.lblGifts.Text = "Gift List"
        '
        'lblInsurance
        '
        Me.lblInsurance.AutoSize = True
        Me.lblInsurance.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsurance.Location = New System.Drawing.Point(553, 286)
        Me.lblInsurance.Name = "lblInsurance"
        Me.lblInsurance.Size = New System.Drawing.Size(175, 22)
        Me.lblInsurance.TabIndex = 108
        Me.lblInsurance.Text = "Wedding Insurance"
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.Location = New System.Drawing.Point(553, 256)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(155, 22)
        Me.lblLicense.TabIndex = 107
        Me.lblLicense.Text = "Marriage License"
        '
        'lblMakeup
        '
        Me.lblMakeup.AutoSize = True
        Me.lblMakeup.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMakeup.Location = New System.Drawing.Point(553, 226)
        Me.lblMakeup.Name = "lblMakeup"
        Me.lblMakeup.Size = New System.Drawing.Size(76, 22)
        Me.lblMakeup.TabIndex = 106
        Me.lblMakeup.Text = "Makeup"
        '
        'lblHair
        '
        Me.lblHair.AutoSize = True
        Me.lblHair.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHair.Location = New System.Drawing.Point(553, 196)
        Me.lblHair.Name = "lblHair"
        Me.lblHair.Size = New System.Drawing.Size(108, 22)
        Me.lblHair.TabIndex = 105
        Me.lblHair.Text = "Hairdresser"
        '
        'lblSuits
        '
        Me.lblSuits.AutoSize = True
        Me.lblSuits.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuits.Location = New System.Drawing.Point(553, 166)
        Me.lblSuits.Name = "lblSuits"
        Me.lblSuits.Size = New System.Drawing.Size(165, 22)
        Me.lblSuits.TabIndex = 104
        Me.lblSuits.Text = "Male Formal Wear"
        '
        'lblDresses
        '
        Me.lblDresses.AutoSize = True
        Me.lblDresses.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDresses.Location = New System.Drawing.Point(553, 136)
        Me.lblDresses.Name = "lblDresses"
        Me.lblDresses.Size = New System.Drawing.Size(301, 22)
        Me.lblDresses.TabIndex = 103
        Me.lblDresses.Text = "Wedding and Bridesmaid Dresses"
        '
        'lblStationery
        '
        Me.lblStationery.AutoSize = True
        Me.lblStationery.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStationery.Location = New System.Drawing.Point(553, 106)
        Me.lblStationery.Name = "lblStationery"
        Me.lblStationery.Size = New System.Drawing.Size(94, 22)
        Me.lblStationery.TabIndex = 102
        Me.lblStationery.Text = "Stationery"
        '
        'lblCake
        '
        Me.lblCake.AutoSize = True
        Me.lblCake.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCake.Location = New System.Drawing.Point(208, 496)
        Me.lblCake.Name = "lblCake"
        Me.lblCake.Size = New System.Drawing.Size(136, 22)
        Me.lblCake.TabIndex = 101
        Me.lblCake.Text = "Wedding Cake"
        '
        'lblRings
        '
        Me.lblRings.AutoSize = True
        Me.lblRings.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRings.Location = New System.Drawing.Point(208, 466)
        Me.lblRings.Name = "lblRings"
        Me.lblRings.Size = New System.Drawing.Size(141, 22)
        Me.lblRings.TabIndex = 100
        Me.lblRings.Text = "Wedding Rings"
        '
        'lblFlowers
        '
        Me.lblFlowers.AutoSize = True
        Me.lblFlowers.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlowers.Location = New System.Drawing.Point(208, 436)
        Me.lblFlowers.Name = "lblFlowers"
        Me.lblFlowers.Size = New System.Drawing.Size(77, 22)
        Me.lblFlowers.TabIndex = 99
        Me.lblFlowers.Text = "Flowers"
        '
        'lblVideo
        '
        Me.lblVideo.AutoSize = True
        Me.lblVideo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVideo.Location = New System.Drawing.Point(208, 406)
        Me.lblVideo.Name = "lblVideo"
        Me.lblVideo.Size = New System.Drawing.Size(125, 22)
        Me.lblVideo.TabIndex = 98
        Me.lblVideo.Text = "Videographer"
        '
        'lblPhoto
        '
        Me.lblPhoto.AutoSize = True
        Me.lblPhoto.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoto.Location = New System.Drawing.Point(208, 376)
        Me.lblPhoto.Name = "lblPhoto"
        Me.lblPhoto.Size = New System.Drawing.Size(125, 22)
        Me.lblPhoto.TabIndex = 97
        Me.lblPhoto.Text = "Photographer"
        '
        'lblTransport
        '
        Me.lblTransport.AutoSize = True
        Me.lblTransport.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransport.Location = New System.Drawing.Point(208, 346)
        Me.lblTransport.Name = "lblTransport"
        Me.lblTransport.Size = New System.Drawing.Size(91, 22)
        Me.lblTransport.TabIndex = 96
        Me.lblTransport.Text = "Transport"
        '
        'lblMusic
        '
        Me.lblMusic.AutoSize = True
        Me.lblMusic.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMusic.Location = New System.Drawing.Point(208, 316)
        Me.lblMusic.Name = "lblMusic"
        Me.lblMusic.Size = New System.Drawing.Size(59, 22)
        Me.lblMusic.TabIndex = 95
        Me.lblMusic.Text = "Music"
        '
        'lblNight
        '
        Me.lblNight.AutoSize = True
        Me.lblNight.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNight.Location = New System.Drawing.Point(208, 286)
        Me.lblNight.Name = "lblNight"
        Me.lblNight.Size = New System.Drawing.Size(278, 22)
        Me.lblNight.TabIndex = 94
        Me.lblNight.Text = "Wedding Night Accommodation"
        '
        'lblHoney
        '
        Me.lblHoney.AutoSize = True
        Me.lblHoney.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoney.Location = New System.Drawing.Point(208, 256)
        Me.lblHoney.Name = "lblHoney"
        Me.lblHoney.Size = New System.Drawing.Size(112, 22)
        Me.lblHoney.TabIndex = 93
        Me.lblHoney.Text = "Honeymoon"
        '
        'lblCater
        '
        Me.lblCater.AutoSize = True
        Me.lblCater.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCater.Location = New System.Drawing.Point(208, 226)
        Me.lblCater.Name = "lblCater"
        Me.lblCater.Size = New System.Drawing.Size(81, 22)
        Me.lblCater.TabIndex = 92
        Me.lblCater.Text = "Catering"
        '
        'lblRec
        '
        Me.lblRec.AutoSize = True
        Me.lblRec.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRec.Location = New System.Drawing.Point(208, 196)
        Me.lblRec.Name = "lblRec"
        Me.lblRec.Size = New System.Drawing.Size(97, 22)
        Me.lblRec.TabIndex = 91
        Me.lblRec.Text = "Reception"
        '
        'lblWedBrek
        '
        Me.lblWedBrek.AutoSize = True
        Me.lblWedBrek.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWedBrek.Location = New System.Drawing.Point(208, 166)
        Me.lblWedBrek.Name = "lblWedBrek"
        Me.lblWedBrek.Size = New System.Drawing.Size(172, 22)
        Me.lblWedBrek.TabIndex = 90
        Me.lblWedBrek.Text = "Wedding Breakfast"
        '
        'lblCeremony
        '
        Me.lblCeremony.AutoSize = True
        Me.lblCeremony.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCeremony.Location = New System.Drawing.Point(208, 136)
        Me.lblCeremony.Name = "lblCeremony"
        Me.lblCeremony.Size = New System.Drawing.Size(98, 22)
        Me.lblCeremony.TabIndex = 89
        Me.lblCeremony.Text = "Ceremony"
        '
        'lblVenue
        '
        Me.lblVenue.AutoSize = True
        Me.lblVenue.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenue.Location = New System.Drawing.Point(208, 106)
        Me.lblVenue.Name = "lblVenue"
        Me.lblVenue.Size = New System.Drawing.Size(65, 22)
        Me.lblVenue.TabIndex = 88
        Me.lblVenue.Text = "Venue"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(131, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(717, 73)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "To Do List"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlSupplierNotes
        '
        Me.pnlSupplierNotes.AutoSize = True
        Me.pnlSupplierNotes.Controls.Add(Me.lblSupNam)
        Me.pnlSupplierNotes.Controls.Add(Me.btnMainMenu4)
        Me.pnlSupplierNotes.Controls.Add(Me.txtNotes)
        Me.pnlSupplierNotes.Controls.Add(Me.Label29)
        Me.pnlSupplierNotes.Controls.Add(Me.btnBack3)
        Me.pnlSupplierNotes.Controls.Add(Me.Label30)
        Me.pnlSupplierNotes.Controls.Add(Me.btnSaveNotes)
        Me.pnlSupplierNotes.Controls.Add(Me.btnPrintNotes)
        Me.pnlSupplierNotes.Location = New System.Drawing.Point(5, 90)
        Me.pnlSupplierNotes.Name = "pnlSupplierNotes"
        Me.pnlSupplierNotes.Size = New System.Drawing.Size(970, 572)
        Me.pnlSupplierNotes.TabIndex = 54
        '
        'lblSupNam
        '
        Me.lblSupNam.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupNam.ForeColor = System.Drawing.Color.Black
        Me.lblSupNam.Location = New System.Drawing.Point(131, 79)
        Me.lblSupNam.Name = "lblSupNam"
        Me.lblSupNam.Size = New System.Drawing.Size(717, 43)
        Me.lblSupNam.TabIndex = 89
        Me.lblSupNam.Text = "lblCatNam"
        Me.lblSupNam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(19, 513)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(477, 25)
        Me.Label29.TabIndex = 58
        Me.Label29.Text = "Enter your Notes, and then click on Save"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack3
        '
        Me.btnBack3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack3.Location = New System.Drawing.Point(814, 502)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(150, 45)
        Me.btnBack3.TabIndex = 53
        Me.btnBack3.Text = "Back"
        Me.btnBack3.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(131, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(717, 73)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "Category Notes"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveNotes
        '
        Me.btnSaveNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNotes.ForeColor = System.Drawing.Color.Purple
        Me.btnSaveNotes.Image = My.Resources.Resources._1save
        Me.btnSaveNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNotes.Location = New System.Drawing.Point(658, 502)
        Me.btnSaveNotes.Name = "btnSaveNotes"
        Me.btnSaveNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnSaveNotes.TabIndex = 57
        Me.btnSaveNotes.Text = "Save"
        Me.btnSaveNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveNotes.UseVisualStyleBackColor = True
        '
        'btnPrintNotes
        '
        Me.btnPrintNotes.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintNotes.Location = New System.Drawing.Point(502, 502)
        Me.btnPrintNotes.Name = "btnPrintNotes"
        Me.btnPrintNotes.Size = New System.Drawing.Size(150, 45)
        Me.btnPrintNotes.TabIndex = 88
        Me.btnPrintNotes.Text = "Print"
        Me.btnPrintNotes.UseVisualStyleBackColor = True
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
        Me.pnlCatMnt.Size = New System.Drawing.Size(970, 572)
        Me.pnlCatMnt.TabIndex = 58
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
        Me.btnBackCat.Location = New System.Drawing.Point(817, 500)
        Me.btnBackCat.Name = "btnBackCat"
        Me.btnBackCat.Size = New System.Drawing.Size(150, 45)
        Me.btnBackCat.TabIndex = 53
        Me.btnBackCat.Text = "Back"
        Me.btnBackCat.UseVisualStyleBackColor = True
        '
        'btnAddCat
        '
        Me.btnAddCat.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCat.Location = New System.Drawing.Point(661, 500)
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
        Me.btnSavCat.Location = New System.Drawing.Point(661, 500)
        Me.btnSavCat.Name = "btnSavCat"
        Me.btnSavCat.Size = New System.Drawing.Size(150, 45)
        Me.btnSavCat.TabIndex = 57
        Me.btnSavCat.Text = "Save"
        Me.btnSavCat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavCat.UseVisualStyleBackColor = True
        '
        'frmToDoList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.ClientSize = New System.Drawing.Size(993, 689)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSupplierNotes)
        Me.Controls.Add(Me.pnlToDo)
        Me.Controls.Add(Me.pnlCatMnt)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmToDoList"
        Me.Text = "Confetti and Cake Professional - To Do List"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlToDo.ResumeLayout(False)
        Me.pnlToDo.PerformLayout()
        Me.pnlSupplierNotes.ResumeLayout(False)
        Me.pnlSupplierNotes.PerformLayout()
        Me.pnlCatMnt.ResumeLayout(False)
        Me.pnlCatMnt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlToDo As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnMainMenu3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents lblMisc As System.Windows.Forms.Label
    Friend WithEvents lblRehearsal As System.Windows.Forms.Label
    Friend WithEvents lblHen As System.Windows.Forms.Label
    Friend WithEvents lblStag As System.Windows.Forms.Label
    Friend WithEvents lblGiftParty As System.Windows.Forms.Label
    Friend WithEvents lblGifts As System.Windows.Forms.Label
    Friend WithEvents lblInsurance As System.Windows.Forms.Label
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents lblMakeup As System.Windows.Forms.Label
    Friend WithEvents lblHair As System.Windows.Forms.Label
    Friend WithEvents lblSuits As System.Windows.Forms.Label
    Friend WithEvents lblDresses As System.Windows.Forms.Label
    Friend WithEvents lblStationery As System.Windows.Forms.Label
    Friend WithEvents lblCake As System.Windows.Forms.Label
    Friend WithEvents lblRings As System.Windows.Forms.Label
    Friend WithEvents lblFlowers As System.Windows.Forms.Label
    Friend WithEvents lblVideo As System.Windows.Forms.Label
    Friend WithEvents lblPhoto As System.Windows.Forms.Label
    Friend WithEvents lblTransport As System.Windows.Forms.Label
    Friend WithEvents lblMusic As System.Windows.Forms.Label
    Friend WithEvents lblNight As System.Windows.Forms.Label
    Friend WithEvents lblHoney As System.Windows.Forms.Label
    Friend WithEvents lblCater As System.Windows.Forms.Label
    Friend WithEvents lblRec As System.Windows.Forms.Label
    Friend WithEvents lblWedBrek As System.Windows.Forms.Label
    Friend WithEvents lblCeremony As System.Windows.Forms.Label
    Friend WithEvents lblVenue As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents pnlSupplierNotes As System.Windows.Forms.Panel
    Friend WithEvents lblSupNam As System.Windows.Forms.Label
    Friend WithEvents btnPrintNotes As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu4 As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnSaveNotes As System.Windows.Forms.Button
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnCategory As System.Windows.Forms.Button
    Friend WithEvents pnlCatMnt As System.Windows.Forms.Panel
    Friend WithEvents txtCatMnt As System.Windows.Forms.TextBox
    Friend WithEvents btnMainMenu7 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnBackCat As System.Windows.Forms.Button
    Friend WithEvents btnAddCat As System.Windows.Forms.Button
    Friend WithEvents btnSavCat As System.Windows.Forms.Button
End Class
