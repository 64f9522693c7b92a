<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTweet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fTweet))
        Me.cmbTUsers = New System.Windows.Forms.ComboBox()
        Me.picAuthenticate = New System.Windows.Forms.PictureBox()
        Me.lbUserInfo = New System.Windows.Forms.Label()
        Me.picTwtUser = New System.Windows.Forms.PictureBox()
        Me.txTwtText = New System.Windows.Forms.RichTextBox()
        Me.sbarStripTwt = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdTweet = New System.Windows.Forms.Button()
        Me.picFullScreen = New System.Windows.Forms.PictureBox()
        Me.picWatermark = New System.Windows.Forms.PictureBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbUserInfoGroup = New System.Windows.Forms.Label()
        Me.lbCharsLeft = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picExifInfo = New System.Windows.Forms.PictureBox()
        Me.lbRemoveGPS = New System.Windows.Forms.Label()
        Me.picRemoveGPS = New System.Windows.Forms.PictureBox()
        Me.lbRemoveEXIF = New System.Windows.Forms.Label()
        Me.picRemoveEXIF = New System.Windows.Forms.PictureBox()
        Me.lbShortLinks = New System.Windows.Forms.Label()
        Me.picShortLinks = New System.Windows.Forms.PictureBox()
        CType(Me.picAuthenticate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTwtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripTwt.SuspendLayout()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveEXIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShortLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbTUsers
        '
        Me.cmbTUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTUsers.BackColor = System.Drawing.Color.White
        Me.cmbTUsers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbTUsers.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTUsers.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.cmbTUsers.FormattingEnabled = True
        Me.cmbTUsers.Location = New System.Drawing.Point(119, 73)
        Me.cmbTUsers.Name = "cmbTUsers"
        Me.cmbTUsers.Size = New System.Drawing.Size(302, 23)
        Me.cmbTUsers.TabIndex = 76
        '
        'picAuthenticate
        '
        Me.picAuthenticate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAuthenticate.BackColor = System.Drawing.Color.Transparent
        Me.picAuthenticate.Image = Global.picManager.My.Resources.Resources.btnTwtUnlock30
        Me.picAuthenticate.Location = New System.Drawing.Point(393, 105)
        Me.picAuthenticate.Name = "picAuthenticate"
        Me.picAuthenticate.Size = New System.Drawing.Size(30, 30)
        Me.picAuthenticate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthenticate.TabIndex = 73
        Me.picAuthenticate.TabStop = False
        '
        'lbUserInfo
        '
        Me.lbUserInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbUserInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUserInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbUserInfo.Location = New System.Drawing.Point(115, 103)
        Me.lbUserInfo.Name = "lbUserInfo"
        Me.lbUserInfo.Size = New System.Drawing.Size(272, 39)
        Me.lbUserInfo.TabIndex = 1
        Me.lbUserInfo.Text = "Line 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Li" & _
            "ne 3"
        '
        'picTwtUser
        '
        Me.picTwtUser.BackColor = System.Drawing.Color.Transparent
        Me.picTwtUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTwtUser.Image = Global.picManager.My.Resources.Resources.TUserAvatar
        Me.picTwtUser.Location = New System.Drawing.Point(47, 75)
        Me.picTwtUser.Name = "picTwtUser"
        Me.picTwtUser.Size = New System.Drawing.Size(60, 60)
        Me.picTwtUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTwtUser.TabIndex = 72
        Me.picTwtUser.TabStop = False
        '
        'txTwtText
        '
        Me.txTwtText.AutoWordSelection = True
        Me.txTwtText.BackColor = System.Drawing.Color.White
        Me.txTwtText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTwtText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTwtText.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txTwtText.Location = New System.Drawing.Point(37, 178)
        Me.txTwtText.Name = "txTwtText"
        Me.txTwtText.Size = New System.Drawing.Size(390, 167)
        Me.txTwtText.TabIndex = 79
        Me.txTwtText.Text = ""
        '
        'sbarStripTwt
        '
        Me.sbarStripTwt.BackgroundImage = Global.picManager.My.Resources.Resources.BlackGlossy40
        Me.sbarStripTwt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripTwt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStripTwt.Location = New System.Drawing.Point(0, 428)
        Me.sbarStripTwt.Name = "sbarStripTwt"
        Me.sbarStripTwt.Size = New System.Drawing.Size(780, 22)
        Me.sbarStripTwt.TabIndex = 86
        Me.sbarStripTwt.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.BackColor = System.Drawing.Color.Transparent
        Me.sbarStatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BackColor = System.Drawing.Color.Transparent
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.sbarExMsg.ForeColor = System.Drawing.Color.DarkSalmon
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(45, 19)
        Me.sbarExMsg.Text = "ExMsg"
        Me.sbarExMsg.Visible = False
        '
        'cmdTweet
        '
        Me.cmdTweet.BackgroundImage = CType(resources.GetObject("cmdTweet.BackgroundImage"), System.Drawing.Image)
        Me.cmdTweet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmdTweet.Enabled = False
        Me.cmdTweet.Font = New System.Drawing.Font("PicoBlackAl", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTweet.ForeColor = System.Drawing.Color.DodgerBlue
        Me.cmdTweet.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTweet.ImageIndex = 0
        Me.cmdTweet.Location = New System.Drawing.Point(33, 365)
        Me.cmdTweet.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.cmdTweet.Name = "cmdTweet"
        Me.cmdTweet.Size = New System.Drawing.Size(399, 39)
        Me.cmdTweet.TabIndex = 85
        Me.cmdTweet.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdTweet.UseVisualStyleBackColor = True
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Transparent
        Me.picFullScreen.Image = Global.picManager.My.Resources.Resources.bntFullScreen30
        Me.picFullScreen.Location = New System.Drawing.Point(676, 365)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(30, 30)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 83
        Me.picFullScreen.TabStop = False
        '
        'picWatermark
        '
        Me.picWatermark.BackColor = System.Drawing.Color.Transparent
        Me.picWatermark.Image = Global.picManager.My.Resources.Resources.bntWatermark30
        Me.picWatermark.Location = New System.Drawing.Point(710, 365)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.Size = New System.Drawing.Size(30, 30)
        Me.picWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWatermark.TabIndex = 84
        Me.picWatermark.TabStop = False
        '
        'picPhoto
        '
        Me.picPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picPhoto.BackgroundImage = Global.picManager.My.Resources.Resources.NoImage
        Me.picPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPhoto.Location = New System.Drawing.Point(456, 64)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(280, 280)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 82
        Me.picPhoto.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = Global.picManager.My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(746, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 113
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = Global.picManager.My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(44, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(50, 28)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 114
        Me.picLogo.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Symbol", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(4, 4)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 4, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(772, 30)
        Me.lbDragBar.TabIndex = 115
        Me.lbDragBar.Text = "Tweet Photo Wizard"
        '
        'lbUserInfoGroup
        '
        Me.lbUserInfoGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbUserInfoGroup.AutoSize = True
        Me.lbUserInfoGroup.BackColor = System.Drawing.Color.Transparent
        Me.lbUserInfoGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUserInfoGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lbUserInfoGroup.Location = New System.Drawing.Point(48, 49)
        Me.lbUserInfoGroup.Name = "lbUserInfoGroup"
        Me.lbUserInfoGroup.Size = New System.Drawing.Size(131, 17)
        Me.lbUserInfoGroup.TabIndex = 116
        Me.lbUserInfoGroup.Text = "TWITTER USER INFO"
        '
        'lbCharsLeft
        '
        Me.lbCharsLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCharsLeft.AutoSize = True
        Me.lbCharsLeft.BackColor = System.Drawing.Color.Transparent
        Me.lbCharsLeft.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCharsLeft.ForeColor = System.Drawing.Color.Silver
        Me.lbCharsLeft.Location = New System.Drawing.Point(33, 153)
        Me.lbCharsLeft.Name = "lbCharsLeft"
        Me.lbCharsLeft.Size = New System.Drawing.Size(138, 20)
        Me.lbCharsLeft.TabIndex = 117
        Me.lbCharsLeft.Text = "Characters Left: 117"
        '
        'picExifInfo
        '
        Me.picExifInfo.BackColor = System.Drawing.Color.Transparent
        Me.picExifInfo.Image = CType(resources.GetObject("picExifInfo.Image"), System.Drawing.Image)
        Me.picExifInfo.Location = New System.Drawing.Point(642, 365)
        Me.picExifInfo.Name = "picExifInfo"
        Me.picExifInfo.Size = New System.Drawing.Size(30, 30)
        Me.picExifInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExifInfo.TabIndex = 118
        Me.picExifInfo.TabStop = False
        '
        'lbRemoveGPS
        '
        Me.lbRemoveGPS.BackColor = System.Drawing.Color.Transparent
        Me.lbRemoveGPS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemoveGPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.lbRemoveGPS.Location = New System.Drawing.Point(471, 388)
        Me.lbRemoveGPS.Name = "lbRemoveGPS"
        Me.lbRemoveGPS.Size = New System.Drawing.Size(157, 15)
        Me.lbRemoveGPS.TabIndex = 120
        Me.lbRemoveGPS.Text = "Remove GPS Information."
        Me.lbRemoveGPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRemoveGPS
        '
        Me.picRemoveGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRemoveGPS.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picRemoveGPS.Location = New System.Drawing.Point(452, 386)
        Me.picRemoveGPS.Name = "picRemoveGPS"
        Me.picRemoveGPS.Size = New System.Drawing.Size(18, 18)
        Me.picRemoveGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemoveGPS.TabIndex = 119
        Me.picRemoveGPS.TabStop = False
        '
        'lbRemoveEXIF
        '
        Me.lbRemoveEXIF.BackColor = System.Drawing.Color.Transparent
        Me.lbRemoveEXIF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemoveEXIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.lbRemoveEXIF.Location = New System.Drawing.Point(471, 367)
        Me.lbRemoveEXIF.Name = "lbRemoveEXIF"
        Me.lbRemoveEXIF.Size = New System.Drawing.Size(162, 15)
        Me.lbRemoveEXIF.TabIndex = 206
        Me.lbRemoveEXIF.Text = "Remove All EXIF information."
        Me.lbRemoveEXIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picRemoveEXIF
        '
        Me.picRemoveEXIF.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveEXIF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRemoveEXIF.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picRemoveEXIF.Location = New System.Drawing.Point(452, 365)
        Me.picRemoveEXIF.Name = "picRemoveEXIF"
        Me.picRemoveEXIF.Size = New System.Drawing.Size(18, 18)
        Me.picRemoveEXIF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemoveEXIF.TabIndex = 205
        Me.picRemoveEXIF.TabStop = False
        '
        'lbShortLinks
        '
        Me.lbShortLinks.BackColor = System.Drawing.Color.Transparent
        Me.lbShortLinks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShortLinks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbShortLinks.Location = New System.Drawing.Point(348, 157)
        Me.lbShortLinks.Name = "lbShortLinks"
        Me.lbShortLinks.Size = New System.Drawing.Size(90, 15)
        Me.lbShortLinks.TabIndex = 208
        Me.lbShortLinks.Text = "Shorten Links"
        Me.lbShortLinks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picShortLinks
        '
        Me.picShortLinks.BackColor = System.Drawing.Color.Transparent
        Me.picShortLinks.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picShortLinks.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picShortLinks.Location = New System.Drawing.Point(329, 155)
        Me.picShortLinks.Name = "picShortLinks"
        Me.picShortLinks.Size = New System.Drawing.Size(18, 18)
        Me.picShortLinks.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShortLinks.TabIndex = 207
        Me.picShortLinks.TabStop = False
        '
        'fTweet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(780, 450)
        Me.Controls.Add(Me.lbShortLinks)
        Me.Controls.Add(Me.picShortLinks)
        Me.Controls.Add(Me.lbRemoveEXIF)
        Me.Controls.Add(Me.picRemoveEXIF)
        Me.Controls.Add(Me.picRemoveGPS)
        Me.Controls.Add(Me.picExifInfo)
        Me.Controls.Add(Me.lbUserInfoGroup)
        Me.Controls.Add(Me.lbUserInfo)
        Me.Controls.Add(Me.picAuthenticate)
        Me.Controls.Add(Me.cmbTUsers)
        Me.Controls.Add(Me.picTwtUser)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.sbarStripTwt)
        Me.Controls.Add(Me.cmdTweet)
        Me.Controls.Add(Me.picFullScreen)
        Me.Controls.Add(Me.picWatermark)
        Me.Controls.Add(Me.picPhoto)
        Me.Controls.Add(Me.txTwtText)
        Me.Controls.Add(Me.lbCharsLeft)
        Me.Controls.Add(Me.lbRemoveGPS)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fTweet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fTweet"
        CType(Me.picAuthenticate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTwtUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripTwt.ResumeLayout(False)
        Me.sbarStripTwt.PerformLayout()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveEXIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShortLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbTUsers As System.Windows.Forms.ComboBox
    Friend WithEvents picAuthenticate As System.Windows.Forms.PictureBox
    Friend WithEvents lbUserInfo As System.Windows.Forms.Label
    Friend WithEvents picTwtUser As System.Windows.Forms.PictureBox
    Friend WithEvents txTwtText As System.Windows.Forms.RichTextBox
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents picFullScreen As System.Windows.Forms.PictureBox
    Friend WithEvents picWatermark As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTweet As System.Windows.Forms.Button
    Friend WithEvents sbarStripTwt As System.Windows.Forms.StatusStrip
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents lbUserInfoGroup As System.Windows.Forms.Label
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbCharsLeft As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picExifInfo As System.Windows.Forms.PictureBox
    Friend WithEvents lbRemoveGPS As System.Windows.Forms.Label
    Friend WithEvents picRemoveGPS As System.Windows.Forms.PictureBox
    Friend WithEvents lbRemoveEXIF As System.Windows.Forms.Label
    Friend WithEvents picRemoveEXIF As System.Windows.Forms.PictureBox
    Friend WithEvents lbShortLinks As System.Windows.Forms.Label
    Friend WithEvents picShortLinks As System.Windows.Forms.PictureBox
End Class
