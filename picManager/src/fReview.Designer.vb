<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fReview
  Inherits System.Windows.Forms.Form

  'Form override dispose to clean up the component list.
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fReview))
    Me.lstPicList = New System.Windows.Forms.ListView
    Me.hdName = New System.Windows.Forms.ColumnHeader
    Me.hdStatus = New System.Windows.Forms.ColumnHeader
    Me.hdMsgCount = New System.Windows.Forms.ColumnHeader
    Me.sbarStripPreview = New System.Windows.Forms.StatusStrip
    Me.sbarWait = New System.Windows.Forms.ToolStripProgressBar
    Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel
    Me.sbarProcStats = New System.Windows.Forms.ToolStripStatusLabel
    Me.sbarSpring = New System.Windows.Forms.ToolStripStatusLabel
    Me.sbarTimer = New System.Windows.Forms.ToolStripStatusLabel
    Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel
    Me.picProgress = New System.Windows.Forms.PictureBox
    Me.picTarget = New System.Windows.Forms.PictureBox
    Me.picSource = New System.Windows.Forms.PictureBox
    Me.lbPreview = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.picReProcess = New System.Windows.Forms.PictureBox
    Me.picCancel = New System.Windows.Forms.PictureBox
    Me.picMarkReviewed = New System.Windows.Forms.PictureBox
    Me.picFScreenTarget = New System.Windows.Forms.PictureBox
    Me.picExifInfoTarget = New System.Windows.Forms.PictureBox
    Me.lbInfo = New System.Windows.Forms.Label
    Me.panSource = New System.Windows.Forms.Panel
    Me.panTarget = New System.Windows.Forms.Panel
    Me.picClose = New System.Windows.Forms.PictureBox
    Me.picLogo = New System.Windows.Forms.PictureBox
    Me.lbDragBar = New System.Windows.Forms.Label
    Me.picShowAll = New System.Windows.Forms.PictureBox
    Me.lbShowAll = New System.Windows.Forms.Label
    Me.picShowRotated = New System.Windows.Forms.PictureBox
    Me.lbShowRotated = New System.Windows.Forms.Label
    Me.picShowFailed = New System.Windows.Forms.PictureBox
    Me.lbShowFailed = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.picShowSkipped = New System.Windows.Forms.PictureBox
    Me.lbShowSkipped = New System.Windows.Forms.Label
    Me.picShowDetail = New System.Windows.Forms.PictureBox
    Me.picProgressBack = New System.Windows.Forms.PictureBox
    Me.picShowNotReviewed = New System.Windows.Forms.PictureBox
    Me.lbShowNotReviewed = New System.Windows.Forms.Label
    Me.picFScreenSource = New System.Windows.Forms.PictureBox
    Me.picExifInfoSource = New System.Windows.Forms.PictureBox
    Me.picCustomFilter = New System.Windows.Forms.PictureBox
    Me.picFilterHelp = New System.Windows.Forms.PictureBox
    Me.picRotateLeft = New System.Windows.Forms.PictureBox
    Me.picRotateRight = New System.Windows.Forms.PictureBox
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.picMinimize = New System.Windows.Forms.PictureBox
    Me.picExit = New System.Windows.Forms.PictureBox
    Me.sbarStripPreview.SuspendLayout()
    CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picTarget, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picReProcess, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picMarkReviewed, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picFScreenTarget, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picExifInfoTarget, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.panSource.SuspendLayout()
    Me.panTarget.SuspendLayout()
    CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picShowAll, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picShowRotated, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picShowFailed, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picShowSkipped, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picShowDetail, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picProgressBack, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picShowNotReviewed, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picFScreenSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picExifInfoSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picCustomFilter, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picFilterHelp, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picRotateLeft, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picRotateRight, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lstPicList
    '
    Me.lstPicList.BackColor = System.Drawing.Color.White
    Me.lstPicList.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.lstPicList.CheckBoxes = True
    Me.lstPicList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdName, Me.hdStatus, Me.hdMsgCount})
    Me.lstPicList.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstPicList.ForeColor = System.Drawing.Color.DarkSlateGray
    Me.lstPicList.FullRowSelect = True
    Me.lstPicList.Location = New System.Drawing.Point(11, 63)
    Me.lstPicList.Name = "lstPicList"
    Me.lstPicList.OwnerDraw = True
    Me.lstPicList.Size = New System.Drawing.Size(502, 390)
    Me.lstPicList.TabIndex = 104
    Me.lstPicList.UseCompatibleStateImageBehavior = False
    Me.lstPicList.View = System.Windows.Forms.View.Details
    '
    'hdName
    '
    Me.hdName.Text = "NAME"
    Me.hdName.Width = 178
    '
    'hdStatus
    '
    Me.hdStatus.Text = "STATUS"
    Me.hdStatus.Width = 189
    '
    'hdMsgCount
    '
    Me.hdMsgCount.Text = "MESSAGES"
    Me.hdMsgCount.Width = 76
    '
    'sbarStripPreview
    '
    Me.sbarStripPreview.BackgroundImage = My.Resources.Resources.BlackGlossy40
    Me.sbarStripPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.sbarStripPreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarWait, Me.sbarStatus, Me.sbarProcStats, Me.sbarSpring, Me.sbarTimer})
    Me.sbarStripPreview.Location = New System.Drawing.Point(0, 478)
    Me.sbarStripPreview.Name = "sbarStripPreview"
    Me.sbarStripPreview.Size = New System.Drawing.Size(1000, 22)
    Me.sbarStripPreview.TabIndex = 106
    Me.sbarStripPreview.Text = "StatusStrip1"
    '
    'sbarWait
    '
    Me.sbarWait.Name = "sbarWait"
    Me.sbarWait.Size = New System.Drawing.Size(100, 18)
    Me.sbarWait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
    Me.sbarWait.Visible = False
    '
    'sbarStatus
    '
    Me.sbarStatus.BackColor = System.Drawing.Color.Transparent
    Me.sbarStatus.ForeColor = System.Drawing.Color.Gainsboro
    Me.sbarStatus.Name = "sbarStatus"
    Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
    Me.sbarStatus.Text = "Ready"
    '
    'sbarProcStats
    '
    Me.sbarProcStats.BackColor = System.Drawing.Color.Transparent
    Me.sbarProcStats.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
    Me.sbarProcStats.ForeColor = System.Drawing.Color.SkyBlue
    Me.sbarProcStats.Name = "sbarProcStats"
    Me.sbarProcStats.Size = New System.Drawing.Size(32, 17)
    Me.sbarProcStats.Text = "Stats"
    '
    'sbarSpring
    '
    Me.sbarSpring.BackColor = System.Drawing.Color.Transparent
    Me.sbarSpring.Name = "sbarSpring"
    Me.sbarSpring.Size = New System.Drawing.Size(834, 17)
    Me.sbarSpring.Spring = True
    '
    'sbarTimer
    '
    Me.sbarTimer.BackColor = System.Drawing.Color.Transparent
    Me.sbarTimer.ForeColor = System.Drawing.Color.MediumAquamarine
    Me.sbarTimer.Name = "sbarTimer"
    Me.sbarTimer.Size = New System.Drawing.Size(80, 17)
    Me.sbarTimer.Text = "Elapsed Time:"
    '
    'sbarExMsg
    '
    Me.sbarExMsg.BackColor = System.Drawing.Color.Transparent
    Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
    Me.sbarExMsg.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
    Me.sbarExMsg.ForeColor = System.Drawing.Color.LightCoral
    Me.sbarExMsg.Name = "sbarExMsg"
    Me.sbarExMsg.Size = New System.Drawing.Size(4, 17)
    Me.sbarExMsg.Visible = False
    '
    'picProgress
    '
    Me.picProgress.BackgroundImage = CType(resources.GetObject("picProgress.BackgroundImage"), System.Drawing.Image)
    Me.picProgress.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.picProgress.Location = New System.Drawing.Point(5, 465)
    Me.picProgress.Name = "picProgress"
    Me.picProgress.Size = New System.Drawing.Size(500, 10)
    Me.picProgress.TabIndex = 105
    Me.picProgress.TabStop = False
    '
    'picTarget
    '
    Me.picTarget.Location = New System.Drawing.Point(5, 5)
    Me.picTarget.Name = "picTarget"
    Me.picTarget.Size = New System.Drawing.Size(194, 194)
    Me.picTarget.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picTarget.TabIndex = 1
    Me.picTarget.TabStop = False
    '
    'picSource
    '
    Me.picSource.Location = New System.Drawing.Point(5, 5)
    Me.picSource.Name = "picSource"
    Me.picSource.Size = New System.Drawing.Size(194, 194)
    Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picSource.TabIndex = 0
    Me.picSource.TabStop = False
    '
    'lbPreview
    '
    Me.lbPreview.BackColor = System.Drawing.Color.Transparent
    Me.lbPreview.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbPreview.ForeColor = System.Drawing.Color.Teal
    Me.lbPreview.Location = New System.Drawing.Point(784, 37)
    Me.lbPreview.Name = "lbPreview"
    Me.lbPreview.Size = New System.Drawing.Size(203, 17)
    Me.lbPreview.TabIndex = 130
    Me.lbPreview.Text = "TARGET"
    Me.lbPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Teal
    Me.Label1.Location = New System.Drawing.Point(562, 37)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(203, 17)
    Me.Label1.TabIndex = 131
    Me.Label1.Text = "SOURCE"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    '
    'picReProcess
    '
    Me.picReProcess.BackColor = System.Drawing.Color.Transparent
    Me.picReProcess.Enabled = False
    Me.picReProcess.Image = My.Resources.Resources.btnCopyOver_Disabled
    Me.picReProcess.Location = New System.Drawing.Point(517, 112)
    Me.picReProcess.Name = "picReProcess"
    Me.picReProcess.Size = New System.Drawing.Size(26, 26)
    Me.picReProcess.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picReProcess.TabIndex = 136
    Me.picReProcess.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picReProcess, resources.GetString("picReProcess.ToolTip"))
    '
    'picCancel
    '
    Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.picCancel.BackColor = System.Drawing.Color.Transparent
    Me.picCancel.Image = My.Resources.Resources.btnStopHandRed30
    Me.picCancel.Location = New System.Drawing.Point(517, 44)
    Me.picCancel.Name = "picCancel"
    Me.picCancel.Size = New System.Drawing.Size(28, 28)
    Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picCancel.TabIndex = 133
    Me.picCancel.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picCancel, "Stop Processing" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click here if you" & _
            " wish to stop the current process. To restart it you need to close" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Review Wizard and star" & _
            "t the process again from the main application window.")
    '
    'picMarkReviewed
    '
    Me.picMarkReviewed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.picMarkReviewed.BackColor = System.Drawing.Color.Transparent
    Me.picMarkReviewed.Enabled = False
    Me.picMarkReviewed.Image = My.Resources.Resources.btnReviewed_Disabled
    Me.picMarkReviewed.Location = New System.Drawing.Point(517, 80)
    Me.picMarkReviewed.Name = "picMarkReviewed"
    Me.picMarkReviewed.Size = New System.Drawing.Size(26, 26)
    Me.picMarkReviewed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picMarkReviewed.TabIndex = 132
    Me.picMarkReviewed.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picMarkReviewed, resources.GetString("picMarkReviewed.ToolTip"))
    '
    'picFScreenTarget
    '
    Me.picFScreenTarget.BackColor = System.Drawing.Color.Transparent
    Me.picFScreenTarget.Enabled = False
    Me.picFScreenTarget.Image = My.Resources.Resources.bntFullScreen30
    Me.picFScreenTarget.Location = New System.Drawing.Point(951, 271)
    Me.picFScreenTarget.Name = "picFScreenTarget"
    Me.picFScreenTarget.Size = New System.Drawing.Size(30, 30)
    Me.picFScreenTarget.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picFScreenTarget.TabIndex = 135
    Me.picFScreenTarget.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picFScreenTarget, "Full Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Show the ""Target"" image in a full screen.")
    '
    'picExifInfoTarget
    '
    Me.picExifInfoTarget.BackColor = System.Drawing.Color.Transparent
    Me.picExifInfoTarget.Enabled = False
    Me.picExifInfoTarget.Image = CType(resources.GetObject("picExifInfoTarget.Image"), System.Drawing.Image)
    Me.picExifInfoTarget.Location = New System.Drawing.Point(915, 271)
    Me.picExifInfoTarget.Name = "picExifInfoTarget"
    Me.picExifInfoTarget.Size = New System.Drawing.Size(30, 30)
    Me.picExifInfoTarget.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picExifInfoTarget.TabIndex = 134
    Me.picExifInfoTarget.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picExifInfoTarget, "Show EXIF Metadata " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Show the target image EXIF data" & _
            " details.")
    '
    'lbInfo
    '
    Me.lbInfo.BackColor = System.Drawing.Color.Transparent
    Me.lbInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.lbInfo.Location = New System.Drawing.Point(561, 309)
    Me.lbInfo.Name = "lbInfo"
    Me.lbInfo.Size = New System.Drawing.Size(425, 109)
    Me.lbInfo.TabIndex = 137
    Me.lbInfo.Text = resources.GetString("lbInfo.Text")
    Me.lbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'panSource
    '
    Me.panSource.BackColor = System.Drawing.Color.Transparent
    Me.panSource.BackgroundImage = My.Resources.Resources.reviewPicBackL
    Me.panSource.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.panSource.Controls.Add(Me.picSource)
    Me.panSource.Location = New System.Drawing.Point(561, 57)
    Me.panSource.Name = "panSource"
    Me.panSource.Size = New System.Drawing.Size(208, 208)
    Me.panSource.TabIndex = 138
    '
    'panTarget
    '
    Me.panTarget.BackColor = System.Drawing.Color.Transparent
    Me.panTarget.BackgroundImage = My.Resources.Resources.reviewPicBackL
    Me.panTarget.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.panTarget.Controls.Add(Me.picTarget)
    Me.panTarget.Location = New System.Drawing.Point(782, 57)
    Me.panTarget.Name = "panTarget"
    Me.panTarget.Size = New System.Drawing.Size(208, 208)
    Me.panTarget.TabIndex = 139
    '
    'picClose
    '
    Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.picClose.BackColor = System.Drawing.Color.Transparent
    Me.picClose.Image = My.Resources.Resources.ExitSquare50
    Me.picClose.Location = New System.Drawing.Point(967, 8)
    Me.picClose.Name = "picClose"
    Me.picClose.Size = New System.Drawing.Size(23, 23)
    Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picClose.TabIndex = 140
    Me.picClose.TabStop = False
    '
    'picLogo
    '
    Me.picLogo.BackColor = System.Drawing.Color.Transparent
    Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
    Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
    Me.picLogo.Location = New System.Drawing.Point(39, 5)
    Me.picLogo.Name = "picLogo"
    Me.picLogo.Size = New System.Drawing.Size(59, 26)
    Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picLogo.TabIndex = 141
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
    Me.lbDragBar.Location = New System.Drawing.Point(4, 3)
    Me.lbDragBar.Name = "lbDragBar"
    Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
    Me.lbDragBar.Size = New System.Drawing.Size(992, 29)
    Me.lbDragBar.TabIndex = 142
    Me.lbDragBar.Text = "                           Digital Photo Manager by Custom BrideLor Inc.  "
    '
    'picShowAll
    '
    Me.picShowAll.BackColor = System.Drawing.Color.Transparent
    Me.picShowAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picShowAll.Image = My.Resources.Resources.chkBox18Check
    Me.picShowAll.Location = New System.Drawing.Point(54, 42)
    Me.picShowAll.Name = "picShowAll"
    Me.picShowAll.Size = New System.Drawing.Size(18, 18)
    Me.picShowAll.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picShowAll.TabIndex = 143
    Me.picShowAll.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picShowAll, resources.GetString("picShowAll.ToolTip"))
    '
    'lbShowAll
    '
    Me.lbShowAll.AutoSize = True
    Me.lbShowAll.BackColor = System.Drawing.Color.Transparent
    Me.lbShowAll.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbShowAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.lbShowAll.Location = New System.Drawing.Point(74, 43)
    Me.lbShowAll.Name = "lbShowAll"
    Me.lbShowAll.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
    Me.lbShowAll.Size = New System.Drawing.Size(26, 15)
    Me.lbShowAll.TabIndex = 144
    Me.lbShowAll.Text = "All"
    Me.lbShowAll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lbShowAll, resources.GetString("lbShowAll.ToolTip"))
    '
    'picShowRotated
    '
    Me.picShowRotated.BackColor = System.Drawing.Color.Transparent
    Me.picShowRotated.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picShowRotated.Image = My.Resources.Resources.chkBox18NotSure
    Me.picShowRotated.Location = New System.Drawing.Point(105, 42)
    Me.picShowRotated.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picShowRotated.Name = "picShowRotated"
    Me.picShowRotated.Size = New System.Drawing.Size(18, 18)
    Me.picShowRotated.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picShowRotated.TabIndex = 145
    Me.picShowRotated.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picShowRotated, resources.GetString("picShowRotated.ToolTip"))
    '
    'lbShowRotated
    '
    Me.lbShowRotated.AutoSize = True
    Me.lbShowRotated.BackColor = System.Drawing.Color.Transparent
    Me.lbShowRotated.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbShowRotated.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.lbShowRotated.Location = New System.Drawing.Point(125, 43)
    Me.lbShowRotated.Name = "lbShowRotated"
    Me.lbShowRotated.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
    Me.lbShowRotated.Size = New System.Drawing.Size(53, 15)
    Me.lbShowRotated.TabIndex = 146
    Me.lbShowRotated.Text = "Rotated"
    Me.lbShowRotated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lbShowRotated, resources.GetString("lbShowRotated.ToolTip"))
    '
    'picShowFailed
    '
    Me.picShowFailed.BackColor = System.Drawing.Color.Transparent
    Me.picShowFailed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picShowFailed.Image = My.Resources.Resources.chkBox18NotSure
    Me.picShowFailed.Location = New System.Drawing.Point(183, 42)
    Me.picShowFailed.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picShowFailed.Name = "picShowFailed"
    Me.picShowFailed.Size = New System.Drawing.Size(18, 18)
    Me.picShowFailed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picShowFailed.TabIndex = 147
    Me.picShowFailed.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picShowFailed, resources.GetString("picShowFailed.ToolTip"))
    '
    'lbShowFailed
    '
    Me.lbShowFailed.AutoSize = True
    Me.lbShowFailed.BackColor = System.Drawing.Color.Transparent
    Me.lbShowFailed.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbShowFailed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.lbShowFailed.Location = New System.Drawing.Point(203, 43)
    Me.lbShowFailed.Name = "lbShowFailed"
    Me.lbShowFailed.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
    Me.lbShowFailed.Size = New System.Drawing.Size(43, 15)
    Me.lbShowFailed.TabIndex = 148
    Me.lbShowFailed.Text = "Failed"
    Me.lbShowFailed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lbShowFailed, resources.GetString("lbShowFailed.ToolTip"))
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.Label2.Location = New System.Drawing.Point(8, 42)
    Me.Label2.Name = "Label2"
    Me.Label2.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
    Me.Label2.Size = New System.Drawing.Size(45, 15)
    Me.Label2.TabIndex = 149
    Me.Label2.Text = "Show:"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'picShowSkipped
    '
    Me.picShowSkipped.BackColor = System.Drawing.Color.Transparent
    Me.picShowSkipped.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picShowSkipped.Image = My.Resources.Resources.chkBox18NotSure
    Me.picShowSkipped.Location = New System.Drawing.Point(252, 41)
    Me.picShowSkipped.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picShowSkipped.Name = "picShowSkipped"
    Me.picShowSkipped.Size = New System.Drawing.Size(18, 18)
    Me.picShowSkipped.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picShowSkipped.TabIndex = 150
    Me.picShowSkipped.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picShowSkipped, resources.GetString("picShowSkipped.ToolTip"))
    '
    'lbShowSkipped
    '
    Me.lbShowSkipped.AutoSize = True
    Me.lbShowSkipped.BackColor = System.Drawing.Color.Transparent
    Me.lbShowSkipped.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbShowSkipped.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.lbShowSkipped.Location = New System.Drawing.Point(272, 42)
    Me.lbShowSkipped.Name = "lbShowSkipped"
    Me.lbShowSkipped.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
    Me.lbShowSkipped.Size = New System.Drawing.Size(55, 15)
    Me.lbShowSkipped.TabIndex = 151
    Me.lbShowSkipped.Text = "Skipped"
    Me.lbShowSkipped.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lbShowSkipped, resources.GetString("lbShowSkipped.ToolTip"))
    '
    'picShowDetail
    '
    Me.picShowDetail.BackColor = System.Drawing.Color.Transparent
    Me.picShowDetail.Image = My.Resources.Resources.lstButton_View33x19_MOver
    Me.picShowDetail.Location = New System.Drawing.Point(456, 87)
    Me.picShowDetail.Name = "picShowDetail"
    Me.picShowDetail.Size = New System.Drawing.Size(33, 19)
    Me.picShowDetail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picShowDetail.TabIndex = 153
    Me.picShowDetail.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picShowDetail, "View Processing Messages" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the imag" & _
            "e processing generated any messages you can review them " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by clicking on this button.")
    Me.picShowDetail.Visible = False
    '
    'picProgressBack
    '
    Me.picProgressBack.BackColor = System.Drawing.Color.Transparent
    Me.picProgressBack.BackgroundImage = CType(resources.GetObject("picProgressBack.BackgroundImage"), System.Drawing.Image)
    Me.picProgressBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.picProgressBack.Location = New System.Drawing.Point(5, 465)
    Me.picProgressBack.Name = "picProgressBack"
    Me.picProgressBack.Size = New System.Drawing.Size(990, 10)
    Me.picProgressBack.TabIndex = 154
    Me.picProgressBack.TabStop = False
    '
    'picShowNotReviewed
    '
    Me.picShowNotReviewed.BackColor = System.Drawing.Color.Transparent
    Me.picShowNotReviewed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picShowNotReviewed.Image = My.Resources.Resources.chkBox18NotSure
    Me.picShowNotReviewed.Location = New System.Drawing.Point(333, 41)
    Me.picShowNotReviewed.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picShowNotReviewed.Name = "picShowNotReviewed"
    Me.picShowNotReviewed.Size = New System.Drawing.Size(18, 18)
    Me.picShowNotReviewed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picShowNotReviewed.TabIndex = 155
    Me.picShowNotReviewed.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picShowNotReviewed, resources.GetString("picShowNotReviewed.ToolTip"))
    '
    'lbShowNotReviewed
    '
    Me.lbShowNotReviewed.AutoSize = True
    Me.lbShowNotReviewed.BackColor = System.Drawing.Color.Transparent
    Me.lbShowNotReviewed.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbShowNotReviewed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.lbShowNotReviewed.Location = New System.Drawing.Point(357, 42)
    Me.lbShowNotReviewed.Name = "lbShowNotReviewed"
    Me.lbShowNotReviewed.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
    Me.lbShowNotReviewed.Size = New System.Drawing.Size(113, 15)
    Me.lbShowNotReviewed.TabIndex = 156
    Me.lbShowNotReviewed.Text = "Not Reviewed Only"
    Me.lbShowNotReviewed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.ToolTip1.SetToolTip(Me.lbShowNotReviewed, resources.GetString("lbShowNotReviewed.ToolTip"))
    '
    'picFScreenSource
    '
    Me.picFScreenSource.BackColor = System.Drawing.Color.Transparent
    Me.picFScreenSource.Enabled = False
    Me.picFScreenSource.Image = My.Resources.Resources.bntFullScreen30
    Me.picFScreenSource.Location = New System.Drawing.Point(735, 271)
    Me.picFScreenSource.Name = "picFScreenSource"
    Me.picFScreenSource.Size = New System.Drawing.Size(30, 30)
    Me.picFScreenSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picFScreenSource.TabIndex = 158
    Me.picFScreenSource.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picFScreenSource, "Full Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Show the ""Source"" image in a full screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
    '
    'picExifInfoSource
    '
    Me.picExifInfoSource.BackColor = System.Drawing.Color.Transparent
    Me.picExifInfoSource.Enabled = False
    Me.picExifInfoSource.Image = CType(resources.GetObject("picExifInfoSource.Image"), System.Drawing.Image)
    Me.picExifInfoSource.Location = New System.Drawing.Point(699, 271)
    Me.picExifInfoSource.Name = "picExifInfoSource"
    Me.picExifInfoSource.Size = New System.Drawing.Size(30, 30)
    Me.picExifInfoSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picExifInfoSource.TabIndex = 157
    Me.picExifInfoSource.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picExifInfoSource, "Show EXIF Metadata " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Show the source image EXIF d" & _
            "ata details.")
    '
    'picCustomFilter
    '
    Me.picCustomFilter.BackColor = System.Drawing.Color.Transparent
    Me.picCustomFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picCustomFilter.Enabled = False
    Me.picCustomFilter.Image = My.Resources.Resources.btnSettings19
    Me.picCustomFilter.Location = New System.Drawing.Point(470, 40)
    Me.picCustomFilter.Name = "picCustomFilter"
    Me.picCustomFilter.Size = New System.Drawing.Size(19, 19)
    Me.picCustomFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picCustomFilter.TabIndex = 190
    Me.picCustomFilter.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picCustomFilter, resources.GetString("picCustomFilter.ToolTip"))
    '
    'picFilterHelp
    '
    Me.picFilterHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.picFilterHelp.Image = My.Resources.Resources.btnHelp19
    Me.picFilterHelp.Location = New System.Drawing.Point(495, 40)
    Me.picFilterHelp.Name = "picFilterHelp"
    Me.picFilterHelp.Size = New System.Drawing.Size(19, 19)
    Me.picFilterHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picFilterHelp.TabIndex = 189
    Me.picFilterHelp.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picFilterHelp, "Custom Filter Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use this button to see " & _
            "custom filter help and description." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
    '
    'picRotateLeft
    '
    Me.picRotateLeft.BackColor = System.Drawing.Color.Transparent
    Me.picRotateLeft.Image = My.Resources.Resources.bntRotateLeft30
    Me.picRotateLeft.Location = New System.Drawing.Point(879, 271)
    Me.picRotateLeft.Name = "picRotateLeft"
    Me.picRotateLeft.Size = New System.Drawing.Size(30, 30)
    Me.picRotateLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picRotateLeft.TabIndex = 192
    Me.picRotateLeft.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picRotateLeft, "Rotate Left" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rotate the curren" & _
            "t target image 90 degrees counterclockwise.")
    Me.picRotateLeft.Visible = False
    '
    'picRotateRight
    '
    Me.picRotateRight.BackColor = System.Drawing.Color.Transparent
    Me.picRotateRight.Image = My.Resources.Resources.bntRotateRight30
    Me.picRotateRight.Location = New System.Drawing.Point(843, 271)
    Me.picRotateRight.Name = "picRotateRight"
    Me.picRotateRight.Size = New System.Drawing.Size(30, 30)
    Me.picRotateRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picRotateRight.TabIndex = 191
    Me.picRotateRight.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picRotateRight, "Rotate Right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Rotate the current t" & _
            "arget image 90 degrees clockwise.")
    Me.picRotateRight.Visible = False
    '
    'picMinimize
    '
    Me.picMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.picMinimize.BackColor = System.Drawing.Color.Transparent
    Me.picMinimize.Image = My.Resources.Resources.btnMinimize30
    Me.picMinimize.Location = New System.Drawing.Point(915, 423)
    Me.picMinimize.Name = "picMinimize"
    Me.picMinimize.Size = New System.Drawing.Size(30, 30)
    Me.picMinimize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picMinimize.TabIndex = 193
    Me.picMinimize.TabStop = False
    Me.ToolTip1.SetToolTip(Me.picMinimize, "Minimize Window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Minimize window while pr" & _
            "ocessing file. After the process completes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "window will automatically ""pop-up"".")
    '
    'picExit
    '
    Me.picExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.picExit.BackColor = System.Drawing.Color.Transparent
    Me.picExit.Image = My.Resources.Resources.btnCancel_XRed30
    Me.picExit.Location = New System.Drawing.Point(951, 423)
    Me.picExit.Name = "picExit"
    Me.picExit.Size = New System.Drawing.Size(30, 30)
    Me.picExit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.picExit.TabIndex = 194
    Me.picExit.TabStop = False
    '
    'fReview
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.DarkGray
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.ClientSize = New System.Drawing.Size(1000, 500)
    Me.Controls.Add(Me.picExit)
    Me.Controls.Add(Me.picMinimize)
    Me.Controls.Add(Me.picRotateLeft)
    Me.Controls.Add(Me.picRotateRight)
    Me.Controls.Add(Me.picCustomFilter)
    Me.Controls.Add(Me.picFilterHelp)
    Me.Controls.Add(Me.picFScreenSource)
    Me.Controls.Add(Me.picExifInfoSource)
    Me.Controls.Add(Me.picShowNotReviewed)
    Me.Controls.Add(Me.lbShowNotReviewed)
    Me.Controls.Add(Me.picShowDetail)
    Me.Controls.Add(Me.picShowSkipped)
    Me.Controls.Add(Me.lbShowSkipped)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.picShowFailed)
    Me.Controls.Add(Me.lbShowFailed)
    Me.Controls.Add(Me.picShowRotated)
    Me.Controls.Add(Me.lbShowRotated)
    Me.Controls.Add(Me.picShowAll)
    Me.Controls.Add(Me.lbShowAll)
    Me.Controls.Add(Me.picClose)
    Me.Controls.Add(Me.picLogo)
    Me.Controls.Add(Me.lbDragBar)
    Me.Controls.Add(Me.panTarget)
    Me.Controls.Add(Me.panSource)
    Me.Controls.Add(Me.lbInfo)
    Me.Controls.Add(Me.picReProcess)
    Me.Controls.Add(Me.picCancel)
    Me.Controls.Add(Me.picMarkReviewed)
    Me.Controls.Add(Me.picFScreenTarget)
    Me.Controls.Add(Me.picExifInfoTarget)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lbPreview)
    Me.Controls.Add(Me.sbarStripPreview)
    Me.Controls.Add(Me.picProgress)
    Me.Controls.Add(Me.lstPicList)
    Me.Controls.Add(Me.picProgressBack)
    Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "fReview"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "fReview"
    Me.sbarStripPreview.ResumeLayout(False)
    Me.sbarStripPreview.PerformLayout()
    CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picTarget, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picReProcess, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picMarkReviewed, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picFScreenTarget, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picExifInfoTarget, System.ComponentModel.ISupportInitialize).EndInit()
    Me.panSource.ResumeLayout(False)
    Me.panTarget.ResumeLayout(False)
    CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picShowAll, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picShowRotated, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picShowFailed, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picShowSkipped, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picShowDetail, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picProgressBack, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picShowNotReviewed, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picFScreenSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picExifInfoSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picCustomFilter, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picFilterHelp, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picRotateLeft, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picRotateRight, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents picSource As System.Windows.Forms.PictureBox
  Friend WithEvents picTarget As System.Windows.Forms.PictureBox
  Friend WithEvents lstPicList As System.Windows.Forms.ListView
  Friend WithEvents hdName As System.Windows.Forms.ColumnHeader
  Friend WithEvents hdStatus As System.Windows.Forms.ColumnHeader
  Friend WithEvents hdMsgCount As System.Windows.Forms.ColumnHeader
  Friend WithEvents picProgress As System.Windows.Forms.PictureBox
  Friend WithEvents sbarStripPreview As System.Windows.Forms.StatusStrip
  Friend WithEvents lbPreview As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents picReProcess As System.Windows.Forms.PictureBox
  Friend WithEvents picCancel As System.Windows.Forms.PictureBox
  Friend WithEvents picMarkReviewed As System.Windows.Forms.PictureBox
  Friend WithEvents picFScreenTarget As System.Windows.Forms.PictureBox
  Friend WithEvents picExifInfoTarget As System.Windows.Forms.PictureBox
  Friend WithEvents lbInfo As System.Windows.Forms.Label
  Friend WithEvents panSource As System.Windows.Forms.Panel
  Friend WithEvents panTarget As System.Windows.Forms.Panel
  Friend WithEvents picClose As System.Windows.Forms.PictureBox
  Friend WithEvents picLogo As System.Windows.Forms.PictureBox
  Friend WithEvents lbDragBar As System.Windows.Forms.Label
  Friend WithEvents picShowAll As System.Windows.Forms.PictureBox
  Friend WithEvents lbShowAll As System.Windows.Forms.Label
  Friend WithEvents picShowRotated As System.Windows.Forms.PictureBox
  Friend WithEvents lbShowRotated As System.Windows.Forms.Label
  Friend WithEvents picShowFailed As System.Windows.Forms.PictureBox
  Friend WithEvents lbShowFailed As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents picShowSkipped As System.Windows.Forms.PictureBox
  Friend WithEvents lbShowSkipped As System.Windows.Forms.Label
  Friend WithEvents picShowDetail As System.Windows.Forms.PictureBox
  Friend WithEvents picProgressBack As System.Windows.Forms.PictureBox
  Friend WithEvents picShowNotReviewed As System.Windows.Forms.PictureBox
  Friend WithEvents lbShowNotReviewed As System.Windows.Forms.Label
  Friend WithEvents sbarWait As System.Windows.Forms.ToolStripProgressBar
  Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents sbarProcStats As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents sbarSpring As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents sbarTimer As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents picFScreenSource As System.Windows.Forms.PictureBox
  Friend WithEvents picExifInfoSource As System.Windows.Forms.PictureBox
  Friend WithEvents picCustomFilter As System.Windows.Forms.PictureBox
  Friend WithEvents picFilterHelp As System.Windows.Forms.PictureBox
  Friend WithEvents picRotateLeft As System.Windows.Forms.PictureBox
  Friend WithEvents picRotateRight As System.Windows.Forms.PictureBox
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents picExit As System.Windows.Forms.PictureBox
  Friend WithEvents picMinimize As System.Windows.Forms.PictureBox
End Class
