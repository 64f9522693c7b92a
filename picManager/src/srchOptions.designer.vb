<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class srchOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srchOptions))
        Me.lstExts = New System.Windows.Forms.ListBox()
        Me.txNewExt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picPlusMinus = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.picIncludeSubs = New System.Windows.Forms.PictureBox()
        Me.lbIncludeSubs = New System.Windows.Forms.Label()
        Me.picSizeCustom = New System.Windows.Forms.PictureBox()
        Me.lbSizeCustom = New System.Windows.Forms.Label()
        Me.picSizeMid = New System.Windows.Forms.PictureBox()
        Me.lbSizeMid = New System.Windows.Forms.Label()
        Me.picSizeSmall = New System.Windows.Forms.PictureBox()
        Me.lbSizeSmall = New System.Windows.Forms.Label()
        Me.picSizeTiny = New System.Windows.Forms.PictureBox()
        Me.lbSizeTiny = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txCustomSize = New System.Windows.Forms.TextBox()
        Me.imgButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.sbarStrip = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        CType(Me.picPlusMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIncludeSubs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeMid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeTiny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStrip.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstExts
        '
        Me.lstExts.BackColor = System.Drawing.Color.White
        Me.lstExts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstExts.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstExts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExts.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lstExts.FormattingEnabled = True
        Me.lstExts.ItemHeight = 19
        Me.lstExts.Location = New System.Drawing.Point(19, 60)
        Me.lstExts.Name = "lstExts"
        Me.lstExts.Size = New System.Drawing.Size(113, 114)
        Me.lstExts.TabIndex = 0
        '
        'txNewExt
        '
        Me.txNewExt.BackColor = System.Drawing.Color.White
        Me.txNewExt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txNewExt.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNewExt.ForeColor = System.Drawing.Color.Black
        Me.txNewExt.Location = New System.Drawing.Point(21, 182)
        Me.txNewExt.Name = "txNewExt"
        Me.txNewExt.Size = New System.Drawing.Size(83, 16)
        Me.txNewExt.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(17, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "EXTENSIONS"
        '
        'picPlusMinus
        '
        Me.picPlusMinus.BackColor = System.Drawing.Color.Transparent
        Me.picPlusMinus.Image = My.Resources.Resources.btnPlus24_Disabled
        Me.picPlusMinus.Location = New System.Drawing.Point(112, 180)
        Me.picPlusMinus.Name = "picPlusMinus"
        Me.picPlusMinus.Size = New System.Drawing.Size(22, 22)
        Me.picPlusMinus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPlusMinus.TabIndex = 2
        Me.picPlusMinus.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(458, 172)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 135
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(422, 172)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 134
        Me.picSave.TabStop = False
        '
        'picIncludeSubs
        '
        Me.picIncludeSubs.BackColor = System.Drawing.Color.Transparent
        Me.picIncludeSubs.Image = My.Resources.Resources.chkBox18Check
        Me.picIncludeSubs.Location = New System.Drawing.Point(150, 182)
        Me.picIncludeSubs.Name = "picIncludeSubs"
        Me.picIncludeSubs.Size = New System.Drawing.Size(18, 18)
        Me.picIncludeSubs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picIncludeSubs.TabIndex = 12
        Me.picIncludeSubs.TabStop = False
        '
        'lbIncludeSubs
        '
        Me.lbIncludeSubs.AutoSize = True
        Me.lbIncludeSubs.BackColor = System.Drawing.Color.Transparent
        Me.lbIncludeSubs.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIncludeSubs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbIncludeSubs.Location = New System.Drawing.Point(174, 184)
        Me.lbIncludeSubs.Name = "lbIncludeSubs"
        Me.lbIncludeSubs.Size = New System.Drawing.Size(135, 15)
        Me.lbIncludeSubs.TabIndex = 11
        Me.lbIncludeSubs.Text = "INCLUDE SUB-FOLDERS"
        '
        'picSizeCustom
        '
        Me.picSizeCustom.BackColor = System.Drawing.Color.Transparent
        Me.picSizeCustom.Image = My.Resources.Resources.optButtonUnchecked
        Me.picSizeCustom.Location = New System.Drawing.Point(150, 140)
        Me.picSizeCustom.Name = "picSizeCustom"
        Me.picSizeCustom.Size = New System.Drawing.Size(18, 18)
        Me.picSizeCustom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeCustom.TabIndex = 10
        Me.picSizeCustom.TabStop = False
        '
        'lbSizeCustom
        '
        Me.lbSizeCustom.AutoSize = True
        Me.lbSizeCustom.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeCustom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeCustom.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeCustom.Location = New System.Drawing.Point(170, 141)
        Me.lbSizeCustom.Name = "lbSizeCustom"
        Me.lbSizeCustom.Size = New System.Drawing.Size(85, 15)
        Me.lbSizeCustom.TabIndex = 9
        Me.lbSizeCustom.Text = "CUSTOM SIZE:"
        '
        'picSizeMid
        '
        Me.picSizeMid.BackColor = System.Drawing.Color.Transparent
        Me.picSizeMid.Image = My.Resources.Resources.optButtonUnchecked
        Me.picSizeMid.Location = New System.Drawing.Point(150, 113)
        Me.picSizeMid.Name = "picSizeMid"
        Me.picSizeMid.Size = New System.Drawing.Size(18, 18)
        Me.picSizeMid.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeMid.TabIndex = 8
        Me.picSizeMid.TabStop = False
        '
        'lbSizeMid
        '
        Me.lbSizeMid.AutoSize = True
        Me.lbSizeMid.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeMid.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeMid.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeMid.Location = New System.Drawing.Point(170, 112)
        Me.lbSizeMid.Name = "lbSizeMid"
        Me.lbSizeMid.Size = New System.Drawing.Size(167, 15)
        Me.lbSizeMid.TabIndex = 7
        Me.lbSizeMid.Text = "LOW RESOLUTION ( < 40 KB )"
        '
        'picSizeSmall
        '
        Me.picSizeSmall.BackColor = System.Drawing.Color.Transparent
        Me.picSizeSmall.Image = My.Resources.Resources.optButtonChecked
        Me.picSizeSmall.Location = New System.Drawing.Point(150, 86)
        Me.picSizeSmall.Name = "picSizeSmall"
        Me.picSizeSmall.Size = New System.Drawing.Size(18, 18)
        Me.picSizeSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeSmall.TabIndex = 6
        Me.picSizeSmall.TabStop = False
        '
        'lbSizeSmall
        '
        Me.lbSizeSmall.AutoSize = True
        Me.lbSizeSmall.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeSmall.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeSmall.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeSmall.Location = New System.Drawing.Point(170, 85)
        Me.lbSizeSmall.Name = "lbSizeSmall"
        Me.lbSizeSmall.Size = New System.Drawing.Size(104, 15)
        Me.lbSizeSmall.TabIndex = 5
        Me.lbSizeSmall.Text = "SMALL ( < 15 KB )"
        '
        'picSizeTiny
        '
        Me.picSizeTiny.BackColor = System.Drawing.Color.Transparent
        Me.picSizeTiny.Image = My.Resources.Resources.optButtonUnchecked
        Me.picSizeTiny.Location = New System.Drawing.Point(150, 59)
        Me.picSizeTiny.Name = "picSizeTiny"
        Me.picSizeTiny.Size = New System.Drawing.Size(18, 18)
        Me.picSizeTiny.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeTiny.TabIndex = 4
        Me.picSizeTiny.TabStop = False
        '
        'lbSizeTiny
        '
        Me.lbSizeTiny.AutoSize = True
        Me.lbSizeTiny.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeTiny.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeTiny.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeTiny.Location = New System.Drawing.Point(170, 60)
        Me.lbSizeTiny.Name = "lbSizeTiny"
        Me.lbSizeTiny.Size = New System.Drawing.Size(78, 15)
        Me.lbSizeTiny.TabIndex = 3
        Me.lbSizeTiny.Text = "TINY  ( < 5K )"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(151, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "FILE SIZE AND SUB-FOLDERS"
        '
        'txCustomSize
        '
        Me.txCustomSize.BackColor = System.Drawing.Color.White
        Me.txCustomSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txCustomSize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCustomSize.ForeColor = System.Drawing.Color.Black
        Me.txCustomSize.Location = New System.Drawing.Point(268, 141)
        Me.txCustomSize.Name = "txCustomSize"
        Me.txCustomSize.Size = New System.Drawing.Size(93, 16)
        Me.txCustomSize.TabIndex = 1
        Me.txCustomSize.Text = "1,235,560"
        Me.txCustomSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imgButtons
        '
        Me.imgButtons.ImageStream = CType(resources.GetObject("imgButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgButtons.Images.SetKeyName(0, "save30.png")
        Me.imgButtons.Images.SetKeyName(1, "stop30.png")
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(1, 2)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(513, 30)
        Me.lbDragBar.TabIndex = 83
        Me.lbDragBar.Text = "File Search Options"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(479, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 82
        Me.picClose.TabStop = False
        '
        'sbarStrip
        '
        Me.sbarStrip.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStrip.Location = New System.Drawing.Point(0, 221)
        Me.sbarStrip.Name = "sbarStrip"
        Me.sbarStrip.Size = New System.Drawing.Size(515, 22)
        Me.sbarStrip.TabIndex = 7
        Me.sbarStrip.Text = "StatusStrip1"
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
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.sbarExMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(122, Byte), Integer))
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(4, 17)
        Me.sbarExMsg.Visible = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(37, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(57, 28)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 84
        Me.picLogo.TabStop = False
        '
        'srchOptions
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = My.Resources.Resources.srchOptions
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(515, 243)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picPlusMinus)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picIncludeSubs)
        Me.Controls.Add(Me.lstExts)
        Me.Controls.Add(Me.lbIncludeSubs)
        Me.Controls.Add(Me.txNewExt)
        Me.Controls.Add(Me.picSizeCustom)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbSizeCustom)
        Me.Controls.Add(Me.sbarStrip)
        Me.Controls.Add(Me.picSizeMid)
        Me.Controls.Add(Me.lbSizeMid)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.picSizeSmall)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbSizeSmall)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txCustomSize)
        Me.Controls.Add(Me.picSizeTiny)
        Me.Controls.Add(Me.lbSizeTiny)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "srchOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "srchOptions"
        CType(Me.picPlusMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIncludeSubs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeMid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeTiny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStrip.ResumeLayout(False)
        Me.sbarStrip.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstExts As System.Windows.Forms.ListBox
    Friend WithEvents txNewExt As System.Windows.Forms.TextBox
    Friend WithEvents picPlusMinus As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picIncludeSubs As System.Windows.Forms.PictureBox
    Friend WithEvents lbIncludeSubs As System.Windows.Forms.Label
    Friend WithEvents picSizeCustom As System.Windows.Forms.PictureBox
    Friend WithEvents lbSizeCustom As System.Windows.Forms.Label
    Friend WithEvents picSizeMid As System.Windows.Forms.PictureBox
    Friend WithEvents lbSizeMid As System.Windows.Forms.Label
    Friend WithEvents picSizeSmall As System.Windows.Forms.PictureBox
    Friend WithEvents lbSizeSmall As System.Windows.Forms.Label
    Friend WithEvents picSizeTiny As System.Windows.Forms.PictureBox
    Friend WithEvents lbSizeTiny As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txCustomSize As System.Windows.Forms.TextBox
    Friend WithEvents imgButtons As System.Windows.Forms.ImageList
    Friend WithEvents sbarStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
End Class
