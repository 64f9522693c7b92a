<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fUploadSetPrep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fUploadSetPrep))
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbWatermark = New System.Windows.Forms.Label()
        Me.lbWMText = New System.Windows.Forms.Label()
        Me.txWMText = New System.Windows.Forms.TextBox()
        Me.cmnuCText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyrightMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRightNotice = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCTextSeparator01 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuClearAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbFixRotation = New System.Windows.Forms.Label()
        Me.lbReducePicSize = New System.Windows.Forms.Label()
        Me.lbMaxLongEdge = New System.Windows.Forms.Label()
        Me.txMaxPicWidth = New System.Windows.Forms.TextBox()
        Me.lbRemoveGPS = New System.Windows.Forms.Label()
        Me.lbRemoveEXIF = New System.Windows.Forms.Label()
        Me.picHelpRemEXIF = New System.Windows.Forms.PictureBox()
        Me.picRemoveEXIF = New System.Windows.Forms.PictureBox()
        Me.picHelpGPS = New System.Windows.Forms.PictureBox()
        Me.picRemoveGPS = New System.Windows.Forms.PictureBox()
        Me.picHelpFixRotation = New System.Windows.Forms.PictureBox()
        Me.picFixRotation = New System.Windows.Forms.PictureBox()
        Me.picReducePicSize = New System.Windows.Forms.PictureBox()
        Me.picWMTextWizard = New System.Windows.Forms.PictureBox()
        Me.picHelpWMark = New System.Windows.Forms.PictureBox()
        Me.picWatermark = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.sbarStripShare = New System.Windows.Forms.StatusStrip()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picShareTarget = New System.Windows.Forms.PictureBox()
        Me.txSharePath = New System.Windows.Forms.TextBox()
        Me.ttipShareWiz = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmnuCText.SuspendLayout()
        CType(Me.picHelpRemEXIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveEXIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpFixRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFixRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReducePicSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShareTarget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(3, 3)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(444, 29)
        Me.lbDragBar.TabIndex = 123
        Me.lbDragBar.Text = "Photo Sharing Wizard"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbWatermark
        '
        Me.lbWatermark.AutoSize = True
        Me.lbWatermark.BackColor = System.Drawing.Color.Transparent
        Me.lbWatermark.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWatermark.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWatermark.Location = New System.Drawing.Point(38, 92)
        Me.lbWatermark.Name = "lbWatermark"
        Me.lbWatermark.Size = New System.Drawing.Size(162, 15)
        Me.lbWatermark.TabIndex = 126
        Me.lbWatermark.Text = "Watermark Processed Photos"
        '
        'lbWMText
        '
        Me.lbWMText.AutoSize = True
        Me.lbWMText.BackColor = System.Drawing.Color.Transparent
        Me.lbWMText.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMText.Location = New System.Drawing.Point(15, 112)
        Me.lbWMText.Name = "lbWMText"
        Me.lbWMText.Size = New System.Drawing.Size(170, 15)
        Me.lbWMText.TabIndex = 190
        Me.lbWMText.Text = "Text To Be Used As Watermark"
        '
        'txWMText
        '
        Me.txWMText.BackColor = System.Drawing.Color.White
        Me.txWMText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txWMText.ContextMenuStrip = Me.cmnuCText
        Me.txWMText.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.txWMText.Location = New System.Drawing.Point(21, 131)
        Me.txWMText.Multiline = True
        Me.txWMText.Name = "txWMText"
        Me.txWMText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txWMText.Size = New System.Drawing.Size(405, 74)
        Me.txWMText.TabIndex = 189
        '
        'cmnuCText
        '
        Me.cmnuCText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyrightMark, Me.mnuCRightNotice, Me.cmnuCTextSeparator01, Me.cmnuCopy, Me.cmnuCopyAll, Me.cmnuPaste, Me.ToolStripSeparator1, Me.cmnuClearAll})
        Me.cmnuCText.Name = "cmnuCText"
        Me.cmnuCText.Size = New System.Drawing.Size(240, 172)
        '
        'mnuCopyrightMark
        '
        Me.mnuCopyrightMark.Image = Global.picManager.My.Resources.Resources.cRight20_Blue
        Me.mnuCopyrightMark.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCopyrightMark.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCopyrightMark.Name = "mnuCopyrightMark"
        Me.mnuCopyrightMark.Size = New System.Drawing.Size(239, 26)
        Me.mnuCopyrightMark.Text = "Copyright &Mark"
        '
        'mnuCRightNotice
        '
        Me.mnuCRightNotice.Image = Global.picManager.My.Resources.Resources.cRight20_Red
        Me.mnuCRightNotice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCRightNotice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCRightNotice.Name = "mnuCRightNotice"
        Me.mnuCRightNotice.Size = New System.Drawing.Size(239, 26)
        Me.mnuCRightNotice.Text = "Copyright &Notice ( © 2013 . . .)"
        '
        'cmnuCTextSeparator01
        '
        Me.cmnuCTextSeparator01.Name = "cmnuCTextSeparator01"
        Me.cmnuCTextSeparator01.Size = New System.Drawing.Size(236, 6)
        '
        'cmnuCopy
        '
        Me.cmnuCopy.Name = "cmnuCopy"
        Me.cmnuCopy.Size = New System.Drawing.Size(239, 26)
        Me.cmnuCopy.Text = "&Copy"
        '
        'cmnuCopyAll
        '
        Me.cmnuCopyAll.Name = "cmnuCopyAll"
        Me.cmnuCopyAll.Size = New System.Drawing.Size(239, 26)
        Me.cmnuCopyAll.Text = "Copy &All"
        '
        'cmnuPaste
        '
        Me.cmnuPaste.Name = "cmnuPaste"
        Me.cmnuPaste.Size = New System.Drawing.Size(239, 26)
        Me.cmnuPaste.Text = "&Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(236, 6)
        '
        'cmnuClearAll
        '
        Me.cmnuClearAll.Name = "cmnuClearAll"
        Me.cmnuClearAll.Size = New System.Drawing.Size(239, 26)
        Me.cmnuClearAll.Text = "Clear All and Use:"
        '
        'lbFixRotation
        '
        Me.lbFixRotation.BackColor = System.Drawing.Color.Transparent
        Me.lbFixRotation.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFixRotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbFixRotation.Location = New System.Drawing.Point(37, 220)
        Me.lbFixRotation.Name = "lbFixRotation"
        Me.lbFixRotation.Size = New System.Drawing.Size(115, 15)
        Me.lbFixRotation.TabIndex = 196
        Me.lbFixRotation.Text = "Fix Image Rotation"
        Me.lbFixRotation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbReducePicSize
        '
        Me.lbReducePicSize.BackColor = System.Drawing.Color.Transparent
        Me.lbReducePicSize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReducePicSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbReducePicSize.Location = New System.Drawing.Point(37, 247)
        Me.lbReducePicSize.Name = "lbReducePicSize"
        Me.lbReducePicSize.Size = New System.Drawing.Size(340, 15)
        Me.lbReducePicSize.TabIndex = 195
        Me.lbReducePicSize.Text = "Reduce Picture Size (Specify the Maximum Long Edge Length)"
        Me.lbReducePicSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbMaxLongEdge
        '
        Me.lbMaxLongEdge.AutoSize = True
        Me.lbMaxLongEdge.BackColor = System.Drawing.Color.Transparent
        Me.lbMaxLongEdge.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaxLongEdge.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbMaxLongEdge.Location = New System.Drawing.Point(15, 269)
        Me.lbMaxLongEdge.Name = "lbMaxLongEdge"
        Me.lbMaxLongEdge.Size = New System.Drawing.Size(250, 15)
        Me.lbMaxLongEdge.TabIndex = 198
        Me.lbMaxLongEdge.Text = "Maximum Picture Long Edge Length in Pixels:"
        '
        'txMaxPicWidth
        '
        Me.txMaxPicWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txMaxPicWidth.Location = New System.Drawing.Point(271, 271)
        Me.txMaxPicWidth.Name = "txMaxPicWidth"
        Me.txMaxPicWidth.Size = New System.Drawing.Size(154, 15)
        Me.txMaxPicWidth.TabIndex = 197
        Me.txMaxPicWidth.Text = "1245"
        Me.txMaxPicWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbRemoveGPS
        '
        Me.lbRemoveGPS.BackColor = System.Drawing.Color.Transparent
        Me.lbRemoveGPS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemoveGPS.ForeColor = System.Drawing.Color.DimGray
        Me.lbRemoveGPS.Location = New System.Drawing.Point(37, 321)
        Me.lbRemoveGPS.Name = "lbRemoveGPS"
        Me.lbRemoveGPS.Size = New System.Drawing.Size(241, 15)
        Me.lbRemoveGPS.TabIndex = 201
        Me.lbRemoveGPS.Text = "Remove Picture Location (GPS) Information."
        Me.lbRemoveGPS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbRemoveEXIF
        '
        Me.lbRemoveEXIF.BackColor = System.Drawing.Color.Transparent
        Me.lbRemoveEXIF.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemoveEXIF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.lbRemoveEXIF.Location = New System.Drawing.Point(37, 298)
        Me.lbRemoveEXIF.Name = "lbRemoveEXIF"
        Me.lbRemoveEXIF.Size = New System.Drawing.Size(162, 15)
        Me.lbRemoveEXIF.TabIndex = 204
        Me.lbRemoveEXIF.Text = "Remove All EXIF information."
        Me.lbRemoveEXIF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picHelpRemEXIF
        '
        Me.picHelpRemEXIF.BackColor = System.Drawing.Color.Transparent
        Me.picHelpRemEXIF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpRemEXIF.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpRemEXIF.Location = New System.Drawing.Point(205, 294)
        Me.picHelpRemEXIF.Name = "picHelpRemEXIF"
        Me.picHelpRemEXIF.Size = New System.Drawing.Size(19, 19)
        Me.picHelpRemEXIF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpRemEXIF.TabIndex = 205
        Me.picHelpRemEXIF.TabStop = False
        '
        'picRemoveEXIF
        '
        Me.picRemoveEXIF.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveEXIF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRemoveEXIF.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picRemoveEXIF.Location = New System.Drawing.Point(18, 296)
        Me.picRemoveEXIF.Name = "picRemoveEXIF"
        Me.picRemoveEXIF.Size = New System.Drawing.Size(18, 18)
        Me.picRemoveEXIF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemoveEXIF.TabIndex = 203
        Me.picRemoveEXIF.TabStop = False
        '
        'picHelpGPS
        '
        Me.picHelpGPS.BackColor = System.Drawing.Color.Transparent
        Me.picHelpGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpGPS.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpGPS.Location = New System.Drawing.Point(286, 318)
        Me.picHelpGPS.Name = "picHelpGPS"
        Me.picHelpGPS.Size = New System.Drawing.Size(19, 19)
        Me.picHelpGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpGPS.TabIndex = 202
        Me.picHelpGPS.TabStop = False
        '
        'picRemoveGPS
        '
        Me.picRemoveGPS.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRemoveGPS.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picRemoveGPS.Location = New System.Drawing.Point(18, 319)
        Me.picRemoveGPS.Name = "picRemoveGPS"
        Me.picRemoveGPS.Size = New System.Drawing.Size(18, 18)
        Me.picRemoveGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemoveGPS.TabIndex = 200
        Me.picRemoveGPS.TabStop = False
        '
        'picHelpFixRotation
        '
        Me.picHelpFixRotation.BackColor = System.Drawing.Color.Transparent
        Me.picHelpFixRotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpFixRotation.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpFixRotation.Location = New System.Drawing.Point(158, 217)
        Me.picHelpFixRotation.Name = "picHelpFixRotation"
        Me.picHelpFixRotation.Size = New System.Drawing.Size(19, 19)
        Me.picHelpFixRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpFixRotation.TabIndex = 199
        Me.picHelpFixRotation.TabStop = False
        '
        'picFixRotation
        '
        Me.picFixRotation.BackColor = System.Drawing.Color.Transparent
        Me.picFixRotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFixRotation.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picFixRotation.Location = New System.Drawing.Point(18, 218)
        Me.picFixRotation.Name = "picFixRotation"
        Me.picFixRotation.Size = New System.Drawing.Size(18, 18)
        Me.picFixRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFixRotation.TabIndex = 193
        Me.picFixRotation.TabStop = False
        '
        'picReducePicSize
        '
        Me.picReducePicSize.BackColor = System.Drawing.Color.Transparent
        Me.picReducePicSize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picReducePicSize.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picReducePicSize.Location = New System.Drawing.Point(18, 245)
        Me.picReducePicSize.Name = "picReducePicSize"
        Me.picReducePicSize.Size = New System.Drawing.Size(18, 18)
        Me.picReducePicSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picReducePicSize.TabIndex = 194
        Me.picReducePicSize.TabStop = False
        '
        'picWMTextWizard
        '
        Me.picWMTextWizard.BackColor = System.Drawing.Color.Transparent
        Me.picWMTextWizard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMTextWizard.Image = Global.picManager.My.Resources.Resources.btnSettings19
        Me.picWMTextWizard.Location = New System.Drawing.Point(384, 106)
        Me.picWMTextWizard.Name = "picWMTextWizard"
        Me.picWMTextWizard.Size = New System.Drawing.Size(19, 19)
        Me.picWMTextWizard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMTextWizard.TabIndex = 192
        Me.picWMTextWizard.TabStop = False
        '
        'picHelpWMark
        '
        Me.picHelpWMark.BackColor = System.Drawing.Color.Transparent
        Me.picHelpWMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpWMark.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpWMark.Location = New System.Drawing.Point(407, 106)
        Me.picHelpWMark.Name = "picHelpWMark"
        Me.picHelpWMark.Size = New System.Drawing.Size(19, 19)
        Me.picHelpWMark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpWMark.TabIndex = 191
        Me.picHelpWMark.TabStop = False
        '
        'picWatermark
        '
        Me.picWatermark.BackColor = System.Drawing.Color.Transparent
        Me.picWatermark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWatermark.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picWatermark.Location = New System.Drawing.Point(18, 91)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.Size = New System.Drawing.Size(18, 18)
        Me.picWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWatermark.TabIndex = 127
        Me.picWatermark.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = Global.picManager.My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(418, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 121
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = Global.picManager.My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(37, 5)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 122
        Me.picLogo.TabStop = False
        '
        'sbarStripShare
        '
        Me.sbarStripShare.BackgroundImage = Global.picManager.My.Resources.Resources.BlackGlossy40
        Me.sbarStripShare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripShare.Location = New System.Drawing.Point(0, 370)
        Me.sbarStripShare.Name = "sbarStripShare"
        Me.sbarStripShare.Size = New System.Drawing.Size(450, 22)
        Me.sbarStripShare.TabIndex = 206
        Me.sbarStripShare.Text = "StatusStrip1"
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = Global.picManager.My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(399, 307)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCancel.TabIndex = 208
        Me.picCancel.TabStop = False
        '
        'picOK
        '
        Me.picOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = Global.picManager.My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(357, 307)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picOK.TabIndex = 207
        Me.picOK.TabStop = False
        '
        'picShareTarget
        '
        Me.picShareTarget.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picShareTarget.BackColor = System.Drawing.Color.Transparent
        Me.picShareTarget.Image = CType(resources.GetObject("picShareTarget.Image"), System.Drawing.Image)
        Me.picShareTarget.Location = New System.Drawing.Point(395, 60)
        Me.picShareTarget.Name = "picShareTarget"
        Me.picShareTarget.Size = New System.Drawing.Size(30, 30)
        Me.picShareTarget.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShareTarget.TabIndex = 210
        Me.picShareTarget.TabStop = False
        '
        'txSharePath
        '
        Me.txSharePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSharePath.BackColor = System.Drawing.Color.White
        Me.txSharePath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txSharePath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSharePath.ForeColor = System.Drawing.Color.Silver
        Me.txSharePath.Location = New System.Drawing.Point(21, 69)
        Me.txSharePath.Name = "txSharePath"
        Me.txSharePath.ReadOnly = True
        Me.txSharePath.Size = New System.Drawing.Size(364, 16)
        Me.txSharePath.TabIndex = 209
        Me.txSharePath.Text = "[ Please select a target folder for you photos ]"
        '
        'ttipShareWiz
        '
        Me.ttipShareWiz.AutoPopDelay = 5000
        Me.ttipShareWiz.InitialDelay = 300
        Me.ttipShareWiz.ReshowDelay = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(15, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 15)
        Me.Label1.TabIndex = 211
        Me.Label1.Text = "Target Folder"
        '
        'fUploadSetPrep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(450, 392)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picShareTarget)
        Me.Controls.Add(Me.txSharePath)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.sbarStripShare)
        Me.Controls.Add(Me.picHelpRemEXIF)
        Me.Controls.Add(Me.lbRemoveEXIF)
        Me.Controls.Add(Me.picRemoveEXIF)
        Me.Controls.Add(Me.picHelpGPS)
        Me.Controls.Add(Me.lbRemoveGPS)
        Me.Controls.Add(Me.picRemoveGPS)
        Me.Controls.Add(Me.picHelpFixRotation)
        Me.Controls.Add(Me.picFixRotation)
        Me.Controls.Add(Me.lbFixRotation)
        Me.Controls.Add(Me.picReducePicSize)
        Me.Controls.Add(Me.lbReducePicSize)
        Me.Controls.Add(Me.lbMaxLongEdge)
        Me.Controls.Add(Me.txMaxPicWidth)
        Me.Controls.Add(Me.picWMTextWizard)
        Me.Controls.Add(Me.picHelpWMark)
        Me.Controls.Add(Me.lbWMText)
        Me.Controls.Add(Me.txWMText)
        Me.Controls.Add(Me.picWatermark)
        Me.Controls.Add(Me.lbWatermark)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fUploadSetPrep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fUploadSetPrep"
        Me.cmnuCText.ResumeLayout(False)
        CType(Me.picHelpRemEXIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveEXIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpFixRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFixRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReducePicSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShareTarget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picWatermark As System.Windows.Forms.PictureBox
    Friend WithEvents lbWatermark As System.Windows.Forms.Label
    Friend WithEvents picWMTextWizard As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpWMark As System.Windows.Forms.PictureBox
    Friend WithEvents lbWMText As System.Windows.Forms.Label
    Friend WithEvents txWMText As System.Windows.Forms.TextBox
    Friend WithEvents picHelpFixRotation As System.Windows.Forms.PictureBox
    Friend WithEvents picFixRotation As System.Windows.Forms.PictureBox
    Friend WithEvents lbFixRotation As System.Windows.Forms.Label
    Friend WithEvents picReducePicSize As System.Windows.Forms.PictureBox
    Friend WithEvents lbReducePicSize As System.Windows.Forms.Label
    Friend WithEvents lbMaxLongEdge As System.Windows.Forms.Label
    Friend WithEvents txMaxPicWidth As System.Windows.Forms.TextBox
    Friend WithEvents picHelpGPS As System.Windows.Forms.PictureBox
    Friend WithEvents lbRemoveGPS As System.Windows.Forms.Label
    Friend WithEvents picRemoveGPS As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpRemEXIF As System.Windows.Forms.PictureBox
    Friend WithEvents lbRemoveEXIF As System.Windows.Forms.Label
    Friend WithEvents picRemoveEXIF As System.Windows.Forms.PictureBox
    Friend WithEvents sbarStripShare As System.Windows.Forms.StatusStrip
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picShareTarget As System.Windows.Forms.PictureBox
    Friend WithEvents txSharePath As System.Windows.Forms.TextBox
    Friend WithEvents ttipShareWiz As System.Windows.Forms.ToolTip
    Friend WithEvents cmnuCText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyrightMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCRightNotice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCTextSeparator01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuClearAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
