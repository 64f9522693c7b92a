Partial Class photoManager
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(photoManager))
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1", 13, 13)
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("2", 5, 5)
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("4")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("5")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("7")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("8")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node3", 12, 12, New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode19})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node7")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node8")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node4", New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9})
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node2", 11, 11, New System.Windows.Forms.TreeNode() {TreeNode12, TreeNode7})
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node1", 10, 10, New System.Windows.Forms.TreeNode() {TreeNode3})
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Node0", 13, 13, New System.Windows.Forms.TreeNode() {TreeNode2})
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.ctmnuHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTweetUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEMailUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebEMail = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGoToFAQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.sbarWait = New System.Windows.Forms.ToolStripProgressBar()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarSpring = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarClock = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarStats = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgTreeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.lbMinSize = New System.Windows.Forms.Label()
        Me.lbSrch01 = New System.Windows.Forms.Label()
        Me.lbExtList = New System.Windows.Forms.Label()
        Me.lbSrch02 = New System.Windows.Forms.Label()
        Me.txSourcePath = New System.Windows.Forms.TextBox()
        Me.lbSourcePath = New System.Windows.Forms.Label()
        Me.lbSubFoldersInclude = New System.Windows.Forms.Label()
        Me.lbTrvFolderFile01 = New System.Windows.Forms.Label()
        Me.lbTrvTitle = New System.Windows.Forms.Label()
        Me.trvSourceFiles = New System.Windows.Forms.TreeView()
        Me.lbShowPreview = New System.Windows.Forms.Label()
        Me.picShowPreview = New System.Windows.Forms.PictureBox()
        Me.panProcPanel03 = New System.Windows.Forms.Panel()
        Me.picWMTextWizard = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.picWMLarge = New System.Windows.Forms.PictureBox()
        Me.lbWMOpacity = New System.Windows.Forms.Label()
        Me.lbWMMedium = New System.Windows.Forms.Label()
        Me.picWMUseGlow = New System.Windows.Forms.PictureBox()
        Me.lbWMLarge = New System.Windows.Forms.Label()
        Me.lbWMMax = New System.Windows.Forms.Label()
        Me.lbOpacityMsg01 = New System.Windows.Forms.Label()
        Me.picWMMedium = New System.Windows.Forms.PictureBox()
        Me.picWMMax = New System.Windows.Forms.PictureBox()
        Me.picBR = New System.Windows.Forms.PictureBox()
        Me.lbWMSmall = New System.Windows.Forms.Label()
        Me.lbWMUseGlow = New System.Windows.Forms.Label()
        Me.picWMSmall = New System.Windows.Forms.PictureBox()
        Me.picBC = New System.Windows.Forms.PictureBox()
        Me.picBL = New System.Windows.Forms.PictureBox()
        Me.picMR = New System.Windows.Forms.PictureBox()
        Me.picMC = New System.Windows.Forms.PictureBox()
        Me.picML = New System.Windows.Forms.PictureBox()
        Me.picTR = New System.Windows.Forms.PictureBox()
        Me.picTC = New System.Windows.Forms.PictureBox()
        Me.picTL = New System.Windows.Forms.PictureBox()
        Me.lbLocation = New System.Windows.Forms.Label()
        Me.picWMUseGraphic = New System.Windows.Forms.PictureBox()
        Me.picHelpWMark = New System.Windows.Forms.PictureBox()
        Me.lbWMText = New System.Windows.Forms.Label()
        Me.panWMGlowColor = New System.Windows.Forms.Panel()
        Me.lbGlowColor = New System.Windows.Forms.Label()
        Me.panWMFontColor = New System.Windows.Forms.Panel()
        Me.lbFontColor = New System.Windows.Forms.Label()
        Me.picWMFontSelect = New System.Windows.Forms.PictureBox()
        Me.lbWMFont = New System.Windows.Forms.Label()
        Me.txWMText = New System.Windows.Forms.TextBox()
        Me.cmnuCText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyrightMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRightNotice = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCTextSeparator01 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.picWMGetGraphic = New System.Windows.Forms.PictureBox()
        Me.lbWMUseGraphic = New System.Windows.Forms.Label()
        Me.txWMGraphicPath = New System.Windows.Forms.TextBox()
        Me.trackOpacity = New System.Windows.Forms.TrackBar()
        Me.mnuDRangeContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuToday = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThisWeek = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuThisMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.panProcPanel02 = New System.Windows.Forms.Panel()
        Me.picHelpGPS = New System.Windows.Forms.PictureBox()
        Me.picHelpDescription = New System.Windows.Forms.PictureBox()
        Me.picHelpAuthor = New System.Windows.Forms.PictureBox()
        Me.picTDateOverwrite = New System.Windows.Forms.PictureBox()
        Me.picHelpTDate = New System.Windows.Forms.PictureBox()
        Me.picSetTitle = New System.Windows.Forms.PictureBox()
        Me.lbRemoveGPS = New System.Windows.Forms.Label()
        Me.lbTDateOverwrite = New System.Windows.Forms.Label()
        Me.picRemoveGPS = New System.Windows.Forms.PictureBox()
        Me.picDescriptionOverwrite = New System.Windows.Forms.PictureBox()
        Me.lbDescriptionOverwrite = New System.Windows.Forms.Label()
        Me.picTitleOverwrite = New System.Windows.Forms.PictureBox()
        Me.txTitle = New System.Windows.Forms.TextBox()
        Me.lbTitleOverwrite = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbDays = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.picAuthorOverwrite = New System.Windows.Forms.PictureBox()
        Me.cmbHours = New System.Windows.Forms.ComboBox()
        Me.txAuthor = New System.Windows.Forms.TextBox()
        Me.cmbSeconds = New System.Windows.Forms.ComboBox()
        Me.lbAuthorOverwrite = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbMinutes = New System.Windows.Forms.ComboBox()
        Me.lbOffSetTD = New System.Windows.Forms.Label()
        Me.lbUseFDateAsTD = New System.Windows.Forms.Label()
        Me.picUseFDateAsTD = New System.Windows.Forms.PictureBox()
        Me.picOffsetTDate = New System.Windows.Forms.PictureBox()
        Me.txDescription = New System.Windows.Forms.TextBox()
        Me.picProcessChecked = New System.Windows.Forms.PictureBox()
        Me.panProcPanel01 = New System.Windows.Forms.Panel()
        Me.picHelpFixRotation = New System.Windows.Forms.PictureBox()
        Me.picHelpProcExten = New System.Windows.Forms.PictureBox()
        Me.picFixRotation = New System.Windows.Forms.PictureBox()
        Me.picFilterByDate = New System.Windows.Forms.PictureBox()
        Me.lbFixRotation = New System.Windows.Forms.Label()
        Me.picReducePicSize = New System.Windows.Forms.PictureBox()
        Me.lbFilterByDate = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbReducePicSize = New System.Windows.Forms.Label()
        Me.lstProcExt = New System.Windows.Forms.ListView()
        Me.hdProdInclude = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdProcExt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbMaxLongEdge = New System.Windows.Forms.Label()
        Me.txMaxPicWidth = New System.Windows.Forms.TextBox()
        Me.lbUseFileDate = New System.Windows.Forms.Label()
        Me.lbUseTakenDate = New System.Windows.Forms.Label()
        Me.picTargetRoot = New System.Windows.Forms.PictureBox()
        Me.lbEndDate = New System.Windows.Forms.Label()
        Me.lbTargetRoot = New System.Windows.Forms.Label()
        Me.lbStartDate = New System.Windows.Forms.Label()
        Me.txTargetRoot = New System.Windows.Forms.TextBox()
        Me.txEndDate = New System.Windows.Forms.TextBox()
        Me.picUseFileDate = New System.Windows.Forms.PictureBox()
        Me.txStartDate = New System.Windows.Forms.TextBox()
        Me.picUseTakenDate = New System.Windows.Forms.PictureBox()
        Me.dtpickEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpickStartDate = New System.Windows.Forms.DateTimePicker()
        Me.ctmnuFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StartOverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttipPhManager = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbShowPhoto = New System.Windows.Forms.Label()
        Me.picSubFoldersCheck = New System.Windows.Forms.PictureBox()
        Me.picSrchOptions = New System.Windows.Forms.PictureBox()
        Me.panSTabProcOpt02 = New System.Windows.Forms.Panel()
        Me.lbStab02 = New System.Windows.Forms.Label()
        Me.picShowPhoto = New System.Windows.Forms.PictureBox()
        Me.picRefreshSearch = New System.Windows.Forms.PictureBox()
        Me.picMenu = New System.Windows.Forms.PictureBox()
        Me.panPhotoArea = New System.Windows.Forms.Panel()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.picMoreInfo = New System.Windows.Forms.PictureBox()
        Me.lbPicInfo = New System.Windows.Forms.Label()
        Me.panImageToolsVertical = New System.Windows.Forms.Panel()
        Me.picDelete = New System.Windows.Forms.PictureBox()
        Me.picDateTaken = New System.Windows.Forms.PictureBox()
        Me.picRotateLeft = New System.Windows.Forms.PictureBox()
        Me.picRotateRight = New System.Windows.Forms.PictureBox()
        Me.picAuthor = New System.Windows.Forms.PictureBox()
        Me.picWatermark = New System.Windows.Forms.PictureBox()
        Me.picTitle = New System.Windows.Forms.PictureBox()
        Me.lbPicTitle = New System.Windows.Forms.Label()
        Me.picGridView = New System.Windows.Forms.PictureBox()
        Me.picGeoLocation = New System.Windows.Forms.PictureBox()
        Me.picSlideshow = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSourceSelect = New System.Windows.Forms.PictureBox()
        Me.picFullScreen = New System.Windows.Forms.PictureBox()
        Me.panSTabProcOpt03 = New System.Windows.Forms.Panel()
        Me.lbStab03 = New System.Windows.Forms.Label()
        Me.picDefaults = New System.Windows.Forms.PictureBox()
        Me.picExifInfo = New System.Windows.Forms.PictureBox()
        Me.sbarStripPhManager = New System.Windows.Forms.StatusStrip()
        Me.picHelp = New System.Windows.Forms.PictureBox()
        Me.picMinimize = New System.Windows.Forms.PictureBox()
        Me.picAbout = New System.Windows.Forms.PictureBox()
        Me.picRegister = New System.Windows.Forms.PictureBox()
        Me.picBuy = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.panSTabProcOpt01 = New System.Windows.Forms.Panel()
        Me.lbStab01 = New System.Windows.Forms.Label()
        Me.lbCheckedCount = New System.Windows.Forms.Label()
        Me.picExifScrub = New System.Windows.Forms.PictureBox()
        Me.picShare = New System.Windows.Forms.PictureBox()
        Me.picTweet = New System.Windows.Forms.PictureBox()
        Me.ctmnuHelp.SuspendLayout()
        CType(Me.picShowPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panProcPanel03.SuspendLayout()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMUseGlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMMedium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMUseGraphic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panWMGlowColor.SuspendLayout()
        Me.panWMFontColor.SuspendLayout()
        CType(Me.picWMFontSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuCText.SuspendLayout()
        CType(Me.picWMGetGraphic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuDRangeContext.SuspendLayout()
        Me.panProcPanel02.SuspendLayout()
        CType(Me.picHelpGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTDateOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpTDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSetTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDescriptionOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitleOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthorOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseFDateAsTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOffsetTDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProcessChecked, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panProcPanel01.SuspendLayout()
        CType(Me.picHelpFixRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpProcExten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFixRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFilterByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReducePicSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTargetRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseFileDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseTakenDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmnuFile.SuspendLayout()
        CType(Me.picSubFoldersCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSrchOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSTabProcOpt02.SuspendLayout()
        CType(Me.picShowPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefreshSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPhotoArea.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMoreInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panImageToolsVertical.SuspendLayout()
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDateTaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGeoLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSlideshow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSourceSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSTabProcOpt03.SuspendLayout()
        CType(Me.picDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripPhManager.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSTabProcOpt01.SuspendLayout()
        CType(Me.picExifScrub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTweet, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbDragBar.Location = New System.Drawing.Point(5, 4)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(907, 29)
        Me.lbDragBar.TabIndex = 81
        Me.lbDragBar.Text = "Digital Photo Manager by Custom BrideLor Inc.  "
        '
        'ctmnuHelp
        '
        Me.ctmnuHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuManual, Me.mnuTweetUs, Me.mnuEMailUs, Me.mnuWebEMail, Me.mnuGoToFAQ})
        Me.ctmnuHelp.Name = "ctmnuUserList"
        Me.ctmnuHelp.Size = New System.Drawing.Size(157, 156)
        '
        'mnuManual
        '
        Me.mnuManual.Image = Global.picManager.My.Resources.Resources.mnuManual20
        Me.mnuManual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuManual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuManual.Name = "mnuManual"
        Me.mnuManual.Size = New System.Drawing.Size(156, 26)
        Me.mnuManual.Text = "User's Manual"
        '
        'mnuTweetUs
        '
        Me.mnuTweetUs.Image = Global.picManager.My.Resources.Resources.mnuTweet20
        Me.mnuTweetUs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuTweetUs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuTweetUs.Name = "mnuTweetUs"
        Me.mnuTweetUs.Size = New System.Drawing.Size(156, 26)
        Me.mnuTweetUs.Text = "Tweet Us"
        '
        'mnuEMailUs
        '
        Me.mnuEMailUs.Image = Global.picManager.My.Resources.Resources.mnuMail20
        Me.mnuEMailUs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuEMailUs.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuEMailUs.Name = "mnuEMailUs"
        Me.mnuEMailUs.Size = New System.Drawing.Size(156, 26)
        Me.mnuEMailUs.Text = "EMail Us"
        '
        'mnuWebEMail
        '
        Me.mnuWebEMail.Image = Global.picManager.My.Resources.Resources.mnuMailWeb20a
        Me.mnuWebEMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuWebEMail.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuWebEMail.Name = "mnuWebEMail"
        Me.mnuWebEMail.Size = New System.Drawing.Size(156, 26)
        Me.mnuWebEMail.Text = "Web EMail"
        '
        'mnuGoToFAQ
        '
        Me.mnuGoToFAQ.Image = Global.picManager.My.Resources.Resources.mnuHelp20
        Me.mnuGoToFAQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuGoToFAQ.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuGoToFAQ.Name = "mnuGoToFAQ"
        Me.mnuGoToFAQ.Size = New System.Drawing.Size(156, 26)
        Me.mnuGoToFAQ.Text = "Go To FAQ"
        '
        'sbarWait
        '
        Me.sbarWait.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarWait.Margin = New System.Windows.Forms.Padding(0)
        Me.sbarWait.MarqueeAnimationSpeed = 20
        Me.sbarWait.Name = "sbarWait"
        Me.sbarWait.Padding = New System.Windows.Forms.Padding(2)
        Me.sbarWait.Size = New System.Drawing.Size(104, 20)
        Me.sbarWait.Step = 20
        Me.sbarWait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.sbarWait.Visible = False
        '
        'sbarStatus
        '
        Me.sbarStatus.BackColor = System.Drawing.Color.Transparent
        Me.sbarStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.sbarStatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.sbarStatus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.sbarStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.sbarStatus.Size = New System.Drawing.Size(42, 20)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BackColor = System.Drawing.Color.Transparent
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.sbarExMsg.ForeColor = System.Drawing.Color.Tomato
        Me.sbarExMsg.Margin = New System.Windows.Forms.Padding(0)
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.sbarExMsg.Size = New System.Drawing.Size(51, 20)
        Me.sbarExMsg.Text = "123456"
        Me.sbarExMsg.Visible = False
        '
        'sbarSpring
        '
        Me.sbarSpring.BackColor = System.Drawing.Color.Transparent
        Me.sbarSpring.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarSpring.ForeColor = System.Drawing.Color.CadetBlue
        Me.sbarSpring.Margin = New System.Windows.Forms.Padding(0)
        Me.sbarSpring.Name = "sbarSpring"
        Me.sbarSpring.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.sbarSpring.Size = New System.Drawing.Size(716, 20)
        Me.sbarSpring.Spring = True
        Me.sbarSpring.Text = "Photos Loaded:"
        Me.sbarSpring.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sbarClock
        '
        Me.sbarClock.BackColor = System.Drawing.Color.Transparent
        Me.sbarClock.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.sbarClock.ForeColor = System.Drawing.Color.DarkGray
        Me.sbarClock.Margin = New System.Windows.Forms.Padding(0)
        Me.sbarClock.Name = "sbarClock"
        Me.sbarClock.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.sbarClock.Size = New System.Drawing.Size(97, 20)
        Me.sbarClock.Text = "12/11/2012 12:00"
        '
        'sbarStats
        '
        Me.sbarStats.BackColor = System.Drawing.Color.Transparent
        Me.sbarStats.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.sbarStats.ForeColor = System.Drawing.Color.LightBlue
        Me.sbarStats.Margin = New System.Windows.Forms.Padding(0)
        Me.sbarStats.Name = "sbarStats"
        Me.sbarStats.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.sbarStats.Size = New System.Drawing.Size(42, 20)
        Me.sbarStats.Text = "Stats: "
        '
        'imgTreeIcons
        '
        Me.imgTreeIcons.ImageStream = CType(resources.GetObject("imgTreeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTreeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTreeIcons.Images.SetKeyName(0, "trvPlus.png")
        Me.imgTreeIcons.Images.SetKeyName(1, "trvMinus.png")
        Me.imgTreeIcons.Images.SetKeyName(2, "trvPic18b.png")
        Me.imgTreeIcons.Images.SetKeyName(3, "trvPic18a.png")
        '
        'lbMinSize
        '
        Me.lbMinSize.AutoSize = True
        Me.lbMinSize.BackColor = System.Drawing.Color.Transparent
        Me.lbMinSize.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMinSize.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbMinSize.Location = New System.Drawing.Point(396, 87)
        Me.lbMinSize.Name = "lbMinSize"
        Me.lbMinSize.Size = New System.Drawing.Size(72, 15)
        Me.lbMinSize.TabIndex = 99
        Me.lbMinSize.Text = "9,999,999 KB"
        '
        'lbSrch01
        '
        Me.lbSrch01.AutoSize = True
        Me.lbSrch01.BackColor = System.Drawing.Color.Transparent
        Me.lbSrch01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSrch01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbSrch01.Location = New System.Drawing.Point(13, 87)
        Me.lbSrch01.Name = "lbSrch01"
        Me.lbSrch01.Size = New System.Drawing.Size(176, 15)
        Me.lbSrch01.TabIndex = 98
        Me.lbSrch01.Text = "Search for following extensions:"
        '
        'lbExtList
        '
        Me.lbExtList.BackColor = System.Drawing.Color.Transparent
        Me.lbExtList.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExtList.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbExtList.Location = New System.Drawing.Point(13, 103)
        Me.lbExtList.Name = "lbExtList"
        Me.lbExtList.Size = New System.Drawing.Size(240, 31)
        Me.lbExtList.TabIndex = 0
        Me.lbExtList.Text = ".jpg; .jpeg; .bmp"
        '
        'lbSrch02
        '
        Me.lbSrch02.AutoSize = True
        Me.lbSrch02.BackColor = System.Drawing.Color.Transparent
        Me.lbSrch02.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbSrch02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbSrch02.Location = New System.Drawing.Point(239, 87)
        Me.lbSrch02.Name = "lbSrch02"
        Me.lbSrch02.Size = New System.Drawing.Size(150, 15)
        Me.lbSrch02.TabIndex = 97
        Me.lbSrch02.Text = "Exclude Files Samller Than:"
        '
        'txSourcePath
        '
        Me.txSourcePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSourcePath.BackColor = System.Drawing.Color.White
        Me.txSourcePath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txSourcePath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSourcePath.ForeColor = System.Drawing.Color.SlateGray
        Me.txSourcePath.Location = New System.Drawing.Point(17, 66)
        Me.txSourcePath.Name = "txSourcePath"
        Me.txSourcePath.ReadOnly = True
        Me.txSourcePath.Size = New System.Drawing.Size(454, 16)
        Me.txSourcePath.TabIndex = 0
        Me.txSourcePath.Text = "[ Please make a folder selection ]"
        '
        'lbSourcePath
        '
        Me.lbSourcePath.AutoSize = True
        Me.lbSourcePath.BackColor = System.Drawing.Color.Transparent
        Me.lbSourcePath.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSourcePath.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSourcePath.Location = New System.Drawing.Point(13, 46)
        Me.lbSourcePath.Name = "lbSourcePath"
        Me.lbSourcePath.Size = New System.Drawing.Size(206, 15)
        Me.lbSourcePath.TabIndex = 5
        Me.lbSourcePath.Text = "Select Source And Sub-Folder Option"
        '
        'lbSubFoldersInclude
        '
        Me.lbSubFoldersInclude.BackColor = System.Drawing.Color.Transparent
        Me.lbSubFoldersInclude.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSubFoldersInclude.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbSubFoldersInclude.Location = New System.Drawing.Point(308, 43)
        Me.lbSubFoldersInclude.Name = "lbSubFoldersInclude"
        Me.lbSubFoldersInclude.Size = New System.Drawing.Size(162, 20)
        Me.lbSubFoldersInclude.TabIndex = 6
        Me.lbSubFoldersInclude.Text = "Search Sub-Folders For Files"
        Me.lbSubFoldersInclude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTrvFolderFile01
        '
        Me.lbTrvFolderFile01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTrvFolderFile01.AutoSize = True
        Me.lbTrvFolderFile01.BackColor = System.Drawing.Color.Transparent
        Me.lbTrvFolderFile01.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTrvFolderFile01.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbTrvFolderFile01.Location = New System.Drawing.Point(160, 145)
        Me.lbTrvFolderFile01.Name = "lbTrvFolderFile01"
        Me.lbTrvFolderFile01.Size = New System.Drawing.Size(0, 13)
        Me.lbTrvFolderFile01.TabIndex = 96
        Me.lbTrvFolderFile01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTrvTitle
        '
        Me.lbTrvTitle.AutoSize = True
        Me.lbTrvTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTrvTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTrvTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lbTrvTitle.Location = New System.Drawing.Point(11, 145)
        Me.lbTrvTitle.Name = "lbTrvTitle"
        Me.lbTrvTitle.Size = New System.Drawing.Size(130, 13)
        Me.lbTrvTitle.TabIndex = 1
        Me.lbTrvTitle.Text = "SELECT ROOT FOLDER ..."
        Me.lbTrvTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'trvSourceFiles
        '
        Me.trvSourceFiles.BackColor = System.Drawing.Color.White
        Me.trvSourceFiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvSourceFiles.CheckBoxes = True
        Me.trvSourceFiles.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.trvSourceFiles.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trvSourceFiles.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.trvSourceFiles.FullRowSelect = True
        Me.trvSourceFiles.HideSelection = False
        Me.trvSourceFiles.Indent = 16
        Me.trvSourceFiles.ItemHeight = 18
        Me.trvSourceFiles.LineColor = System.Drawing.Color.Red
        Me.trvSourceFiles.Location = New System.Drawing.Point(13, 167)
        Me.trvSourceFiles.Name = "trvSourceFiles"
        TreeNode11.ImageIndex = 13
        TreeNode11.Name = "1"
        TreeNode11.SelectedImageIndex = 13
        TreeNode11.Text = "1"
        TreeNode13.ImageIndex = 5
        TreeNode13.Name = "Node6"
        TreeNode13.SelectedImageIndex = 5
        TreeNode13.Text = "2"
        TreeNode14.Name = "Node7"
        TreeNode14.Text = "3"
        TreeNode15.Name = "Node8"
        TreeNode15.Text = "4"
        TreeNode16.Name = "Node3"
        TreeNode16.Text = "5"
        TreeNode17.Name = "Node4"
        TreeNode17.Text = "6"
        TreeNode18.Name = "Node5"
        TreeNode18.Text = "7"
        TreeNode19.Name = "Node6"
        TreeNode19.Text = "8"
        TreeNode12.ImageIndex = 12
        TreeNode12.Name = "Node3"
        TreeNode12.SelectedImageIndex = 12
        TreeNode12.Text = "Node3"
        TreeNode8.Name = "Node7"
        TreeNode8.Text = "Node7"
        TreeNode9.Name = "Node8"
        TreeNode9.Text = "Node8"
        TreeNode7.Name = "Node4"
        TreeNode7.Text = "Node4"
        TreeNode3.ImageIndex = 11
        TreeNode3.Name = "Node2"
        TreeNode3.SelectedImageIndex = 11
        TreeNode3.Text = "Node2"
        TreeNode2.ImageIndex = 10
        TreeNode2.Name = "Node1"
        TreeNode2.SelectedImageIndex = 10
        TreeNode2.Text = "Node1"
        TreeNode1.ImageIndex = 13
        TreeNode1.Name = "Node0"
        TreeNode1.SelectedImageIndex = 13
        TreeNode1.Text = "Node0"
        Me.trvSourceFiles.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.trvSourceFiles.Size = New System.Drawing.Size(429, 541)
        Me.trvSourceFiles.TabIndex = 0
        '
        'lbShowPreview
        '
        Me.lbShowPreview.BackColor = System.Drawing.Color.Transparent
        Me.lbShowPreview.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShowPreview.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbShowPreview.Location = New System.Drawing.Point(785, 676)
        Me.lbShowPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.lbShowPreview.Name = "lbShowPreview"
        Me.lbShowPreview.Size = New System.Drawing.Size(82, 30)
        Me.lbShowPreview.TabIndex = 6
        Me.lbShowPreview.Text = "UPDATE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PREVIEW"
        Me.lbShowPreview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbShowPreview.Visible = False
        '
        'picShowPreview
        '
        Me.picShowPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picShowPreview.BackColor = System.Drawing.Color.Transparent
        Me.picShowPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picShowPreview.Image = Global.picManager.My.Resources.Resources.btnRefresh30Blue
        Me.picShowPreview.Location = New System.Drawing.Point(870, 675)
        Me.picShowPreview.Name = "picShowPreview"
        Me.picShowPreview.Size = New System.Drawing.Size(30, 30)
        Me.picShowPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShowPreview.TabIndex = 0
        Me.picShowPreview.TabStop = False
        Me.picShowPreview.Visible = False
        '
        'panProcPanel03
        '
        Me.panProcPanel03.BackColor = System.Drawing.Color.Transparent
        Me.panProcPanel03.BackgroundImage = CType(resources.GetObject("panProcPanel03.BackgroundImage"), System.Drawing.Image)
        Me.panProcPanel03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panProcPanel03.Controls.Add(Me.picWMTextWizard)
        Me.panProcPanel03.Controls.Add(Me.Label11)
        Me.panProcPanel03.Controls.Add(Me.picWMLarge)
        Me.panProcPanel03.Controls.Add(Me.lbWMOpacity)
        Me.panProcPanel03.Controls.Add(Me.lbWMMedium)
        Me.panProcPanel03.Controls.Add(Me.picWMUseGlow)
        Me.panProcPanel03.Controls.Add(Me.lbWMLarge)
        Me.panProcPanel03.Controls.Add(Me.lbWMMax)
        Me.panProcPanel03.Controls.Add(Me.lbOpacityMsg01)
        Me.panProcPanel03.Controls.Add(Me.picWMMedium)
        Me.panProcPanel03.Controls.Add(Me.picWMMax)
        Me.panProcPanel03.Controls.Add(Me.picBR)
        Me.panProcPanel03.Controls.Add(Me.lbWMSmall)
        Me.panProcPanel03.Controls.Add(Me.lbWMUseGlow)
        Me.panProcPanel03.Controls.Add(Me.picWMSmall)
        Me.panProcPanel03.Controls.Add(Me.picBC)
        Me.panProcPanel03.Controls.Add(Me.picBL)
        Me.panProcPanel03.Controls.Add(Me.picMR)
        Me.panProcPanel03.Controls.Add(Me.picMC)
        Me.panProcPanel03.Controls.Add(Me.picML)
        Me.panProcPanel03.Controls.Add(Me.picTR)
        Me.panProcPanel03.Controls.Add(Me.picTC)
        Me.panProcPanel03.Controls.Add(Me.picTL)
        Me.panProcPanel03.Controls.Add(Me.lbLocation)
        Me.panProcPanel03.Controls.Add(Me.picWMUseGraphic)
        Me.panProcPanel03.Controls.Add(Me.picHelpWMark)
        Me.panProcPanel03.Controls.Add(Me.lbWMText)
        Me.panProcPanel03.Controls.Add(Me.panWMGlowColor)
        Me.panProcPanel03.Controls.Add(Me.panWMFontColor)
        Me.panProcPanel03.Controls.Add(Me.picWMFontSelect)
        Me.panProcPanel03.Controls.Add(Me.lbWMFont)
        Me.panProcPanel03.Controls.Add(Me.txWMText)
        Me.panProcPanel03.Controls.Add(Me.picWMGetGraphic)
        Me.panProcPanel03.Controls.Add(Me.lbWMUseGraphic)
        Me.panProcPanel03.Controls.Add(Me.txWMGraphicPath)
        Me.panProcPanel03.Controls.Add(Me.trackOpacity)
        Me.panProcPanel03.Location = New System.Drawing.Point(487, 372)
        Me.panProcPanel03.Name = "panProcPanel03"
        Me.panProcPanel03.Size = New System.Drawing.Size(416, 300)
        Me.panProcPanel03.TabIndex = 12
        '
        'picWMTextWizard
        '
        Me.picWMTextWizard.BackColor = System.Drawing.Color.Transparent
        Me.picWMTextWizard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMTextWizard.Image = Global.picManager.My.Resources.Resources.btnSettings19
        Me.picWMTextWizard.Location = New System.Drawing.Point(264, 92)
        Me.picWMTextWizard.Name = "picWMTextWizard"
        Me.picWMTextWizard.Size = New System.Drawing.Size(19, 19)
        Me.picWMTextWizard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMTextWizard.TabIndex = 188
        Me.picWMTextWizard.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(13, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 13)
        Me.Label11.TabIndex = 153
        Me.Label11.Text = "SIZE AND OPACITY"
        '
        'picWMLarge
        '
        Me.picWMLarge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMLarge.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMLarge.Location = New System.Drawing.Point(77, 214)
        Me.picWMLarge.Name = "picWMLarge"
        Me.picWMLarge.Size = New System.Drawing.Size(18, 18)
        Me.picWMLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMLarge.TabIndex = 114
        Me.picWMLarge.TabStop = False
        '
        'lbWMOpacity
        '
        Me.lbWMOpacity.AutoSize = True
        Me.lbWMOpacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbWMOpacity.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbWMOpacity.Location = New System.Drawing.Point(212, 261)
        Me.lbWMOpacity.Name = "lbWMOpacity"
        Me.lbWMOpacity.Size = New System.Drawing.Size(85, 13)
        Me.lbWMOpacity.TabIndex = 145
        Me.lbWMOpacity.Text = "(Current: 100%)"
        '
        'lbWMMedium
        '
        Me.lbWMMedium.AutoSize = True
        Me.lbWMMedium.BackColor = System.Drawing.Color.Transparent
        Me.lbWMMedium.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMMedium.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMMedium.Location = New System.Drawing.Point(174, 216)
        Me.lbWMMedium.Name = "lbWMMedium"
        Me.lbWMMedium.Size = New System.Drawing.Size(52, 13)
        Me.lbWMMedium.TabIndex = 113
        Me.lbWMMedium.Text = "MEDIUM"
        '
        'picWMUseGlow
        '
        Me.picWMUseGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMUseGlow.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picWMUseGlow.Location = New System.Drawing.Point(318, 69)
        Me.picWMUseGlow.Name = "picWMUseGlow"
        Me.picWMUseGlow.Size = New System.Drawing.Size(18, 18)
        Me.picWMUseGlow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMUseGlow.TabIndex = 0
        Me.picWMUseGlow.TabStop = False
        '
        'lbWMLarge
        '
        Me.lbWMLarge.AutoSize = True
        Me.lbWMLarge.BackColor = System.Drawing.Color.Transparent
        Me.lbWMLarge.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMLarge.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMLarge.Location = New System.Drawing.Point(97, 217)
        Me.lbWMLarge.Name = "lbWMLarge"
        Me.lbWMLarge.Size = New System.Drawing.Size(40, 13)
        Me.lbWMLarge.TabIndex = 115
        Me.lbWMLarge.Text = "LARGE"
        '
        'lbWMMax
        '
        Me.lbWMMax.AutoSize = True
        Me.lbWMMax.BackColor = System.Drawing.Color.Transparent
        Me.lbWMMax.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMMax.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMMax.Location = New System.Drawing.Point(29, 216)
        Me.lbWMMax.Name = "lbWMMax"
        Me.lbWMMax.Size = New System.Drawing.Size(31, 13)
        Me.lbWMMax.TabIndex = 106
        Me.lbWMMax.Text = "MAX"
        '
        'lbOpacityMsg01
        '
        Me.lbOpacityMsg01.AutoSize = True
        Me.lbOpacityMsg01.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbOpacityMsg01.Location = New System.Drawing.Point(26, 261)
        Me.lbOpacityMsg01.Name = "lbOpacityMsg01"
        Me.lbOpacityMsg01.Size = New System.Drawing.Size(180, 13)
        Me.lbOpacityMsg01.TabIndex = 90
        Me.lbOpacityMsg01.Text = "Valid opacity values are 1 to 100%"
        '
        'picWMMedium
        '
        Me.picWMMedium.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMMedium.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMMedium.Location = New System.Drawing.Point(154, 214)
        Me.picWMMedium.Name = "picWMMedium"
        Me.picWMMedium.Size = New System.Drawing.Size(18, 18)
        Me.picWMMedium.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMMedium.TabIndex = 112
        Me.picWMMedium.TabStop = False
        '
        'picWMMax
        '
        Me.picWMMax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMMax.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMMax.Location = New System.Drawing.Point(9, 214)
        Me.picWMMax.Name = "picWMMax"
        Me.picWMMax.Size = New System.Drawing.Size(18, 18)
        Me.picWMMax.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMMax.TabIndex = 101
        Me.picWMMax.TabStop = False
        '
        'picBR
        '
        Me.picBR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBR.BackColor = System.Drawing.Color.Transparent
        Me.picBR.Location = New System.Drawing.Point(382, 250)
        Me.picBR.Name = "picBR"
        Me.picBR.Size = New System.Drawing.Size(27, 42)
        Me.picBR.TabIndex = 152
        Me.picBR.TabStop = False
        '
        'lbWMSmall
        '
        Me.lbWMSmall.AutoSize = True
        Me.lbWMSmall.BackColor = System.Drawing.Color.Transparent
        Me.lbWMSmall.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMSmall.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMSmall.Location = New System.Drawing.Point(263, 216)
        Me.lbWMSmall.Name = "lbWMSmall"
        Me.lbWMSmall.Size = New System.Drawing.Size(40, 13)
        Me.lbWMSmall.TabIndex = 111
        Me.lbWMSmall.Text = "SMALL"
        '
        'lbWMUseGlow
        '
        Me.lbWMUseGlow.AutoSize = True
        Me.lbWMUseGlow.BackColor = System.Drawing.Color.Transparent
        Me.lbWMUseGlow.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMUseGlow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbWMUseGlow.Location = New System.Drawing.Point(338, 71)
        Me.lbWMUseGlow.Name = "lbWMUseGlow"
        Me.lbWMUseGlow.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.lbWMUseGlow.Size = New System.Drawing.Size(67, 13)
        Me.lbWMUseGlow.TabIndex = 6
        Me.lbWMUseGlow.Text = "Glow Effect"
        Me.lbWMUseGlow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picWMSmall
        '
        Me.picWMSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMSmall.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMSmall.Location = New System.Drawing.Point(243, 214)
        Me.picWMSmall.Name = "picWMSmall"
        Me.picWMSmall.Size = New System.Drawing.Size(18, 18)
        Me.picWMSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMSmall.TabIndex = 110
        Me.picWMSmall.TabStop = False
        '
        'picBC
        '
        Me.picBC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBC.BackColor = System.Drawing.Color.Transparent
        Me.picBC.Location = New System.Drawing.Point(349, 250)
        Me.picBC.Name = "picBC"
        Me.picBC.Size = New System.Drawing.Size(27, 42)
        Me.picBC.TabIndex = 151
        Me.picBC.TabStop = False
        '
        'picBL
        '
        Me.picBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBL.BackColor = System.Drawing.Color.Transparent
        Me.picBL.Location = New System.Drawing.Point(316, 250)
        Me.picBL.Name = "picBL"
        Me.picBL.Size = New System.Drawing.Size(27, 42)
        Me.picBL.TabIndex = 150
        Me.picBL.TabStop = False
        '
        'picMR
        '
        Me.picMR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMR.BackColor = System.Drawing.Color.Transparent
        Me.picMR.Location = New System.Drawing.Point(382, 203)
        Me.picMR.Name = "picMR"
        Me.picMR.Size = New System.Drawing.Size(27, 42)
        Me.picMR.TabIndex = 149
        Me.picMR.TabStop = False
        '
        'picMC
        '
        Me.picMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMC.BackColor = System.Drawing.Color.Transparent
        Me.picMC.Location = New System.Drawing.Point(349, 203)
        Me.picMC.Name = "picMC"
        Me.picMC.Size = New System.Drawing.Size(27, 42)
        Me.picMC.TabIndex = 148
        Me.picMC.TabStop = False
        '
        'picML
        '
        Me.picML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picML.BackColor = System.Drawing.Color.Transparent
        Me.picML.Location = New System.Drawing.Point(316, 203)
        Me.picML.Name = "picML"
        Me.picML.Size = New System.Drawing.Size(27, 42)
        Me.picML.TabIndex = 147
        Me.picML.TabStop = False
        '
        'picTR
        '
        Me.picTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTR.BackColor = System.Drawing.Color.Transparent
        Me.picTR.Location = New System.Drawing.Point(382, 155)
        Me.picTR.Name = "picTR"
        Me.picTR.Size = New System.Drawing.Size(27, 42)
        Me.picTR.TabIndex = 146
        Me.picTR.TabStop = False
        '
        'picTC
        '
        Me.picTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTC.BackColor = System.Drawing.Color.Transparent
        Me.picTC.Location = New System.Drawing.Point(349, 155)
        Me.picTC.Name = "picTC"
        Me.picTC.Size = New System.Drawing.Size(27, 42)
        Me.picTC.TabIndex = 145
        Me.picTC.TabStop = False
        '
        'picTL
        '
        Me.picTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTL.BackColor = System.Drawing.Color.Transparent
        Me.picTL.Location = New System.Drawing.Point(316, 155)
        Me.picTL.Name = "picTL"
        Me.picTL.Size = New System.Drawing.Size(27, 42)
        Me.picTL.TabIndex = 144
        Me.picTL.TabStop = False
        '
        'lbLocation
        '
        Me.lbLocation.BackColor = System.Drawing.Color.Transparent
        Me.lbLocation.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.lbLocation.Location = New System.Drawing.Point(319, 114)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(86, 37)
        Me.lbLocation.TabIndex = 143
        Me.lbLocation.Text = "WATERMARK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LOCATION"
        Me.lbLocation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'picWMUseGraphic
        '
        Me.picWMUseGraphic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMUseGraphic.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picWMUseGraphic.Location = New System.Drawing.Point(6, 3)
        Me.picWMUseGraphic.Name = "picWMUseGraphic"
        Me.picWMUseGraphic.Size = New System.Drawing.Size(18, 18)
        Me.picWMUseGraphic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMUseGraphic.TabIndex = 125
        Me.picWMUseGraphic.TabStop = False
        '
        'picHelpWMark
        '
        Me.picHelpWMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpWMark.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpWMark.Location = New System.Drawing.Point(287, 92)
        Me.picHelpWMark.Name = "picHelpWMark"
        Me.picHelpWMark.Size = New System.Drawing.Size(19, 19)
        Me.picHelpWMark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpWMark.TabIndex = 124
        Me.picHelpWMark.TabStop = False
        '
        'lbWMText
        '
        Me.lbWMText.AutoSize = True
        Me.lbWMText.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMText.Location = New System.Drawing.Point(2, 96)
        Me.lbWMText.Name = "lbWMText"
        Me.lbWMText.Size = New System.Drawing.Size(170, 15)
        Me.lbWMText.TabIndex = 121
        Me.lbWMText.Text = "Text To Be Used As Watermark"
        '
        'panWMGlowColor
        '
        Me.panWMGlowColor.BackColor = System.Drawing.Color.White
        Me.panWMGlowColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panWMGlowColor.Controls.Add(Me.lbGlowColor)
        Me.panWMGlowColor.Location = New System.Drawing.Point(318, 89)
        Me.panWMGlowColor.Name = "panWMGlowColor"
        Me.panWMGlowColor.Size = New System.Drawing.Size(90, 15)
        Me.panWMGlowColor.TabIndex = 117
        '
        'lbGlowColor
        '
        Me.lbGlowColor.BackColor = System.Drawing.Color.Transparent
        Me.lbGlowColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbGlowColor.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbGlowColor.ForeColor = System.Drawing.Color.DimGray
        Me.lbGlowColor.Location = New System.Drawing.Point(0, 0)
        Me.lbGlowColor.Name = "lbGlowColor"
        Me.lbGlowColor.Size = New System.Drawing.Size(90, 15)
        Me.lbGlowColor.TabIndex = 6
        Me.lbGlowColor.Text = "GLOW COLOR"
        Me.lbGlowColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panWMFontColor
        '
        Me.panWMFontColor.BackColor = System.Drawing.Color.Black
        Me.panWMFontColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panWMFontColor.Controls.Add(Me.lbFontColor)
        Me.panWMFontColor.Location = New System.Drawing.Point(318, 51)
        Me.panWMFontColor.Name = "panWMFontColor"
        Me.panWMFontColor.Size = New System.Drawing.Size(90, 15)
        Me.panWMFontColor.TabIndex = 116
        '
        'lbFontColor
        '
        Me.lbFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbFontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbFontColor.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbFontColor.ForeColor = System.Drawing.Color.DarkGray
        Me.lbFontColor.Location = New System.Drawing.Point(0, 0)
        Me.lbFontColor.Name = "lbFontColor"
        Me.lbFontColor.Size = New System.Drawing.Size(90, 15)
        Me.lbFontColor.TabIndex = 6
        Me.lbFontColor.Text = "FONT COLOR"
        Me.lbFontColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picWMFontSelect
        '
        Me.picWMFontSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMFontSelect.Image = CType(resources.GetObject("picWMFontSelect.Image"), System.Drawing.Image)
        Me.picWMFontSelect.Location = New System.Drawing.Point(287, 51)
        Me.picWMFontSelect.Name = "picWMFontSelect"
        Me.picWMFontSelect.Size = New System.Drawing.Size(28, 28)
        Me.picWMFontSelect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMFontSelect.TabIndex = 108
        Me.picWMFontSelect.TabStop = False
        '
        'lbWMFont
        '
        Me.lbWMFont.BackColor = System.Drawing.Color.Transparent
        Me.lbWMFont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbWMFont.Location = New System.Drawing.Point(9, 52)
        Me.lbWMFont.Name = "lbWMFont"
        Me.lbWMFont.Size = New System.Drawing.Size(270, 31)
        Me.lbWMFont.TabIndex = 107
        '
        'txWMText
        '
        Me.txWMText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txWMText.BackColor = System.Drawing.Color.White
        Me.txWMText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txWMText.ContextMenuStrip = Me.cmnuCText
        Me.txWMText.Location = New System.Drawing.Point(9, 117)
        Me.txWMText.Multiline = True
        Me.txWMText.Name = "txWMText"
        Me.txWMText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txWMText.Size = New System.Drawing.Size(298, 75)
        Me.txWMText.TabIndex = 105
        '
        'cmnuCText
        '
        Me.cmnuCText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyrightMark, Me.mnuCRightNotice, Me.cmnuCTextSeparator01, Me.cmnuCopy, Me.cmnuCopyAll, Me.cmnuPaste})
        Me.cmnuCText.Name = "cmnuCText"
        Me.cmnuCText.Size = New System.Drawing.Size(170, 140)
        '
        'mnuCopyrightMark
        '
        Me.mnuCopyrightMark.Image = Global.picManager.My.Resources.Resources.cRight20_Blue
        Me.mnuCopyrightMark.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCopyrightMark.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCopyrightMark.Name = "mnuCopyrightMark"
        Me.mnuCopyrightMark.Size = New System.Drawing.Size(169, 26)
        Me.mnuCopyrightMark.Text = "Copyright &Mark"
        '
        'mnuCRightNotice
        '
        Me.mnuCRightNotice.Image = Global.picManager.My.Resources.Resources.cRight20_Red
        Me.mnuCRightNotice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCRightNotice.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCRightNotice.Name = "mnuCRightNotice"
        Me.mnuCRightNotice.Size = New System.Drawing.Size(169, 26)
        Me.mnuCRightNotice.Text = "Copyright &Notice"
        '
        'cmnuCTextSeparator01
        '
        Me.cmnuCTextSeparator01.Name = "cmnuCTextSeparator01"
        Me.cmnuCTextSeparator01.Size = New System.Drawing.Size(166, 6)
        '
        'cmnuCopy
        '
        Me.cmnuCopy.Name = "cmnuCopy"
        Me.cmnuCopy.Size = New System.Drawing.Size(169, 26)
        Me.cmnuCopy.Text = "&Copy"
        '
        'cmnuCopyAll
        '
        Me.cmnuCopyAll.Name = "cmnuCopyAll"
        Me.cmnuCopyAll.Size = New System.Drawing.Size(169, 26)
        Me.cmnuCopyAll.Text = "Copy &All"
        '
        'cmnuPaste
        '
        Me.cmnuPaste.Name = "cmnuPaste"
        Me.cmnuPaste.Size = New System.Drawing.Size(169, 26)
        Me.cmnuPaste.Text = "&Paste"
        '
        'picWMGetGraphic
        '
        Me.picWMGetGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMGetGraphic.Image = CType(resources.GetObject("picWMGetGraphic.Image"), System.Drawing.Image)
        Me.picWMGetGraphic.Location = New System.Drawing.Point(379, 15)
        Me.picWMGetGraphic.Name = "picWMGetGraphic"
        Me.picWMGetGraphic.Size = New System.Drawing.Size(30, 30)
        Me.picWMGetGraphic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMGetGraphic.TabIndex = 103
        Me.picWMGetGraphic.TabStop = False
        '
        'lbWMUseGraphic
        '
        Me.lbWMUseGraphic.AutoSize = True
        Me.lbWMUseGraphic.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMUseGraphic.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMUseGraphic.Location = New System.Drawing.Point(26, 4)
        Me.lbWMUseGraphic.Name = "lbWMUseGraphic"
        Me.lbWMUseGraphic.Size = New System.Drawing.Size(184, 15)
        Me.lbWMUseGraphic.TabIndex = 102
        Me.lbWMUseGraphic.Text = "Use Existing Image As Watermark"
        '
        'txWMGraphicPath
        '
        Me.txWMGraphicPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txWMGraphicPath.BackColor = System.Drawing.Color.White
        Me.txWMGraphicPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txWMGraphicPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txWMGraphicPath.ForeColor = System.Drawing.Color.Silver
        Me.txWMGraphicPath.Location = New System.Drawing.Point(9, 24)
        Me.txWMGraphicPath.Name = "txWMGraphicPath"
        Me.txWMGraphicPath.ReadOnly = True
        Me.txWMGraphicPath.Size = New System.Drawing.Size(362, 16)
        Me.txWMGraphicPath.TabIndex = 100
        Me.txWMGraphicPath.Text = "[ Please select a graphic file to be used as watermark ]"
        '
        'trackOpacity
        '
        Me.trackOpacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.trackOpacity.Location = New System.Drawing.Point(14, 239)
        Me.trackOpacity.Maximum = 100
        Me.trackOpacity.Minimum = 1
        Me.trackOpacity.Name = "trackOpacity"
        Me.trackOpacity.Size = New System.Drawing.Size(287, 45)
        Me.trackOpacity.TabIndex = 89
        Me.trackOpacity.TickFrequency = 10
        Me.trackOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackOpacity.Value = 100
        '
        'mnuDRangeContext
        '
        Me.mnuDRangeContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToday, Me.mnuThisWeek, Me.mnuThisMonth})
        Me.mnuDRangeContext.Name = "mnuDRangeContext"
        Me.mnuDRangeContext.Size = New System.Drawing.Size(135, 70)
        '
        'mnuToday
        '
        Me.mnuToday.Image = CType(resources.GetObject("mnuToday.Image"), System.Drawing.Image)
        Me.mnuToday.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuToday.Name = "mnuToday"
        Me.mnuToday.Size = New System.Drawing.Size(134, 22)
        Me.mnuToday.Text = "Today"
        '
        'mnuThisWeek
        '
        Me.mnuThisWeek.Image = CType(resources.GetObject("mnuThisWeek.Image"), System.Drawing.Image)
        Me.mnuThisWeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuThisWeek.Name = "mnuThisWeek"
        Me.mnuThisWeek.Size = New System.Drawing.Size(134, 22)
        Me.mnuThisWeek.Text = "Last Week"
        '
        'mnuThisMonth
        '
        Me.mnuThisMonth.Image = CType(resources.GetObject("mnuThisMonth.Image"), System.Drawing.Image)
        Me.mnuThisMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuThisMonth.Name = "mnuThisMonth"
        Me.mnuThisMonth.Size = New System.Drawing.Size(134, 22)
        Me.mnuThisMonth.Text = "Last Month"
        '
        'panProcPanel02
        '
        Me.panProcPanel02.BackColor = System.Drawing.Color.Transparent
        Me.panProcPanel02.BackgroundImage = CType(resources.GetObject("panProcPanel02.BackgroundImage"), System.Drawing.Image)
        Me.panProcPanel02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panProcPanel02.Controls.Add(Me.picHelpGPS)
        Me.panProcPanel02.Controls.Add(Me.picHelpDescription)
        Me.panProcPanel02.Controls.Add(Me.picHelpAuthor)
        Me.panProcPanel02.Controls.Add(Me.picTDateOverwrite)
        Me.panProcPanel02.Controls.Add(Me.picHelpTDate)
        Me.panProcPanel02.Controls.Add(Me.picSetTitle)
        Me.panProcPanel02.Controls.Add(Me.lbRemoveGPS)
        Me.panProcPanel02.Controls.Add(Me.lbTDateOverwrite)
        Me.panProcPanel02.Controls.Add(Me.picRemoveGPS)
        Me.panProcPanel02.Controls.Add(Me.picDescriptionOverwrite)
        Me.panProcPanel02.Controls.Add(Me.lbDescriptionOverwrite)
        Me.panProcPanel02.Controls.Add(Me.picTitleOverwrite)
        Me.panProcPanel02.Controls.Add(Me.txTitle)
        Me.panProcPanel02.Controls.Add(Me.lbTitleOverwrite)
        Me.panProcPanel02.Controls.Add(Me.Label12)
        Me.panProcPanel02.Controls.Add(Me.Label10)
        Me.panProcPanel02.Controls.Add(Me.Label19)
        Me.panProcPanel02.Controls.Add(Me.Label9)
        Me.panProcPanel02.Controls.Add(Me.cmbDays)
        Me.panProcPanel02.Controls.Add(Me.Label20)
        Me.panProcPanel02.Controls.Add(Me.picAuthorOverwrite)
        Me.panProcPanel02.Controls.Add(Me.cmbHours)
        Me.panProcPanel02.Controls.Add(Me.txAuthor)
        Me.panProcPanel02.Controls.Add(Me.cmbSeconds)
        Me.panProcPanel02.Controls.Add(Me.lbAuthorOverwrite)
        Me.panProcPanel02.Controls.Add(Me.Label21)
        Me.panProcPanel02.Controls.Add(Me.Label8)
        Me.panProcPanel02.Controls.Add(Me.Label22)
        Me.panProcPanel02.Controls.Add(Me.cmbMinutes)
        Me.panProcPanel02.Controls.Add(Me.lbOffSetTD)
        Me.panProcPanel02.Controls.Add(Me.lbUseFDateAsTD)
        Me.panProcPanel02.Controls.Add(Me.picUseFDateAsTD)
        Me.panProcPanel02.Controls.Add(Me.picOffsetTDate)
        Me.panProcPanel02.Controls.Add(Me.txDescription)
        Me.panProcPanel02.Location = New System.Drawing.Point(487, 372)
        Me.panProcPanel02.Name = "panProcPanel02"
        Me.panProcPanel02.Size = New System.Drawing.Size(412, 300)
        Me.panProcPanel02.TabIndex = 11
        Me.panProcPanel02.Visible = False
        '
        'picHelpGPS
        '
        Me.picHelpGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpGPS.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpGPS.Location = New System.Drawing.Point(377, 274)
        Me.picHelpGPS.Name = "picHelpGPS"
        Me.picHelpGPS.Size = New System.Drawing.Size(19, 19)
        Me.picHelpGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpGPS.TabIndex = 91
        Me.picHelpGPS.TabStop = False
        '
        'picHelpDescription
        '
        Me.picHelpDescription.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpDescription.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpDescription.Location = New System.Drawing.Point(377, 211)
        Me.picHelpDescription.Name = "picHelpDescription"
        Me.picHelpDescription.Size = New System.Drawing.Size(19, 19)
        Me.picHelpDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpDescription.TabIndex = 90
        Me.picHelpDescription.TabStop = False
        '
        'picHelpAuthor
        '
        Me.picHelpAuthor.BackColor = System.Drawing.Color.Silver
        Me.picHelpAuthor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpAuthor.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpAuthor.Location = New System.Drawing.Point(377, 115)
        Me.picHelpAuthor.Name = "picHelpAuthor"
        Me.picHelpAuthor.Size = New System.Drawing.Size(19, 19)
        Me.picHelpAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpAuthor.TabIndex = 89
        Me.picHelpAuthor.TabStop = False
        '
        'picTDateOverwrite
        '
        Me.picTDateOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTDateOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picTDateOverwrite.Location = New System.Drawing.Point(12, 20)
        Me.picTDateOverwrite.Name = "picTDateOverwrite"
        Me.picTDateOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picTDateOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTDateOverwrite.TabIndex = 0
        Me.picTDateOverwrite.TabStop = False
        '
        'picHelpTDate
        '
        Me.picHelpTDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpTDate.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpTDate.Location = New System.Drawing.Point(381, 21)
        Me.picHelpTDate.Name = "picHelpTDate"
        Me.picHelpTDate.Size = New System.Drawing.Size(19, 19)
        Me.picHelpTDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpTDate.TabIndex = 88
        Me.picHelpTDate.TabStop = False
        '
        'picSetTitle
        '
        Me.picSetTitle.BackColor = System.Drawing.Color.Silver
        Me.picSetTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSetTitle.Image = Global.picManager.My.Resources.Resources.btnSettings19
        Me.picSetTitle.Location = New System.Drawing.Point(377, 165)
        Me.picSetTitle.Name = "picSetTitle"
        Me.picSetTitle.Size = New System.Drawing.Size(19, 19)
        Me.picSetTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSetTitle.TabIndex = 87
        Me.picSetTitle.TabStop = False
        '
        'lbRemoveGPS
        '
        Me.lbRemoveGPS.BackColor = System.Drawing.Color.Transparent
        Me.lbRemoveGPS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemoveGPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.lbRemoveGPS.Location = New System.Drawing.Point(30, 276)
        Me.lbRemoveGPS.Name = "lbRemoveGPS"
        Me.lbRemoveGPS.Size = New System.Drawing.Size(241, 15)
        Me.lbRemoveGPS.TabIndex = 6
        Me.lbRemoveGPS.Text = "Remove Picture Location (GPS) Information."
        Me.lbRemoveGPS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTDateOverwrite
        '
        Me.lbTDateOverwrite.AutoSize = True
        Me.lbTDateOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbTDateOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTDateOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbTDateOverwrite.Location = New System.Drawing.Point(32, 22)
        Me.lbTDateOverwrite.Name = "lbTDateOverwrite"
        Me.lbTDateOverwrite.Size = New System.Drawing.Size(100, 15)
        Me.lbTDateOverwrite.TabIndex = 6
        Me.lbTDateOverwrite.Text = "Overwrite Current"
        Me.lbTDateOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRemoveGPS
        '
        Me.picRemoveGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRemoveGPS.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picRemoveGPS.Location = New System.Drawing.Point(11, 274)
        Me.picRemoveGPS.Name = "picRemoveGPS"
        Me.picRemoveGPS.Size = New System.Drawing.Size(18, 18)
        Me.picRemoveGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemoveGPS.TabIndex = 0
        Me.picRemoveGPS.TabStop = False
        '
        'picDescriptionOverwrite
        '
        Me.picDescriptionOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDescriptionOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picDescriptionOverwrite.Location = New System.Drawing.Point(12, 212)
        Me.picDescriptionOverwrite.Name = "picDescriptionOverwrite"
        Me.picDescriptionOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picDescriptionOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDescriptionOverwrite.TabIndex = 0
        Me.picDescriptionOverwrite.TabStop = False
        '
        'lbDescriptionOverwrite
        '
        Me.lbDescriptionOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbDescriptionOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDescriptionOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbDescriptionOverwrite.Location = New System.Drawing.Point(31, 214)
        Me.lbDescriptionOverwrite.Name = "lbDescriptionOverwrite"
        Me.lbDescriptionOverwrite.Size = New System.Drawing.Size(135, 15)
        Me.lbDescriptionOverwrite.TabIndex = 6
        Me.lbDescriptionOverwrite.Text = "Overwrite Current With:"
        Me.lbDescriptionOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picTitleOverwrite
        '
        Me.picTitleOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTitleOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picTitleOverwrite.Location = New System.Drawing.Point(12, 164)
        Me.picTitleOverwrite.Name = "picTitleOverwrite"
        Me.picTitleOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picTitleOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitleOverwrite.TabIndex = 0
        Me.picTitleOverwrite.TabStop = False
        '
        'txTitle
        '
        Me.txTitle.BackColor = System.Drawing.Color.White
        Me.txTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTitle.Location = New System.Drawing.Point(171, 167)
        Me.txTitle.Name = "txTitle"
        Me.txTitle.Size = New System.Drawing.Size(204, 15)
        Me.txTitle.TabIndex = 10
        '
        'lbTitleOverwrite
        '
        Me.lbTitleOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbTitleOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitleOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbTitleOverwrite.Location = New System.Drawing.Point(31, 166)
        Me.lbTitleOverwrite.Name = "lbTitleOverwrite"
        Me.lbTitleOverwrite.Size = New System.Drawing.Size(133, 15)
        Me.lbTitleOverwrite.TabIndex = 6
        Me.lbTitleOverwrite.Text = "Overwrite Current With:"
        Me.lbTitleOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 86
        Me.Label12.Text = "DESCRIPTION"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "TITLE"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label19.Location = New System.Drawing.Point(193, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "Days"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(9, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "AUTHOR"
        '
        'cmbDays
        '
        Me.cmbDays.DropDownHeight = 262
        Me.cmbDays.FormattingEnabled = True
        Me.cmbDays.IntegralHeight = False
        Me.cmbDays.Location = New System.Drawing.Point(197, 65)
        Me.cmbDays.Name = "cmbDays"
        Me.cmbDays.Size = New System.Drawing.Size(47, 21)
        Me.cmbDays.TabIndex = 71
        Me.cmbDays.Text = "1000"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label20.Location = New System.Drawing.Point(350, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "Seconds"
        '
        'picAuthorOverwrite
        '
        Me.picAuthorOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picAuthorOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picAuthorOverwrite.Location = New System.Drawing.Point(11, 114)
        Me.picAuthorOverwrite.Name = "picAuthorOverwrite"
        Me.picAuthorOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picAuthorOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthorOverwrite.TabIndex = 0
        Me.picAuthorOverwrite.TabStop = False
        '
        'cmbHours
        '
        Me.cmbHours.DropDownHeight = 262
        Me.cmbHours.DropDownWidth = 40
        Me.cmbHours.FormattingEnabled = True
        Me.cmbHours.IntegralHeight = False
        Me.cmbHours.Location = New System.Drawing.Point(254, 65)
        Me.cmbHours.Name = "cmbHours"
        Me.cmbHours.Size = New System.Drawing.Size(40, 21)
        Me.cmbHours.TabIndex = 75
        '
        'txAuthor
        '
        Me.txAuthor.BackColor = System.Drawing.Color.White
        Me.txAuthor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txAuthor.Location = New System.Drawing.Point(171, 117)
        Me.txAuthor.Name = "txAuthor"
        Me.txAuthor.Size = New System.Drawing.Size(204, 15)
        Me.txAuthor.TabIndex = 10
        '
        'cmbSeconds
        '
        Me.cmbSeconds.DropDownHeight = 262
        Me.cmbSeconds.FormattingEnabled = True
        Me.cmbSeconds.IntegralHeight = False
        Me.cmbSeconds.Location = New System.Drawing.Point(354, 65)
        Me.cmbSeconds.Name = "cmbSeconds"
        Me.cmbSeconds.Size = New System.Drawing.Size(40, 21)
        Me.cmbSeconds.TabIndex = 79
        '
        'lbAuthorOverwrite
        '
        Me.lbAuthorOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthorOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbAuthorOverwrite.Location = New System.Drawing.Point(30, 116)
        Me.lbAuthorOverwrite.Name = "lbAuthorOverwrite"
        Me.lbAuthorOverwrite.Size = New System.Drawing.Size(135, 15)
        Me.lbAuthorOverwrite.TabIndex = 6
        Me.lbAuthorOverwrite.Text = "Overwrite Current With:"
        Me.lbAuthorOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label21.Location = New System.Drawing.Point(249, 47)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Hours"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(9, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "PHOTO TAKEN DATE"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label22.Location = New System.Drawing.Point(299, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "Minutes"
        '
        'cmbMinutes
        '
        Me.cmbMinutes.DropDownHeight = 262
        Me.cmbMinutes.DropDownWidth = 40
        Me.cmbMinutes.FormattingEnabled = True
        Me.cmbMinutes.IntegralHeight = False
        Me.cmbMinutes.Location = New System.Drawing.Point(304, 65)
        Me.cmbMinutes.Name = "cmbMinutes"
        Me.cmbMinutes.Size = New System.Drawing.Size(40, 21)
        Me.cmbMinutes.TabIndex = 77
        '
        'lbOffSetTD
        '
        Me.lbOffSetTD.BackColor = System.Drawing.Color.Transparent
        Me.lbOffSetTD.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOffSetTD.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbOffSetTD.Location = New System.Drawing.Point(31, 46)
        Me.lbOffSetTD.Name = "lbOffSetTD"
        Me.lbOffSetTD.Size = New System.Drawing.Size(144, 45)
        Me.lbOffSetTD.TabIndex = 28
        Me.lbOffSetTD.Text = "Adjust Taken Date By:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Select negative numbers to s" &
    "ubtract values)"
        '
        'lbUseFDateAsTD
        '
        Me.lbUseFDateAsTD.BackColor = System.Drawing.Color.Transparent
        Me.lbUseFDateAsTD.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseFDateAsTD.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseFDateAsTD.Location = New System.Drawing.Point(163, 23)
        Me.lbUseFDateAsTD.Name = "lbUseFDateAsTD"
        Me.lbUseFDateAsTD.Size = New System.Drawing.Size(234, 15)
        Me.lbUseFDateAsTD.TabIndex = 27
        Me.lbUseFDateAsTD.Text = "Use File Date (Last Modified or Created)"
        '
        'picUseFDateAsTD
        '
        Me.picUseFDateAsTD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseFDateAsTD.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picUseFDateAsTD.Location = New System.Drawing.Point(144, 21)
        Me.picUseFDateAsTD.Name = "picUseFDateAsTD"
        Me.picUseFDateAsTD.Size = New System.Drawing.Size(18, 18)
        Me.picUseFDateAsTD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseFDateAsTD.TabIndex = 25
        Me.picUseFDateAsTD.TabStop = False
        '
        'picOffsetTDate
        '
        Me.picOffsetTDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOffsetTDate.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picOffsetTDate.Location = New System.Drawing.Point(12, 46)
        Me.picOffsetTDate.Name = "picOffsetTDate"
        Me.picOffsetTDate.Size = New System.Drawing.Size(18, 18)
        Me.picOffsetTDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOffsetTDate.TabIndex = 26
        Me.picOffsetTDate.TabStop = False
        '
        'txDescription
        '
        Me.txDescription.BackColor = System.Drawing.Color.White
        Me.txDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txDescription.Location = New System.Drawing.Point(15, 236)
        Me.txDescription.Multiline = True
        Me.txDescription.Name = "txDescription"
        Me.txDescription.Size = New System.Drawing.Size(379, 27)
        Me.txDescription.TabIndex = 10
        '
        'picProcessChecked
        '
        Me.picProcessChecked.BackColor = System.Drawing.Color.Transparent
        Me.picProcessChecked.Image = Global.picManager.My.Resources.Resources.processButton_Disabled
        Me.picProcessChecked.Location = New System.Drawing.Point(493, 671)
        Me.picProcessChecked.Name = "picProcessChecked"
        Me.picProcessChecked.Size = New System.Drawing.Size(150, 25)
        Me.picProcessChecked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picProcessChecked.TabIndex = 10
        Me.picProcessChecked.TabStop = False
        '
        'panProcPanel01
        '
        Me.panProcPanel01.BackColor = System.Drawing.Color.Transparent
        Me.panProcPanel01.BackgroundImage = CType(resources.GetObject("panProcPanel01.BackgroundImage"), System.Drawing.Image)
        Me.panProcPanel01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panProcPanel01.Controls.Add(Me.picHelpFixRotation)
        Me.panProcPanel01.Controls.Add(Me.picHelpProcExten)
        Me.panProcPanel01.Controls.Add(Me.picFixRotation)
        Me.panProcPanel01.Controls.Add(Me.picFilterByDate)
        Me.panProcPanel01.Controls.Add(Me.lbFixRotation)
        Me.panProcPanel01.Controls.Add(Me.picReducePicSize)
        Me.panProcPanel01.Controls.Add(Me.lbFilterByDate)
        Me.panProcPanel01.Controls.Add(Me.Label7)
        Me.panProcPanel01.Controls.Add(Me.lbReducePicSize)
        Me.panProcPanel01.Controls.Add(Me.lstProcExt)
        Me.panProcPanel01.Controls.Add(Me.lbMaxLongEdge)
        Me.panProcPanel01.Controls.Add(Me.txMaxPicWidth)
        Me.panProcPanel01.Controls.Add(Me.lbUseFileDate)
        Me.panProcPanel01.Controls.Add(Me.lbUseTakenDate)
        Me.panProcPanel01.Controls.Add(Me.picTargetRoot)
        Me.panProcPanel01.Controls.Add(Me.lbEndDate)
        Me.panProcPanel01.Controls.Add(Me.lbTargetRoot)
        Me.panProcPanel01.Controls.Add(Me.lbStartDate)
        Me.panProcPanel01.Controls.Add(Me.txTargetRoot)
        Me.panProcPanel01.Controls.Add(Me.txEndDate)
        Me.panProcPanel01.Controls.Add(Me.picUseFileDate)
        Me.panProcPanel01.Controls.Add(Me.txStartDate)
        Me.panProcPanel01.Controls.Add(Me.picUseTakenDate)
        Me.panProcPanel01.Controls.Add(Me.dtpickEndDate)
        Me.panProcPanel01.Controls.Add(Me.dtpickStartDate)
        Me.panProcPanel01.Location = New System.Drawing.Point(487, 372)
        Me.panProcPanel01.Name = "panProcPanel01"
        Me.panProcPanel01.Size = New System.Drawing.Size(417, 300)
        Me.panProcPanel01.TabIndex = 7
        '
        'picHelpFixRotation
        '
        Me.picHelpFixRotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpFixRotation.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpFixRotation.Location = New System.Drawing.Point(152, 197)
        Me.picHelpFixRotation.Name = "picHelpFixRotation"
        Me.picHelpFixRotation.Size = New System.Drawing.Size(19, 19)
        Me.picHelpFixRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpFixRotation.TabIndex = 126
        Me.picHelpFixRotation.TabStop = False
        '
        'picHelpProcExten
        '
        Me.picHelpProcExten.BackColor = System.Drawing.Color.Silver
        Me.picHelpProcExten.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpProcExten.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpProcExten.Location = New System.Drawing.Point(180, 162)
        Me.picHelpProcExten.Name = "picHelpProcExten"
        Me.picHelpProcExten.Size = New System.Drawing.Size(19, 19)
        Me.picHelpProcExten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpProcExten.TabIndex = 125
        Me.picHelpProcExten.TabStop = False
        '
        'picFixRotation
        '
        Me.picFixRotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFixRotation.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picFixRotation.Location = New System.Drawing.Point(12, 198)
        Me.picFixRotation.Name = "picFixRotation"
        Me.picFixRotation.Size = New System.Drawing.Size(18, 18)
        Me.picFixRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFixRotation.TabIndex = 0
        Me.picFixRotation.TabStop = False
        '
        'picFilterByDate
        '
        Me.picFilterByDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFilterByDate.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picFilterByDate.Location = New System.Drawing.Point(215, 70)
        Me.picFilterByDate.Name = "picFilterByDate"
        Me.picFilterByDate.Size = New System.Drawing.Size(18, 18)
        Me.picFilterByDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFilterByDate.TabIndex = 0
        Me.picFilterByDate.TabStop = False
        '
        'lbFixRotation
        '
        Me.lbFixRotation.BackColor = System.Drawing.Color.Transparent
        Me.lbFixRotation.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFixRotation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbFixRotation.Location = New System.Drawing.Point(31, 200)
        Me.lbFixRotation.Name = "lbFixRotation"
        Me.lbFixRotation.Size = New System.Drawing.Size(115, 15)
        Me.lbFixRotation.TabIndex = 6
        Me.lbFixRotation.Text = "Fix Image Rotation"
        Me.lbFixRotation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picReducePicSize
        '
        Me.picReducePicSize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picReducePicSize.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picReducePicSize.Location = New System.Drawing.Point(12, 234)
        Me.picReducePicSize.Name = "picReducePicSize"
        Me.picReducePicSize.Size = New System.Drawing.Size(18, 18)
        Me.picReducePicSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picReducePicSize.TabIndex = 0
        Me.picReducePicSize.TabStop = False
        '
        'lbFilterByDate
        '
        Me.lbFilterByDate.BackColor = System.Drawing.Color.Transparent
        Me.lbFilterByDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFilterByDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbFilterByDate.Location = New System.Drawing.Point(234, 72)
        Me.lbFilterByDate.Name = "lbFilterByDate"
        Me.lbFilterByDate.Size = New System.Drawing.Size(125, 15)
        Me.lbFilterByDate.TabIndex = 6
        Me.lbFilterByDate.Text = "Filter Pictures by Date"
        Me.lbFilterByDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(11, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 13)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "IMAGE PROCESSING OPTIONS"
        '
        'lbReducePicSize
        '
        Me.lbReducePicSize.BackColor = System.Drawing.Color.Transparent
        Me.lbReducePicSize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReducePicSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbReducePicSize.Location = New System.Drawing.Point(31, 236)
        Me.lbReducePicSize.Name = "lbReducePicSize"
        Me.lbReducePicSize.Size = New System.Drawing.Size(340, 15)
        Me.lbReducePicSize.TabIndex = 6
        Me.lbReducePicSize.Text = "Reduce Picture Size (Specify the Maximum Long Edge Length)"
        Me.lbReducePicSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstProcExt
        '
        Me.lstProcExt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstProcExt.CheckBoxes = True
        Me.lstProcExt.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdProdInclude, Me.hdProcExt})
        Me.lstProcExt.FullRowSelect = True
        Me.lstProcExt.Location = New System.Drawing.Point(15, 72)
        Me.lstProcExt.Name = "lstProcExt"
        Me.lstProcExt.OwnerDraw = True
        Me.lstProcExt.Size = New System.Drawing.Size(188, 112)
        Me.lstProcExt.TabIndex = 0
        Me.lstProcExt.UseCompatibleStateImageBehavior = False
        Me.lstProcExt.View = System.Windows.Forms.View.Details
        '
        'hdProdInclude
        '
        Me.hdProdInclude.Text = "PROCESS"
        Me.hdProdInclude.Width = 61
        '
        'hdProcExt
        '
        Me.hdProcExt.Text = "EXTENSION"
        Me.hdProcExt.Width = 127
        '
        'lbMaxLongEdge
        '
        Me.lbMaxLongEdge.AutoSize = True
        Me.lbMaxLongEdge.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaxLongEdge.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbMaxLongEdge.Location = New System.Drawing.Point(7, 261)
        Me.lbMaxLongEdge.Name = "lbMaxLongEdge"
        Me.lbMaxLongEdge.Size = New System.Drawing.Size(250, 15)
        Me.lbMaxLongEdge.TabIndex = 99
        Me.lbMaxLongEdge.Text = "Maximum Picture Long Edge Length in Pixels:"
        '
        'txMaxPicWidth
        '
        Me.txMaxPicWidth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txMaxPicWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txMaxPicWidth.ContextMenuStrip = Nothing
        Me.txMaxPicWidth.Location = New System.Drawing.Point(280, 261)
        Me.txMaxPicWidth.Name = "txMaxPicWidth"
        Me.txMaxPicWidth.Size = New System.Drawing.Size(121, 15)
        Me.txMaxPicWidth.TabIndex = 20
        Me.txMaxPicWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbUseFileDate
        '
        Me.lbUseFileDate.BackColor = System.Drawing.Color.Transparent
        Me.lbUseFileDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseFileDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseFileDate.Location = New System.Drawing.Point(234, 133)
        Me.lbUseFileDate.Name = "lbUseFileDate"
        Me.lbUseFileDate.Size = New System.Drawing.Size(150, 15)
        Me.lbUseFileDate.TabIndex = 24
        Me.lbUseFileDate.Text = "Use File Creation Date "
        '
        'lbUseTakenDate
        '
        Me.lbUseTakenDate.BackColor = System.Drawing.Color.Transparent
        Me.lbUseTakenDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseTakenDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseTakenDate.Location = New System.Drawing.Point(234, 96)
        Me.lbUseTakenDate.Name = "lbUseTakenDate"
        Me.lbUseTakenDate.Size = New System.Drawing.Size(150, 30)
        Me.lbUseTakenDate.TabIndex = 23
        Me.lbUseTakenDate.Text = "Use Picture Taken Date " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(image EXIF data)."
        '
        'picTargetRoot
        '
        Me.picTargetRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTargetRoot.Image = CType(resources.GetObject("picTargetRoot.Image"), System.Drawing.Image)
        Me.picTargetRoot.Location = New System.Drawing.Point(382, 17)
        Me.picTargetRoot.Name = "picTargetRoot"
        Me.picTargetRoot.Size = New System.Drawing.Size(30, 30)
        Me.picTargetRoot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTargetRoot.TabIndex = 7
        Me.picTargetRoot.TabStop = False
        '
        'lbEndDate
        '
        Me.lbEndDate.AutoSize = True
        Me.lbEndDate.BackColor = System.Drawing.Color.Transparent
        Me.lbEndDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbEndDate.Location = New System.Drawing.Point(212, 191)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(57, 13)
        Me.lbEndDate.TabIndex = 22
        Me.lbEndDate.Text = "End Date:"
        '
        'lbTargetRoot
        '
        Me.lbTargetRoot.AutoSize = True
        Me.lbTargetRoot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTargetRoot.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbTargetRoot.Location = New System.Drawing.Point(1, 4)
        Me.lbTargetRoot.Name = "lbTargetRoot"
        Me.lbTargetRoot.Size = New System.Drawing.Size(208, 15)
        Me.lbTargetRoot.TabIndex = 6
        Me.lbTargetRoot.Text = "Select Root Folder For Processed Files:"
        '
        'lbStartDate
        '
        Me.lbStartDate.AutoSize = True
        Me.lbStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lbStartDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbStartDate.Location = New System.Drawing.Point(212, 159)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(61, 13)
        Me.lbStartDate.TabIndex = 21
        Me.lbStartDate.Text = "Start Date:"
        '
        'txTargetRoot
        '
        Me.txTargetRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txTargetRoot.BackColor = System.Drawing.Color.White
        Me.txTargetRoot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTargetRoot.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTargetRoot.ForeColor = System.Drawing.Color.SlateGray
        Me.txTargetRoot.Location = New System.Drawing.Point(9, 24)
        Me.txTargetRoot.Name = "txTargetRoot"
        Me.txTargetRoot.ReadOnly = True
        Me.txTargetRoot.Size = New System.Drawing.Size(360, 16)
        Me.txTargetRoot.TabIndex = 1
        Me.txTargetRoot.Text = "[ Please select a Target Folder ]"
        '
        'txEndDate
        '
        Me.txEndDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txEndDate.BackColor = System.Drawing.Color.White
        Me.txEndDate.ContextMenuStrip = Me.mnuDRangeContext
        Me.txEndDate.Location = New System.Drawing.Point(279, 188)
        Me.txEndDate.Name = "txEndDate"
        Me.txEndDate.ReadOnly = True
        Me.txEndDate.Size = New System.Drawing.Size(94, 22)
        Me.txEndDate.TabIndex = 20
        '
        'picUseFileDate
        '
        Me.picUseFileDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseFileDate.Image = Global.picManager.My.Resources.Resources.optButtonDisabled
        Me.picUseFileDate.Location = New System.Drawing.Point(215, 131)
        Me.picUseFileDate.Name = "picUseFileDate"
        Me.picUseFileDate.Size = New System.Drawing.Size(18, 18)
        Me.picUseFileDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseFileDate.TabIndex = 4
        Me.picUseFileDate.TabStop = False
        '
        'txStartDate
        '
        Me.txStartDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txStartDate.BackColor = System.Drawing.Color.White
        Me.txStartDate.ContextMenuStrip = Me.mnuDRangeContext
        Me.txStartDate.Location = New System.Drawing.Point(279, 156)
        Me.txStartDate.Name = "txStartDate"
        Me.txStartDate.ReadOnly = True
        Me.txStartDate.Size = New System.Drawing.Size(94, 22)
        Me.txStartDate.TabIndex = 19
        '
        'picUseTakenDate
        '
        Me.picUseTakenDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseTakenDate.Image = Global.picManager.My.Resources.Resources.optButtonDisabled
        Me.picUseTakenDate.Location = New System.Drawing.Point(215, 96)
        Me.picUseTakenDate.Name = "picUseTakenDate"
        Me.picUseTakenDate.Size = New System.Drawing.Size(18, 18)
        Me.picUseTakenDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseTakenDate.TabIndex = 3
        Me.picUseTakenDate.TabStop = False
        '
        'dtpickEndDate
        '
        Me.dtpickEndDate.ContextMenuStrip = Me.mnuDRangeContext
        Me.dtpickEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpickEndDate.Location = New System.Drawing.Point(279, 188)
        Me.dtpickEndDate.Name = "dtpickEndDate"
        Me.dtpickEndDate.Size = New System.Drawing.Size(124, 22)
        Me.dtpickEndDate.TabIndex = 18
        Me.dtpickEndDate.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'dtpickStartDate
        '
        Me.dtpickStartDate.ContextMenuStrip = Me.mnuDRangeContext
        Me.dtpickStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpickStartDate.Location = New System.Drawing.Point(279, 156)
        Me.dtpickStartDate.Name = "dtpickStartDate"
        Me.dtpickStartDate.Size = New System.Drawing.Size(123, 22)
        Me.dtpickStartDate.TabIndex = 17
        Me.dtpickStartDate.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'ctmnuFile
        '
        Me.ctmnuFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartOverToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ctmnuFile.Name = "ctmnuFile"
        Me.ctmnuFile.Size = New System.Drawing.Size(127, 48)
        '
        'StartOverToolStripMenuItem
        '
        Me.StartOverToolStripMenuItem.Image = Global.picManager.My.Resources.Resources.menuRefresh20
        Me.StartOverToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StartOverToolStripMenuItem.Name = "StartOverToolStripMenuItem"
        Me.StartOverToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.StartOverToolStripMenuItem.Text = "Start Over"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.picManager.My.Resources.Resources.menuTurnOff20
        Me.ExitToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ttipPhManager
        '
        Me.ttipPhManager.AutoPopDelay = 5000
        Me.ttipPhManager.InitialDelay = 300
        Me.ttipPhManager.ReshowDelay = 100
        '
        'lbShowPhoto
        '
        Me.lbShowPhoto.AutoSize = True
        Me.lbShowPhoto.BackColor = System.Drawing.Color.Transparent
        Me.lbShowPhoto.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShowPhoto.ForeColor = System.Drawing.Color.LightGray
        Me.lbShowPhoto.Location = New System.Drawing.Point(371, 145)
        Me.lbShowPhoto.Margin = New System.Windows.Forms.Padding(0)
        Me.lbShowPhoto.Name = "lbShowPhoto"
        Me.lbShowPhoto.Size = New System.Drawing.Size(71, 13)
        Me.lbShowPhoto.TabIndex = 6
        Me.lbShowPhoto.Text = "Show Picture"
        Me.lbShowPhoto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picSubFoldersCheck
        '
        Me.picSubFoldersCheck.BackColor = System.Drawing.Color.Transparent
        Me.picSubFoldersCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSubFoldersCheck.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picSubFoldersCheck.Location = New System.Drawing.Point(291, 45)
        Me.picSubFoldersCheck.Name = "picSubFoldersCheck"
        Me.picSubFoldersCheck.Size = New System.Drawing.Size(18, 18)
        Me.picSubFoldersCheck.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSubFoldersCheck.TabIndex = 0
        Me.picSubFoldersCheck.TabStop = False
        '
        'picSrchOptions
        '
        Me.picSrchOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSrchOptions.BackColor = System.Drawing.Color.Transparent
        Me.picSrchOptions.Image = Global.picManager.My.Resources.Resources.btnSettings30
        Me.picSrchOptions.Location = New System.Drawing.Point(449, 105)
        Me.picSrchOptions.Name = "picSrchOptions"
        Me.picSrchOptions.Size = New System.Drawing.Size(28, 28)
        Me.picSrchOptions.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSrchOptions.TabIndex = 1
        Me.picSrchOptions.TabStop = False
        '
        'panSTabProcOpt02
        '
        Me.panSTabProcOpt02.BackColor = System.Drawing.Color.Transparent
        Me.panSTabProcOpt02.BackgroundImage = Global.picManager.My.Resources.Resources.stubNoSelect02
        Me.panSTabProcOpt02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panSTabProcOpt02.Controls.Add(Me.lbStab02)
        Me.panSTabProcOpt02.Location = New System.Drawing.Point(597, 348)
        Me.panSTabProcOpt02.Name = "panSTabProcOpt02"
        Me.panSTabProcOpt02.Size = New System.Drawing.Size(104, 24)
        Me.panSTabProcOpt02.TabIndex = 96
        '
        'lbStab02
        '
        Me.lbStab02.BackColor = System.Drawing.Color.Transparent
        Me.lbStab02.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStab02.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStab02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbStab02.Location = New System.Drawing.Point(0, 0)
        Me.lbStab02.Margin = New System.Windows.Forms.Padding(0)
        Me.lbStab02.Name = "lbStab02"
        Me.lbStab02.Size = New System.Drawing.Size(104, 24)
        Me.lbStab02.TabIndex = 1
        Me.lbStab02.Text = "EXIF OPTIONS"
        Me.lbStab02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picShowPhoto
        '
        Me.picShowPhoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picShowPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picShowPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picShowPhoto.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picShowPhoto.Location = New System.Drawing.Point(354, 144)
        Me.picShowPhoto.Name = "picShowPhoto"
        Me.picShowPhoto.Size = New System.Drawing.Size(16, 16)
        Me.picShowPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShowPhoto.TabIndex = 0
        Me.picShowPhoto.TabStop = False
        '
        'picRefreshSearch
        '
        Me.picRefreshSearch.BackColor = System.Drawing.Color.Transparent
        Me.picRefreshSearch.Image = Global.picManager.My.Resources.Resources.btnRefreshGrey30
        Me.picRefreshSearch.Location = New System.Drawing.Point(449, 222)
        Me.picRefreshSearch.Name = "picRefreshSearch"
        Me.picRefreshSearch.Size = New System.Drawing.Size(30, 30)
        Me.picRefreshSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRefreshSearch.TabIndex = 97
        Me.picRefreshSearch.TabStop = False
        '
        'picMenu
        '
        Me.picMenu.BackColor = System.Drawing.Color.Transparent
        Me.picMenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMenu.Image = Global.picManager.My.Resources.Resources.phManagerIcon256
        Me.picMenu.Location = New System.Drawing.Point(5, 5)
        Me.picMenu.Name = "picMenu"
        Me.picMenu.Size = New System.Drawing.Size(28, 28)
        Me.picMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMenu.TabIndex = 101
        Me.picMenu.TabStop = False
        '
        'panPhotoArea
        '
        Me.panPhotoArea.BackColor = System.Drawing.Color.Transparent
        Me.panPhotoArea.BackgroundImage = Global.picManager.My.Resources.Resources.picPanel_L
        Me.panPhotoArea.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panPhotoArea.Controls.Add(Me.picPhoto)
        Me.panPhotoArea.Controls.Add(Me.picMoreInfo)
        Me.panPhotoArea.Controls.Add(Me.lbPicInfo)
        Me.panPhotoArea.Controls.Add(Me.panImageToolsVertical)
        Me.panPhotoArea.Controls.Add(Me.lbPicTitle)
        Me.panPhotoArea.Location = New System.Drawing.Point(487, 43)
        Me.panPhotoArea.Name = "panPhotoArea"
        Me.panPhotoArea.Size = New System.Drawing.Size(420, 300)
        Me.panPhotoArea.TabIndex = 100
        '
        'picPhoto
        '
        Me.picPhoto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picPhoto.BackgroundImage = Global.picManager.My.Resources.Resources.NoImage
        Me.picPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picPhoto.Location = New System.Drawing.Point(5, 4)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(354, 220)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        '
        'picMoreInfo
        '
        Me.picMoreInfo.BackColor = System.Drawing.Color.Transparent
        Me.picMoreInfo.Enabled = False
        Me.picMoreInfo.Image = Global.picManager.My.Resources.Resources.moreInfo28_Disabled
        Me.picMoreInfo.Location = New System.Drawing.Point(387, 266)
        Me.picMoreInfo.Name = "picMoreInfo"
        Me.picMoreInfo.Size = New System.Drawing.Size(24, 24)
        Me.picMoreInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMoreInfo.TabIndex = 116
        Me.picMoreInfo.TabStop = False
        '
        'lbPicInfo
        '
        Me.lbPicInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbPicInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbPicInfo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbPicInfo.Location = New System.Drawing.Point(1, 260)
        Me.lbPicInfo.Name = "lbPicInfo"
        Me.lbPicInfo.Size = New System.Drawing.Size(372, 30)
        Me.lbPicInfo.TabIndex = 114
        Me.lbPicInfo.Text = "Author: John Sample | Camera/Lens: Nikon CoolPix asomasdifj/some lens " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Da" &
    "te: 12/31/2013 | Size: 7000 x 5000 | Shutter Speed: Aperture: | ISO: "
        '
        'panImageToolsVertical
        '
        Me.panImageToolsVertical.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panImageToolsVertical.Controls.Add(Me.picDelete)
        Me.panImageToolsVertical.Controls.Add(Me.picDateTaken)
        Me.panImageToolsVertical.Controls.Add(Me.picRotateLeft)
        Me.panImageToolsVertical.Controls.Add(Me.picRotateRight)
        Me.panImageToolsVertical.Controls.Add(Me.picAuthor)
        Me.panImageToolsVertical.Controls.Add(Me.picWatermark)
        Me.panImageToolsVertical.Controls.Add(Me.picTitle)
        Me.panImageToolsVertical.Location = New System.Drawing.Point(370, 0)
        Me.panImageToolsVertical.Name = "panImageToolsVertical"
        Me.panImageToolsVertical.Size = New System.Drawing.Size(41, 257)
        Me.panImageToolsVertical.TabIndex = 95
        '
        'picDelete
        '
        Me.picDelete.BackColor = System.Drawing.Color.Transparent
        Me.picDelete.Enabled = False
        Me.picDelete.Image = Global.picManager.My.Resources.Resources.btnTrash30_Disabled
        Me.picDelete.Location = New System.Drawing.Point(3, 219)
        Me.picDelete.Name = "picDelete"
        Me.picDelete.Size = New System.Drawing.Size(30, 30)
        Me.picDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDelete.TabIndex = 22
        Me.picDelete.TabStop = False
        '
        'picDateTaken
        '
        Me.picDateTaken.BackColor = System.Drawing.Color.Transparent
        Me.picDateTaken.Enabled = False
        Me.picDateTaken.Image = Global.picManager.My.Resources.Resources.bntPicDate30
        Me.picDateTaken.Location = New System.Drawing.Point(3, 75)
        Me.picDateTaken.Name = "picDateTaken"
        Me.picDateTaken.Size = New System.Drawing.Size(30, 30)
        Me.picDateTaken.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDateTaken.TabIndex = 21
        Me.picDateTaken.TabStop = False
        '
        'picRotateLeft
        '
        Me.picRotateLeft.BackColor = System.Drawing.Color.Transparent
        Me.picRotateLeft.Enabled = False
        Me.picRotateLeft.Image = Global.picManager.My.Resources.Resources.bntRotateLeft30
        Me.picRotateLeft.Location = New System.Drawing.Point(3, 3)
        Me.picRotateLeft.Name = "picRotateLeft"
        Me.picRotateLeft.Size = New System.Drawing.Size(30, 30)
        Me.picRotateLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateLeft.TabIndex = 20
        Me.picRotateLeft.TabStop = False
        '
        'picRotateRight
        '
        Me.picRotateRight.BackColor = System.Drawing.Color.Transparent
        Me.picRotateRight.Enabled = False
        Me.picRotateRight.Image = Global.picManager.My.Resources.Resources.bntRotateRight30
        Me.picRotateRight.Location = New System.Drawing.Point(3, 39)
        Me.picRotateRight.Name = "picRotateRight"
        Me.picRotateRight.Size = New System.Drawing.Size(30, 30)
        Me.picRotateRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateRight.TabIndex = 19
        Me.picRotateRight.TabStop = False
        '
        'picAuthor
        '
        Me.picAuthor.BackColor = System.Drawing.Color.Transparent
        Me.picAuthor.Enabled = False
        Me.picAuthor.Image = Global.picManager.My.Resources.Resources.btnAuthor30_Disabled
        Me.picAuthor.Location = New System.Drawing.Point(3, 111)
        Me.picAuthor.Name = "picAuthor"
        Me.picAuthor.Size = New System.Drawing.Size(30, 30)
        Me.picAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthor.TabIndex = 14
        Me.picAuthor.TabStop = False
        '
        'picWatermark
        '
        Me.picWatermark.BackColor = System.Drawing.Color.Transparent
        Me.picWatermark.Enabled = False
        Me.picWatermark.Image = Global.picManager.My.Resources.Resources.bntWatermark30
        Me.picWatermark.Location = New System.Drawing.Point(3, 183)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.Size = New System.Drawing.Size(30, 30)
        Me.picWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWatermark.TabIndex = 18
        Me.picWatermark.TabStop = False
        '
        'picTitle
        '
        Me.picTitle.BackColor = System.Drawing.Color.Transparent
        Me.picTitle.Enabled = False
        Me.picTitle.Image = Global.picManager.My.Resources.Resources.btnTitle30_Disabled
        Me.picTitle.Location = New System.Drawing.Point(3, 147)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(30, 30)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitle.TabIndex = 17
        Me.picTitle.TabStop = False
        '
        'lbPicTitle
        '
        Me.lbPicTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbPicTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbPicTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbPicTitle.Location = New System.Drawing.Point(1, 238)
        Me.lbPicTitle.Name = "lbPicTitle"
        Me.lbPicTitle.Size = New System.Drawing.Size(366, 15)
        Me.lbPicTitle.TabIndex = 115
        Me.lbPicTitle.Text = "TITLE: Some Sample title that is not loo long but not that short"
        Me.lbPicTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picGridView
        '
        Me.picGridView.BackColor = System.Drawing.Color.Transparent
        Me.picGridView.Enabled = False
        Me.picGridView.Image = Global.picManager.My.Resources.Resources.btnGrid30
        Me.picGridView.Location = New System.Drawing.Point(449, 258)
        Me.picGridView.Name = "picGridView"
        Me.picGridView.Size = New System.Drawing.Size(30, 30)
        Me.picGridView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGridView.TabIndex = 9
        Me.picGridView.TabStop = False
        '
        'picGeoLocation
        '
        Me.picGeoLocation.BackColor = System.Drawing.Color.Transparent
        Me.picGeoLocation.Enabled = False
        Me.picGeoLocation.Image = Global.picManager.My.Resources.Resources.brnGeoNoData30
        Me.picGeoLocation.Location = New System.Drawing.Point(449, 473)
        Me.picGeoLocation.Name = "picGeoLocation"
        Me.picGeoLocation.Size = New System.Drawing.Size(30, 30)
        Me.picGeoLocation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGeoLocation.TabIndex = 12
        Me.picGeoLocation.TabStop = False
        '
        'picSlideshow
        '
        Me.picSlideshow.BackColor = System.Drawing.Color.Transparent
        Me.picSlideshow.Image = Global.picManager.My.Resources.Resources.btnSlideshow30
        Me.picSlideshow.Location = New System.Drawing.Point(449, 675)
        Me.picSlideshow.Name = "picSlideshow"
        Me.picSlideshow.Size = New System.Drawing.Size(28, 28)
        Me.picSlideshow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSlideshow.TabIndex = 11
        Me.picSlideshow.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = Global.picManager.My.Resources.Resources.StopHand_INACTIVE
        Me.picCancel.Location = New System.Drawing.Point(448, 144)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 7
        Me.picCancel.TabStop = False
        '
        'picSourceSelect
        '
        Me.picSourceSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSourceSelect.BackColor = System.Drawing.Color.Transparent
        Me.picSourceSelect.Image = CType(resources.GetObject("picSourceSelect.Image"), System.Drawing.Image)
        Me.picSourceSelect.Location = New System.Drawing.Point(449, 186)
        Me.picSourceSelect.Name = "picSourceSelect"
        Me.picSourceSelect.Size = New System.Drawing.Size(30, 30)
        Me.picSourceSelect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSourceSelect.TabIndex = 6
        Me.picSourceSelect.TabStop = False
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Transparent
        Me.picFullScreen.Enabled = False
        Me.picFullScreen.Image = Global.picManager.My.Resources.Resources.bntFullScreen30
        Me.picFullScreen.Location = New System.Drawing.Point(449, 294)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(30, 30)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 9
        Me.picFullScreen.TabStop = False
        '
        'panSTabProcOpt03
        '
        Me.panSTabProcOpt03.BackColor = System.Drawing.Color.Transparent
        Me.panSTabProcOpt03.BackgroundImage = Global.picManager.My.Resources.Resources.stubNoSelect02
        Me.panSTabProcOpt03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panSTabProcOpt03.Controls.Add(Me.lbStab03)
        Me.panSTabProcOpt03.Location = New System.Drawing.Point(705, 348)
        Me.panSTabProcOpt03.Name = "panSTabProcOpt03"
        Me.panSTabProcOpt03.Size = New System.Drawing.Size(104, 24)
        Me.panSTabProcOpt03.TabIndex = 99
        '
        'lbStab03
        '
        Me.lbStab03.BackColor = System.Drawing.Color.Transparent
        Me.lbStab03.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStab03.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStab03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbStab03.Location = New System.Drawing.Point(0, 0)
        Me.lbStab03.Margin = New System.Windows.Forms.Padding(0)
        Me.lbStab03.Name = "lbStab03"
        Me.lbStab03.Size = New System.Drawing.Size(104, 24)
        Me.lbStab03.TabIndex = 1
        Me.lbStab03.Text = "WATERMARK"
        Me.lbStab03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picDefaults
        '
        Me.picDefaults.BackColor = System.Drawing.Color.Transparent
        Me.picDefaults.Image = Global.picManager.My.Resources.Resources.btnDefaults30
        Me.picDefaults.Location = New System.Drawing.Point(449, 509)
        Me.picDefaults.Name = "picDefaults"
        Me.picDefaults.Size = New System.Drawing.Size(30, 30)
        Me.picDefaults.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDefaults.TabIndex = 10
        Me.picDefaults.TabStop = False
        '
        'picExifInfo
        '
        Me.picExifInfo.BackColor = System.Drawing.Color.Transparent
        Me.picExifInfo.Enabled = False
        Me.picExifInfo.Image = CType(resources.GetObject("picExifInfo.Image"), System.Drawing.Image)
        Me.picExifInfo.Location = New System.Drawing.Point(449, 330)
        Me.picExifInfo.Name = "picExifInfo"
        Me.picExifInfo.Size = New System.Drawing.Size(30, 30)
        Me.picExifInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExifInfo.TabIndex = 8
        Me.picExifInfo.TabStop = False
        '
        'sbarStripPhManager
        '
        Me.sbarStripPhManager.AutoSize = False
        Me.sbarStripPhManager.BackgroundImage = Global.picManager.My.Resources.Resources.BlackGlossy40
        Me.sbarStripPhManager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripPhManager.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbarStripPhManager.GripMargin = New System.Windows.Forms.Padding(0)
        Me.sbarStripPhManager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarWait, Me.sbarStatus, Me.sbarExMsg, Me.sbarSpring, Me.sbarClock, Me.sbarStats})
        Me.sbarStripPhManager.Location = New System.Drawing.Point(0, 722)
        Me.sbarStripPhManager.Name = "sbarStripPhManager"
        Me.sbarStripPhManager.Size = New System.Drawing.Size(912, 20)
        Me.sbarStripPhManager.TabIndex = 87
        Me.sbarStripPhManager.Text = "Photo Manager Status Strip"
        '
        'picHelp
        '
        Me.picHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picHelp.BackColor = System.Drawing.Color.Transparent
        Me.picHelp.Image = Global.picManager.My.Resources.Resources.HelpRound50
        Me.picHelp.Location = New System.Drawing.Point(781, 3)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(29, 29)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelp.TabIndex = 86
        Me.picHelp.TabStop = False
        '
        'picMinimize
        '
        Me.picMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMinimize.BackColor = System.Drawing.Color.Transparent
        Me.picMinimize.Image = Global.picManager.My.Resources.Resources.MinimizeSquare50
        Me.picMinimize.Location = New System.Drawing.Point(849, 8)
        Me.picMinimize.Name = "picMinimize"
        Me.picMinimize.Size = New System.Drawing.Size(23, 23)
        Me.picMinimize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMinimize.TabIndex = 85
        Me.picMinimize.TabStop = False
        '
        'picAbout
        '
        Me.picAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAbout.BackColor = System.Drawing.Color.Transparent
        Me.picAbout.Image = Global.picManager.My.Resources.Resources.InfoRound50
        Me.picAbout.Location = New System.Drawing.Point(743, 3)
        Me.picAbout.Name = "picAbout"
        Me.picAbout.Size = New System.Drawing.Size(29, 29)
        Me.picAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAbout.TabIndex = 84
        Me.picAbout.TabStop = False
        '
        'picRegister
        '
        Me.picRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRegister.BackColor = System.Drawing.Color.Transparent
        Me.picRegister.Image = Global.picManager.My.Resources.Resources.LockRound50
        Me.picRegister.Location = New System.Drawing.Point(705, 3)
        Me.picRegister.Name = "picRegister"
        Me.picRegister.Size = New System.Drawing.Size(29, 29)
        Me.picRegister.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRegister.TabIndex = 83
        Me.picRegister.TabStop = False
        '
        'picBuy
        '
        Me.picBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBuy.BackColor = System.Drawing.Color.Transparent
        Me.picBuy.Image = Global.picManager.My.Resources.Resources.BuyRound50
        Me.picBuy.Location = New System.Drawing.Point(667, 3)
        Me.picBuy.Name = "picBuy"
        Me.picBuy.Size = New System.Drawing.Size(29, 29)
        Me.picBuy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBuy.TabIndex = 82
        Me.picBuy.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = Global.picManager.My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(876, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 79
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = Global.picManager.My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(35, 5)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(53, 24)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 80
        Me.picLogo.TabStop = False
        '
        'panSTabProcOpt01
        '
        Me.panSTabProcOpt01.BackColor = System.Drawing.Color.Transparent
        Me.panSTabProcOpt01.BackgroundImage = Global.picManager.My.Resources.Resources.STub01
        Me.panSTabProcOpt01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panSTabProcOpt01.Controls.Add(Me.lbStab01)
        Me.panSTabProcOpt01.Location = New System.Drawing.Point(487, 348)
        Me.panSTabProcOpt01.Name = "panSTabProcOpt01"
        Me.panSTabProcOpt01.Size = New System.Drawing.Size(104, 24)
        Me.panSTabProcOpt01.TabIndex = 95
        '
        'lbStab01
        '
        Me.lbStab01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStab01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStab01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbStab01.Location = New System.Drawing.Point(0, 0)
        Me.lbStab01.Name = "lbStab01"
        Me.lbStab01.Size = New System.Drawing.Size(104, 24)
        Me.lbStab01.TabIndex = 0
        Me.lbStab01.Text = "PROCESSING"
        Me.lbStab01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCheckedCount
        '
        Me.lbCheckedCount.AutoSize = True
        Me.lbCheckedCount.BackColor = System.Drawing.Color.Transparent
        Me.lbCheckedCount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCheckedCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbCheckedCount.Location = New System.Drawing.Point(493, 698)
        Me.lbCheckedCount.Margin = New System.Windows.Forms.Padding(0)
        Me.lbCheckedCount.Name = "lbCheckedCount"
        Me.lbCheckedCount.Size = New System.Drawing.Size(25, 13)
        Me.lbCheckedCount.TabIndex = 102
        Me.lbCheckedCount.Text = "123"
        Me.lbCheckedCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picExifScrub
        '
        Me.picExifScrub.BackColor = System.Drawing.Color.Transparent
        Me.picExifScrub.Enabled = False
        Me.picExifScrub.Image = Global.picManager.My.Resources.Resources.btnClearEXIF30_Disabled
        Me.picExifScrub.Location = New System.Drawing.Point(449, 366)
        Me.picExifScrub.Name = "picExifScrub"
        Me.picExifScrub.Size = New System.Drawing.Size(30, 30)
        Me.picExifScrub.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExifScrub.TabIndex = 103
        Me.picExifScrub.TabStop = False
        '
        'picShare
        '
        Me.picShare.BackColor = System.Drawing.Color.Transparent
        Me.picShare.Enabled = False
        Me.picShare.Image = Global.picManager.My.Resources.Resources.btnShare30_MOver
        Me.picShare.Location = New System.Drawing.Point(449, 402)
        Me.picShare.Name = "picShare"
        Me.picShare.Size = New System.Drawing.Size(30, 30)
        Me.picShare.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShare.TabIndex = 104
        Me.picShare.TabStop = False
        '
        'picTweet
        '
        Me.picTweet.BackColor = System.Drawing.Color.Transparent
        Me.picTweet.Enabled = False
        Me.picTweet.Image = Global.picManager.My.Resources.Resources.btnTweet30_Disabled
        Me.picTweet.Location = New System.Drawing.Point(449, 438)
        Me.picTweet.Name = "picTweet"
        Me.picTweet.Size = New System.Drawing.Size(30, 30)
        Me.picTweet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTweet.TabIndex = 105
        Me.picTweet.TabStop = False
        '
        'photoManager
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(912, 742)
        Me.Controls.Add(Me.picProcessChecked)
        Me.Controls.Add(Me.picShare)
        Me.Controls.Add(Me.picExifScrub)
        Me.Controls.Add(Me.picSubFoldersCheck)
        Me.Controls.Add(Me.picTweet)
        Me.Controls.Add(Me.lbSubFoldersInclude)
        Me.Controls.Add(Me.picSrchOptions)
        Me.Controls.Add(Me.picShowPreview)
        Me.Controls.Add(Me.lbMinSize)
        Me.Controls.Add(Me.lbSrch02)
        Me.Controls.Add(Me.lbCheckedCount)
        Me.Controls.Add(Me.lbExtList)
        Me.Controls.Add(Me.panSTabProcOpt02)
        Me.Controls.Add(Me.lbSrch01)
        Me.Controls.Add(Me.lbShowPreview)
        Me.Controls.Add(Me.lbShowPhoto)
        Me.Controls.Add(Me.picShowPhoto)
        Me.Controls.Add(Me.txSourcePath)
        Me.Controls.Add(Me.picRefreshSearch)
        Me.Controls.Add(Me.lbSourcePath)
        Me.Controls.Add(Me.picMenu)
        Me.Controls.Add(Me.panPhotoArea)
        Me.Controls.Add(Me.picGeoLocation)
        Me.Controls.Add(Me.picSlideshow)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSourceSelect)
        Me.Controls.Add(Me.picDefaults)
        Me.Controls.Add(Me.lbTrvFolderFile01)
        Me.Controls.Add(Me.picExifInfo)
        Me.Controls.Add(Me.panSTabProcOpt03)
        Me.Controls.Add(Me.picGridView)
        Me.Controls.Add(Me.picFullScreen)
        Me.Controls.Add(Me.lbTrvTitle)
        Me.Controls.Add(Me.trvSourceFiles)
        Me.Controls.Add(Me.sbarStripPhManager)
        Me.Controls.Add(Me.picHelp)
        Me.Controls.Add(Me.picMinimize)
        Me.Controls.Add(Me.picAbout)
        Me.Controls.Add(Me.picRegister)
        Me.Controls.Add(Me.picBuy)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.panSTabProcOpt01)
        Me.Controls.Add(Me.panProcPanel01)
        Me.Controls.Add(Me.panProcPanel02)
        Me.Controls.Add(Me.panProcPanel03)
        Me.Controls.Add(Me.lbDragBar)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "photoManager"
        Me.Text = "Photo Manager by Custom BrideLor Inc."
        Me.ctmnuHelp.ResumeLayout(False)
        CType(Me.picShowPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panProcPanel03.ResumeLayout(False)
        Me.panProcPanel03.PerformLayout()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMUseGlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMMedium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMUseGraphic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panWMGlowColor.ResumeLayout(False)
        Me.panWMFontColor.ResumeLayout(False)
        CType(Me.picWMFontSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuCText.ResumeLayout(False)
        CType(Me.picWMGetGraphic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuDRangeContext.ResumeLayout(False)
        Me.panProcPanel02.ResumeLayout(False)
        Me.panProcPanel02.PerformLayout()
        CType(Me.picHelpGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTDateOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpTDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSetTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDescriptionOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitleOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthorOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseFDateAsTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOffsetTDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProcessChecked, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panProcPanel01.ResumeLayout(False)
        Me.panProcPanel01.PerformLayout()
        CType(Me.picHelpFixRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpProcExten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFixRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFilterByDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReducePicSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTargetRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseFileDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseTakenDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmnuFile.ResumeLayout(False)
        CType(Me.picSubFoldersCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSrchOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSTabProcOpt02.ResumeLayout(False)
        CType(Me.picShowPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefreshSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPhotoArea.ResumeLayout(False)
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMoreInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panImageToolsVertical.ResumeLayout(False)
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDateTaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGeoLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSlideshow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSourceSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSTabProcOpt03.ResumeLayout(False)
        CType(Me.picDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripPhManager.ResumeLayout(False)
        Me.sbarStripPhManager.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMinimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAbout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRegister, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBuy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSTabProcOpt01.ResumeLayout(False)
        CType(Me.picExifScrub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTweet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
