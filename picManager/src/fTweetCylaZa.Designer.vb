<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTweetCylaZa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fTweetCylaZa))
        Me.lbShortLinks = New System.Windows.Forms.Label()
        Me.picShortLinks = New System.Windows.Forms.PictureBox()
        Me.lbUserInfoGroup = New System.Windows.Forms.Label()
        Me.lbUserInfo = New System.Windows.Forms.Label()
        Me.picAuthenticate = New System.Windows.Forms.PictureBox()
        Me.cmbTUsers = New System.Windows.Forms.ComboBox()
        Me.picTwtUser = New System.Windows.Forms.PictureBox()
        Me.cmdTweet = New System.Windows.Forms.Button()
        Me.txTwtText = New System.Windows.Forms.RichTextBox()
        Me.lbCharsLeft = New System.Windows.Forms.Label()
        Me.sbarStripTwtCylaZa = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picShortLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthenticate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTwtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripTwtCylaZa.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbShortLinks
        '
        Me.lbShortLinks.BackColor = System.Drawing.Color.Transparent
        Me.lbShortLinks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShortLinks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbShortLinks.Location = New System.Drawing.Point(339, 160)
        Me.lbShortLinks.Name = "lbShortLinks"
        Me.lbShortLinks.Size = New System.Drawing.Size(90, 15)
        Me.lbShortLinks.TabIndex = 218
        Me.lbShortLinks.Text = "Shorten Links"
        Me.lbShortLinks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picShortLinks
        '
        Me.picShortLinks.BackColor = System.Drawing.Color.Transparent
        Me.picShortLinks.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picShortLinks.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picShortLinks.Location = New System.Drawing.Point(320, 158)
        Me.picShortLinks.Name = "picShortLinks"
        Me.picShortLinks.Size = New System.Drawing.Size(18, 18)
        Me.picShortLinks.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShortLinks.TabIndex = 217
        Me.picShortLinks.TabStop = False
        '
        'lbUserInfoGroup
        '
        Me.lbUserInfoGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbUserInfoGroup.AutoSize = True
        Me.lbUserInfoGroup.BackColor = System.Drawing.Color.Transparent
        Me.lbUserInfoGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUserInfoGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lbUserInfoGroup.Location = New System.Drawing.Point(39, 52)
        Me.lbUserInfoGroup.Name = "lbUserInfoGroup"
        Me.lbUserInfoGroup.Size = New System.Drawing.Size(131, 17)
        Me.lbUserInfoGroup.TabIndex = 215
        Me.lbUserInfoGroup.Text = "TWITTER USER INFO"
        '
        'lbUserInfo
        '
        Me.lbUserInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbUserInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUserInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbUserInfo.Location = New System.Drawing.Point(106, 106)
        Me.lbUserInfo.Name = "lbUserInfo"
        Me.lbUserInfo.Size = New System.Drawing.Size(272, 39)
        Me.lbUserInfo.TabIndex = 209
        Me.lbUserInfo.Text = "Line 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Line 3"
        '
        'picAuthenticate
        '
        Me.picAuthenticate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAuthenticate.BackColor = System.Drawing.Color.Transparent
        Me.picAuthenticate.Image = My.Resources.Resources.btnTwtUnlock30
        Me.picAuthenticate.Location = New System.Drawing.Point(384, 108)
        Me.picAuthenticate.Name = "picAuthenticate"
        Me.picAuthenticate.Size = New System.Drawing.Size(30, 30)
        Me.picAuthenticate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthenticate.TabIndex = 211
        Me.picAuthenticate.TabStop = False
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
        Me.cmbTUsers.Location = New System.Drawing.Point(110, 76)
        Me.cmbTUsers.Name = "cmbTUsers"
        Me.cmbTUsers.Size = New System.Drawing.Size(302, 23)
        Me.cmbTUsers.TabIndex = 212
        '
        'picTwtUser
        '
        Me.picTwtUser.BackColor = System.Drawing.Color.Transparent
        Me.picTwtUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTwtUser.Image = My.Resources.Resources.TUserAvatar
        Me.picTwtUser.Location = New System.Drawing.Point(38, 78)
        Me.picTwtUser.Name = "picTwtUser"
        Me.picTwtUser.Size = New System.Drawing.Size(60, 60)
        Me.picTwtUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTwtUser.TabIndex = 210
        Me.picTwtUser.TabStop = False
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
        Me.cmdTweet.Location = New System.Drawing.Point(24, 368)
        Me.cmdTweet.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.cmdTweet.Name = "cmdTweet"
        Me.cmdTweet.Size = New System.Drawing.Size(399, 39)
        Me.cmdTweet.TabIndex = 214
        Me.cmdTweet.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdTweet.UseVisualStyleBackColor = True
        '
        'txTwtText
        '
        Me.txTwtText.AutoWordSelection = True
        Me.txTwtText.BackColor = System.Drawing.Color.White
        Me.txTwtText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTwtText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTwtText.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txTwtText.Location = New System.Drawing.Point(28, 181)
        Me.txTwtText.Name = "txTwtText"
        Me.txTwtText.Size = New System.Drawing.Size(390, 167)
        Me.txTwtText.TabIndex = 213
        Me.txTwtText.Text = ""
        '
        'lbCharsLeft
        '
        Me.lbCharsLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCharsLeft.AutoSize = True
        Me.lbCharsLeft.BackColor = System.Drawing.Color.Transparent
        Me.lbCharsLeft.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCharsLeft.ForeColor = System.Drawing.Color.Silver
        Me.lbCharsLeft.Location = New System.Drawing.Point(24, 156)
        Me.lbCharsLeft.Name = "lbCharsLeft"
        Me.lbCharsLeft.Size = New System.Drawing.Size(138, 20)
        Me.lbCharsLeft.TabIndex = 216
        Me.lbCharsLeft.Text = "Characters Left: 130"
        '
        'sbarStripTwtCylaZa
        '
        Me.sbarStripTwtCylaZa.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStripTwtCylaZa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripTwtCylaZa.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStripTwtCylaZa.Location = New System.Drawing.Point(0, 428)
        Me.sbarStripTwtCylaZa.Name = "sbarStripTwtCylaZa"
        Me.sbarStripTwtCylaZa.Size = New System.Drawing.Size(450, 22)
        Me.sbarStripTwtCylaZa.TabIndex = 219
        Me.sbarStripTwtCylaZa.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(173, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(0, 17)
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(413, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 220
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(39, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(50, 28)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 221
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
        Me.lbDragBar.Size = New System.Drawing.Size(444, 30)
        Me.lbDragBar.TabIndex = 222
        Me.lbDragBar.Text = "Tweet To #phMan40"
        '
        'fTweetCylaZa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(450, 450)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.sbarStripTwtCylaZa)
        Me.Controls.Add(Me.lbShortLinks)
        Me.Controls.Add(Me.picShortLinks)
        Me.Controls.Add(Me.lbUserInfoGroup)
        Me.Controls.Add(Me.lbUserInfo)
        Me.Controls.Add(Me.picAuthenticate)
        Me.Controls.Add(Me.cmbTUsers)
        Me.Controls.Add(Me.picTwtUser)
        Me.Controls.Add(Me.cmdTweet)
        Me.Controls.Add(Me.txTwtText)
        Me.Controls.Add(Me.lbCharsLeft)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fTweetCylaZa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fTweetCylaZa"
        CType(Me.picShortLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthenticate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTwtUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripTwtCylaZa.ResumeLayout(False)
        Me.sbarStripTwtCylaZa.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbShortLinks As System.Windows.Forms.Label
    Friend WithEvents picShortLinks As System.Windows.Forms.PictureBox
    Friend WithEvents lbUserInfoGroup As System.Windows.Forms.Label
    Friend WithEvents lbUserInfo As System.Windows.Forms.Label
    Friend WithEvents picAuthenticate As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTUsers As System.Windows.Forms.ComboBox
    Friend WithEvents picTwtUser As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTweet As System.Windows.Forms.Button
    Friend WithEvents txTwtText As System.Windows.Forms.RichTextBox
    Friend WithEvents lbCharsLeft As System.Windows.Forms.Label
    Friend WithEvents sbarStripTwtCylaZa As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
