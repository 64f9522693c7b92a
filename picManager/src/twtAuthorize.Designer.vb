<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class twtAuthorize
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(twtAuthorize))
        Me.panWeb = New System.Windows.Forms.Panel()
        Me.webBrowse = New System.Windows.Forms.WebBrowser()
        Me.lbSwitchUser = New System.Windows.Forms.Label()
        Me.lbPIN = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.picArrow = New System.Windows.Forms.PictureBox()
        Me.cmdAuthorize = New System.Windows.Forms.Button()
        Me.sbarStripTA = New System.Windows.Forms.StatusStrip()
        Me.sbarWait = New System.Windows.Forms.ToolStripProgressBar()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.panWeb.SuspendLayout()
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripTA.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panWeb
        '
        Me.panWeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panWeb.Controls.Add(Me.webBrowse)
        Me.panWeb.Location = New System.Drawing.Point(2, 123)
        Me.panWeb.Name = "panWeb"
        Me.panWeb.Size = New System.Drawing.Size(647, 453)
        Me.panWeb.TabIndex = 0
        '
        'webBrowse
        '
        Me.webBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webBrowse.Location = New System.Drawing.Point(0, 0)
        Me.webBrowse.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webBrowse.Name = "webBrowse"
        Me.webBrowse.Size = New System.Drawing.Size(647, 453)
        Me.webBrowse.TabIndex = 0
        '
        'lbSwitchUser
        '
        Me.lbSwitchUser.BackColor = System.Drawing.Color.Transparent
        Me.lbSwitchUser.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSwitchUser.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbSwitchUser.Location = New System.Drawing.Point(291, 78)
        Me.lbSwitchUser.Name = "lbSwitchUser"
        Me.lbSwitchUser.Size = New System.Drawing.Size(243, 40)
        Me.lbSwitchUser.TabIndex = 3
        Me.lbSwitchUser.Text = "Please use the Twitter Authentication dialog below to login or switch users:"
        Me.lbSwitchUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbPIN
        '
        Me.lbPIN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbPIN.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPIN.ForeColor = System.Drawing.Color.DarkOrange
        Me.lbPIN.Location = New System.Drawing.Point(12, 41)
        Me.lbPIN.Name = "lbPIN"
        Me.lbPIN.Size = New System.Drawing.Size(226, 26)
        Me.lbPIN.TabIndex = 5
        Me.lbPIN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "TwtAuthenticate42.png")
        '
        'picArrow
        '
        Me.picArrow.BackColor = System.Drawing.Color.Transparent
        Me.picArrow.Image = My.Resources.Resources.ArrowDownRed
        Me.picArrow.Location = New System.Drawing.Point(540, 75)
        Me.picArrow.Name = "picArrow"
        Me.picArrow.Size = New System.Drawing.Size(50, 50)
        Me.picArrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picArrow.TabIndex = 4
        Me.picArrow.TabStop = False
        '
        'cmdAuthorize
        '
        Me.cmdAuthorize.Enabled = False
        Me.cmdAuthorize.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdAuthorize.ImageIndex = 0
        Me.cmdAuthorize.ImageList = Me.ImageList1
        Me.cmdAuthorize.Location = New System.Drawing.Point(11, 67)
        Me.cmdAuthorize.Name = "cmdAuthorize"
        Me.cmdAuthorize.Size = New System.Drawing.Size(228, 51)
        Me.cmdAuthorize.TabIndex = 2
        Me.cmdAuthorize.Text = "USE CURRENT PIN AND RETURN " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TO Photo Manager"
        Me.cmdAuthorize.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmdAuthorize.UseVisualStyleBackColor = True
        '
        'sbarStripTA
        '
        Me.sbarStripTA.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStripTA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripTA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarWait, Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStripTA.Location = New System.Drawing.Point(0, 578)
        Me.sbarStripTA.Name = "sbarStripTA"
        Me.sbarStripTA.Size = New System.Drawing.Size(652, 22)
        Me.sbarStripTA.SizingGrip = False
        Me.sbarStripTA.TabIndex = 6
        Me.sbarStripTA.Text = "StatusStrip1"
        '
        'sbarWait
        '
        Me.sbarWait.Name = "sbarWait"
        Me.sbarWait.Size = New System.Drawing.Size(100, 19)
        Me.sbarWait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.sbarWait.Visible = False
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.ForeColor = System.Drawing.Color.Tomato
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(4, 17)
        Me.sbarExMsg.Visible = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(619, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 66
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(35, 3)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(68, 30)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 68
        Me.picLogo.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(5, 4)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(644, 29)
        Me.lbDragBar.TabIndex = 69
        Me.lbDragBar.Text = "Twitter Authentication - Log In"
        '
        'twtAuthorize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(652, 600)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.sbarStripTA)
        Me.Controls.Add(Me.lbPIN)
        Me.Controls.Add(Me.cmdAuthorize)
        Me.Controls.Add(Me.panWeb)
        Me.Controls.Add(Me.picArrow)
        Me.Controls.Add(Me.lbSwitchUser)
        Me.Controls.Add(Me.lbDragBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "twtAuthorize"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TwitAuthorize"
        Me.panWeb.ResumeLayout(False)
        CType(Me.picArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripTA.ResumeLayout(False)
        Me.sbarStripTA.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panWeb As System.Windows.Forms.Panel
    Friend WithEvents webBrowse As System.Windows.Forms.WebBrowser
    Friend WithEvents cmdAuthorize As System.Windows.Forms.Button
    Friend WithEvents lbSwitchUser As System.Windows.Forms.Label
    Friend WithEvents picArrow As System.Windows.Forms.PictureBox
    Friend WithEvents lbPIN As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents sbarStripTA As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarWait As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
End Class
