Partial Class fDefaults
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fDefaults))
        Me.txSourcePath = New System.Windows.Forms.TextBox()
        Me.lbSubFoldersInclude = New System.Windows.Forms.Label()
        Me.lbCDVD = New System.Windows.Forms.Label()
        Me.lbSizeCustom = New System.Windows.Forms.Label()
        Me.lbRMedia = New System.Windows.Forms.Label()
        Me.lbSizeMid = New System.Windows.Forms.Label()
        Me.lbHDrive = New System.Windows.Forms.Label()
        Me.lbSizeSmall = New System.Windows.Forms.Label()
        Me.lstExtensions = New System.Windows.Forms.ListBox()
        Me.txCustomSize = New System.Windows.Forms.TextBox()
        Me.txAddExtension = New System.Windows.Forms.TextBox()
        Me.lbSizeTiny = New System.Windows.Forms.Label()
        Me.panDefaults01 = New System.Windows.Forms.Panel()
        Me.picHelpFSize = New System.Windows.Forms.PictureBox()
        Me.picExtraHelp = New System.Windows.Forms.PictureBox()
        Me.lbExtraHelp = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picHelpSource = New System.Windows.Forms.PictureBox()
        Me.picHelpDateFilter = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.picSourcePath = New System.Windows.Forms.PictureBox()
        Me.picSizeCustom = New System.Windows.Forms.PictureBox()
        Me.picSizeMid = New System.Windows.Forms.PictureBox()
        Me.picHelpFixRotation = New System.Windows.Forms.PictureBox()
        Me.picSizeSmall = New System.Windows.Forms.PictureBox()
        Me.picSubFoldersCheck = New System.Windows.Forms.PictureBox()
        Me.picFixRotation = New System.Windows.Forms.PictureBox()
        Me.picFilterByDate = New System.Windows.Forms.PictureBox()
        Me.lbFixRotation = New System.Windows.Forms.Label()
        Me.picSizeTiny = New System.Windows.Forms.PictureBox()
        Me.picCDVD = New System.Windows.Forms.PictureBox()
        Me.picPlusMinus = New System.Windows.Forms.PictureBox()
        Me.picReducePicSize = New System.Windows.Forms.PictureBox()
        Me.lbFilterByDate = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbReducePicSize = New System.Windows.Forms.Label()
        Me.picRMedia = New System.Windows.Forms.PictureBox()
        Me.txMaxPicWidth = New System.Windows.Forms.TextBox()
        Me.lbUseFileDate = New System.Windows.Forms.Label()
        Me.picHDrive = New System.Windows.Forms.PictureBox()
        Me.lbUseTakenDate = New System.Windows.Forms.Label()
        Me.picTargetRoot = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txTargetRoot = New System.Windows.Forms.TextBox()
        Me.txEndDate = New System.Windows.Forms.TextBox()
        Me.picUseFileDate = New System.Windows.Forms.PictureBox()
        Me.txStartDate = New System.Windows.Forms.TextBox()
        Me.picUseTakenDate = New System.Windows.Forms.PictureBox()
        Me.dtpickEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpickStartDate = New System.Windows.Forms.DateTimePicker()
        Me.panDefaults02 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.picWMTextWizard = New System.Windows.Forms.PictureBox()
        Me.picHelpTitle = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbWMOpacity = New System.Windows.Forms.Label()
        Me.picWMUseGlow = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.picBR = New System.Windows.Forms.PictureBox()
        Me.trackOpacity = New System.Windows.Forms.TrackBar()
        Me.lbWMUseGlow = New System.Windows.Forms.Label()
        Me.picWMLarge = New System.Windows.Forms.PictureBox()
        Me.picBC = New System.Windows.Forms.PictureBox()
        Me.lbWMMedium = New System.Windows.Forms.Label()
        Me.picBL = New System.Windows.Forms.PictureBox()
        Me.lbWMLarge = New System.Windows.Forms.Label()
        Me.picMR = New System.Windows.Forms.PictureBox()
        Me.lbWMMax = New System.Windows.Forms.Label()
        Me.picMC = New System.Windows.Forms.PictureBox()
        Me.picWMMedium = New System.Windows.Forms.PictureBox()
        Me.picML = New System.Windows.Forms.PictureBox()
        Me.picWMMax = New System.Windows.Forms.PictureBox()
        Me.lbWMSmall = New System.Windows.Forms.Label()
        Me.picTR = New System.Windows.Forms.PictureBox()
        Me.picWMSmall = New System.Windows.Forms.PictureBox()
        Me.picTC = New System.Windows.Forms.PictureBox()
        Me.picTL = New System.Windows.Forms.PictureBox()
        Me.lbLocation = New System.Windows.Forms.Label()
        Me.picWMUseGraphic = New System.Windows.Forms.PictureBox()
        Me.picHelpWMark = New System.Windows.Forms.PictureBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.panGlowColor = New System.Windows.Forms.Panel()
        Me.lbGlowColor = New System.Windows.Forms.Label()
        Me.panFontColor = New System.Windows.Forms.Panel()
        Me.lbFontColor = New System.Windows.Forms.Label()
        Me.picWMFontSelect = New System.Windows.Forms.PictureBox()
        Me.lbWMFont = New System.Windows.Forms.Label()
        Me.txWMText = New System.Windows.Forms.TextBox()
        Me.picWMGetGraphic = New System.Windows.Forms.PictureBox()
        Me.lbWMUseGraphic = New System.Windows.Forms.Label()
        Me.txWMGraphicPath = New System.Windows.Forms.TextBox()
        Me.picTDateOverwrite = New System.Windows.Forms.PictureBox()
        Me.picHelpAuthor = New System.Windows.Forms.PictureBox()
        Me.picHelpTDate = New System.Windows.Forms.PictureBox()
        Me.picHelpGPS = New System.Windows.Forms.PictureBox()
        Me.lbTDateOverwrite = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.picHelpDescription = New System.Windows.Forms.PictureBox()
        Me.cmbDays = New System.Windows.Forms.ComboBox()
        Me.picSetTitle = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.picDescriptionOverwrite = New System.Windows.Forms.PictureBox()
        Me.cmbHours = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbSeconds = New System.Windows.Forms.ComboBox()
        Me.picTitleOverwrite = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbDescriptionOverwrite = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txTitle = New System.Windows.Forms.TextBox()
        Me.cmbMinutes = New System.Windows.Forms.ComboBox()
        Me.txDescription = New System.Windows.Forms.TextBox()
        Me.lbOffSetTD = New System.Windows.Forms.Label()
        Me.lbTitleOverwrite = New System.Windows.Forms.Label()
        Me.lbUseFDateAsTD = New System.Windows.Forms.Label()
        Me.picRemoveGPS = New System.Windows.Forms.PictureBox()
        Me.picUseFDateAsTD = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.picOffsetTDate = New System.Windows.Forms.PictureBox()
        Me.lbRemoveGPS = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbAuthorOverwrite = New System.Windows.Forms.Label()
        Me.txAuthor = New System.Windows.Forms.TextBox()
        Me.picAuthorOverwrite = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.panSTabProcOpt02 = New System.Windows.Forms.Panel()
        Me.lbStab02 = New System.Windows.Forms.Label()
        Me.panSTabProcOpt01 = New System.Windows.Forms.Panel()
        Me.lbStab01 = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.sbarStripDefaults = New System.Windows.Forms.StatusStrip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panDefaults01.SuspendLayout()
        CType(Me.picHelpFSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExtraHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpDateFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSourcePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeMid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpFixRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubFoldersCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFixRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFilterByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSizeTiny, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCDVD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlusMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReducePicSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHDrive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTargetRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseFileDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseTakenDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDefaults02.SuspendLayout()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMUseGlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMMedium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMUseGraphic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panGlowColor.SuspendLayout()
        Me.panFontColor.SuspendLayout()
        CType(Me.picWMFontSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWMGetGraphic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTDateOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpTDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHelpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSetTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDescriptionOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitleOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUseFDateAsTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOffsetTDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthorOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSTabProcOpt02.SuspendLayout()
        Me.panSTabProcOpt01.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txSourcePath
        '
        Me.txSourcePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSourcePath.BackColor = System.Drawing.Color.White
        Me.txSourcePath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txSourcePath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSourcePath.ForeColor = System.Drawing.Color.SlateGray
        Me.txSourcePath.Location = New System.Drawing.Point(16, 51)
        Me.txSourcePath.Name = "txSourcePath"
        Me.txSourcePath.ReadOnly = True
        Me.txSourcePath.Size = New System.Drawing.Size(470, 16)
        Me.txSourcePath.TabIndex = 7
        Me.txSourcePath.TabStop = False
        Me.txSourcePath.Text = "[ Please make a folder selection ]"
        '
        'lbSubFoldersInclude
        '
        Me.lbSubFoldersInclude.BackColor = System.Drawing.Color.Transparent
        Me.lbSubFoldersInclude.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSubFoldersInclude.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbSubFoldersInclude.Location = New System.Drawing.Point(326, 114)
        Me.lbSubFoldersInclude.Name = "lbSubFoldersInclude"
        Me.lbSubFoldersInclude.Size = New System.Drawing.Size(160, 15)
        Me.lbSubFoldersInclude.TabIndex = 6
        Me.lbSubFoldersInclude.Text = "Search Sub-Folders For Files"
        '
        'lbCDVD
        '
        Me.lbCDVD.BackColor = System.Drawing.Color.Transparent
        Me.lbCDVD.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCDVD.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbCDVD.Location = New System.Drawing.Point(33, 106)
        Me.lbCDVD.Name = "lbCDVD"
        Me.lbCDVD.Size = New System.Drawing.Size(65, 15)
        Me.lbCDVD.TabIndex = 6
        Me.lbCDVD.Text = "CD / DVD"
        '
        'lbSizeCustom
        '
        Me.lbSizeCustom.AutoSize = True
        Me.lbSizeCustom.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeCustom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeCustom.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeCustom.Location = New System.Drawing.Point(698, 107)
        Me.lbSizeCustom.Name = "lbSizeCustom"
        Me.lbSizeCustom.Size = New System.Drawing.Size(85, 15)
        Me.lbSizeCustom.TabIndex = 139
        Me.lbSizeCustom.Text = "CUSTOM SIZE:"
        '
        'lbRMedia
        '
        Me.lbRMedia.BackColor = System.Drawing.Color.Transparent
        Me.lbRMedia.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRMedia.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbRMedia.Location = New System.Drawing.Point(33, 79)
        Me.lbRMedia.Name = "lbRMedia"
        Me.lbRMedia.Size = New System.Drawing.Size(280, 15)
        Me.lbRMedia.TabIndex = 6
        Me.lbRMedia.Text = "First Removable Media ( SD Card; Flash Drive etc. )"
        '
        'lbSizeMid
        '
        Me.lbSizeMid.AutoSize = True
        Me.lbSizeMid.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeMid.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeMid.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeMid.Location = New System.Drawing.Point(698, 83)
        Me.lbSizeMid.Name = "lbSizeMid"
        Me.lbSizeMid.Size = New System.Drawing.Size(167, 15)
        Me.lbSizeMid.TabIndex = 137
        Me.lbSizeMid.Text = "LOW RESOLUTION ( < 40 KB )"
        '
        'lbHDrive
        '
        Me.lbHDrive.BackColor = System.Drawing.Color.Transparent
        Me.lbHDrive.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHDrive.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbHDrive.Location = New System.Drawing.Point(33, 23)
        Me.lbHDrive.Name = "lbHDrive"
        Me.lbHDrive.Size = New System.Drawing.Size(100, 15)
        Me.lbHDrive.TabIndex = 6
        Me.lbHDrive.Text = "Hard Drive ( C:\ )"
        '
        'lbSizeSmall
        '
        Me.lbSizeSmall.AutoSize = True
        Me.lbSizeSmall.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeSmall.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeSmall.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeSmall.Location = New System.Drawing.Point(698, 59)
        Me.lbSizeSmall.Name = "lbSizeSmall"
        Me.lbSizeSmall.Size = New System.Drawing.Size(104, 15)
        Me.lbSizeSmall.TabIndex = 135
        Me.lbSizeSmall.Text = "SMALL ( < 15 KB )"
        '
        'lstExtensions
        '
        Me.lstExtensions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstExtensions.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstExtensions.FormattingEnabled = True
        Me.lstExtensions.ItemHeight = 16
        Me.lstExtensions.Location = New System.Drawing.Point(544, 16)
        Me.lstExtensions.Name = "lstExtensions"
        Me.lstExtensions.Size = New System.Drawing.Size(113, 91)
        Me.lstExtensions.TabIndex = 127
        '
        'txCustomSize
        '
        Me.txCustomSize.BackColor = System.Drawing.Color.White
        Me.txCustomSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txCustomSize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCustomSize.ForeColor = System.Drawing.Color.Black
        Me.txCustomSize.Location = New System.Drawing.Point(791, 107)
        Me.txCustomSize.Name = "txCustomSize"
        Me.txCustomSize.Size = New System.Drawing.Size(89, 16)
        Me.txCustomSize.TabIndex = 132
        Me.txCustomSize.TabStop = False
        Me.txCustomSize.Text = "1,235,560"
        Me.txCustomSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txAddExtension
        '
        Me.txAddExtension.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txAddExtension.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAddExtension.Location = New System.Drawing.Point(544, 113)
        Me.txAddExtension.Name = "txAddExtension"
        Me.txAddExtension.Size = New System.Drawing.Size(93, 15)
        Me.txAddExtension.TabIndex = 129
        '
        'lbSizeTiny
        '
        Me.lbSizeTiny.AutoSize = True
        Me.lbSizeTiny.BackColor = System.Drawing.Color.Transparent
        Me.lbSizeTiny.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSizeTiny.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSizeTiny.Location = New System.Drawing.Point(698, 35)
        Me.lbSizeTiny.Name = "lbSizeTiny"
        Me.lbSizeTiny.Size = New System.Drawing.Size(78, 15)
        Me.lbSizeTiny.TabIndex = 133
        Me.lbSizeTiny.Text = "TINY  ( < 5K )"
        '
        'panDefaults01
        '
        Me.panDefaults01.BackColor = System.Drawing.Color.Transparent
        Me.panDefaults01.BackgroundImage = CType(resources.GetObject("panDefaults01.BackgroundImage"), System.Drawing.Image)
        Me.panDefaults01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panDefaults01.Controls.Add(Me.picHelpFSize)
        Me.panDefaults01.Controls.Add(Me.picExtraHelp)
        Me.panDefaults01.Controls.Add(Me.lbExtraHelp)
        Me.panDefaults01.Controls.Add(Me.Label6)
        Me.panDefaults01.Controls.Add(Me.picHelpSource)
        Me.panDefaults01.Controls.Add(Me.picHelpDateFilter)
        Me.panDefaults01.Controls.Add(Me.Label5)
        Me.panDefaults01.Controls.Add(Me.Label14)
        Me.panDefaults01.Controls.Add(Me.picSourcePath)
        Me.panDefaults01.Controls.Add(Me.picSizeCustom)
        Me.panDefaults01.Controls.Add(Me.txSourcePath)
        Me.panDefaults01.Controls.Add(Me.lbSizeCustom)
        Me.panDefaults01.Controls.Add(Me.picSizeMid)
        Me.panDefaults01.Controls.Add(Me.lbSubFoldersInclude)
        Me.panDefaults01.Controls.Add(Me.lbSizeMid)
        Me.panDefaults01.Controls.Add(Me.picHelpFixRotation)
        Me.panDefaults01.Controls.Add(Me.picSizeSmall)
        Me.panDefaults01.Controls.Add(Me.picSubFoldersCheck)
        Me.panDefaults01.Controls.Add(Me.lbSizeSmall)
        Me.panDefaults01.Controls.Add(Me.picFixRotation)
        Me.panDefaults01.Controls.Add(Me.lstExtensions)
        Me.panDefaults01.Controls.Add(Me.lbCDVD)
        Me.panDefaults01.Controls.Add(Me.txCustomSize)
        Me.panDefaults01.Controls.Add(Me.picFilterByDate)
        Me.panDefaults01.Controls.Add(Me.txAddExtension)
        Me.panDefaults01.Controls.Add(Me.lbFixRotation)
        Me.panDefaults01.Controls.Add(Me.picSizeTiny)
        Me.panDefaults01.Controls.Add(Me.picCDVD)
        Me.panDefaults01.Controls.Add(Me.picPlusMinus)
        Me.panDefaults01.Controls.Add(Me.picReducePicSize)
        Me.panDefaults01.Controls.Add(Me.lbSizeTiny)
        Me.panDefaults01.Controls.Add(Me.lbFilterByDate)
        Me.panDefaults01.Controls.Add(Me.lbRMedia)
        Me.panDefaults01.Controls.Add(Me.Label7)
        Me.panDefaults01.Controls.Add(Me.lbReducePicSize)
        Me.panDefaults01.Controls.Add(Me.picRMedia)
        Me.panDefaults01.Controls.Add(Me.txMaxPicWidth)
        Me.panDefaults01.Controls.Add(Me.lbUseFileDate)
        Me.panDefaults01.Controls.Add(Me.picHDrive)
        Me.panDefaults01.Controls.Add(Me.lbUseTakenDate)
        Me.panDefaults01.Controls.Add(Me.picTargetRoot)
        Me.panDefaults01.Controls.Add(Me.Label8)
        Me.panDefaults01.Controls.Add(Me.Label9)
        Me.panDefaults01.Controls.Add(Me.Label15)
        Me.panDefaults01.Controls.Add(Me.txTargetRoot)
        Me.panDefaults01.Controls.Add(Me.txEndDate)
        Me.panDefaults01.Controls.Add(Me.picUseFileDate)
        Me.panDefaults01.Controls.Add(Me.txStartDate)
        Me.panDefaults01.Controls.Add(Me.picUseTakenDate)
        Me.panDefaults01.Controls.Add(Me.dtpickEndDate)
        Me.panDefaults01.Controls.Add(Me.dtpickStartDate)
        Me.panDefaults01.Controls.Add(Me.lbHDrive)
        Me.panDefaults01.Location = New System.Drawing.Point(10, 66)
        Me.panDefaults01.Name = "panDefaults01"
        Me.panDefaults01.Size = New System.Drawing.Size(910, 350)
        Me.panDefaults01.TabIndex = 30
        '
        'picHelpFSize
        '
        Me.picHelpFSize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpFSize.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpFSize.Location = New System.Drawing.Point(880, 16)
        Me.picHelpFSize.Name = "picHelpFSize"
        Me.picHelpFSize.Size = New System.Drawing.Size(19, 19)
        Me.picHelpFSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpFSize.TabIndex = 149
        Me.picHelpFSize.TabStop = False
        '
        'picExtraHelp
        '
        Me.picExtraHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picExtraHelp.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picExtraHelp.Location = New System.Drawing.Point(15, 282)
        Me.picExtraHelp.Name = "picExtraHelp"
        Me.picExtraHelp.Size = New System.Drawing.Size(18, 18)
        Me.picExtraHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExtraHelp.TabIndex = 147
        Me.picExtraHelp.TabStop = False
        '
        'lbExtraHelp
        '
        Me.lbExtraHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbExtraHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExtraHelp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbExtraHelp.Location = New System.Drawing.Point(34, 284)
        Me.lbExtraHelp.Name = "lbExtraHelp"
        Me.lbExtraHelp.Size = New System.Drawing.Size(321, 37)
        Me.lbExtraHelp.TabIndex = 148
        Me.lbExtraHelp.Text = "Show Extra Help - This option controls extended Tool-Tips and additional prompts a" & _
            "nd warnings."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(675, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 15)
        Me.Label6.TabIndex = 146
        Me.Label6.Text = "EXCLUDE SMALL FILES"
        '
        'picHelpSource
        '
        Me.picHelpSource.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpSource.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpSource.Location = New System.Drawing.Point(503, 15)
        Me.picHelpSource.Name = "picHelpSource"
        Me.picHelpSource.Size = New System.Drawing.Size(19, 19)
        Me.picHelpSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpSource.TabIndex = 145
        Me.picHelpSource.TabStop = False
        '
        'picHelpDateFilter
        '
        Me.picHelpDateFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpDateFilter.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpDateFilter.Location = New System.Drawing.Point(701, 160)
        Me.picHelpDateFilter.Name = "picHelpDateFilter"
        Me.picHelpDateFilter.Size = New System.Drawing.Size(19, 19)
        Me.picHelpDateFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpDateFilter.TabIndex = 144
        Me.picHelpDateFilter.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(20, 258)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 143
        Me.Label5.Text = "OTHER GENERAL SETTINGS"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(20, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(391, 13)
        Me.Label14.TabIndex = 142
        Me.Label14.Text = "FILE SOURCE DEFAULTS - MEDIA; SUB-FOLDERS; FILE EXTENSIONS; FILE SIZE"
        '
        'picSourcePath
        '
        Me.picSourcePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSourcePath.Image = Global.picManager.My.Resources.Resources.btnGetFiles30
        Me.picSourcePath.Location = New System.Drawing.Point(492, 42)
        Me.picSourcePath.Name = "picSourcePath"
        Me.picSourcePath.Size = New System.Drawing.Size(30, 30)
        Me.picSourcePath.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSourcePath.TabIndex = 141
        Me.picSourcePath.TabStop = False
        '
        'picSizeCustom
        '
        Me.picSizeCustom.BackColor = System.Drawing.Color.Transparent
        Me.picSizeCustom.Image = Global.picManager.My.Resources.Resources.optButtonUnchecked
        Me.picSizeCustom.Location = New System.Drawing.Point(678, 106)
        Me.picSizeCustom.Name = "picSizeCustom"
        Me.picSizeCustom.Size = New System.Drawing.Size(18, 18)
        Me.picSizeCustom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeCustom.TabIndex = 140
        Me.picSizeCustom.TabStop = False
        '
        'picSizeMid
        '
        Me.picSizeMid.BackColor = System.Drawing.Color.Transparent
        Me.picSizeMid.Image = Global.picManager.My.Resources.Resources.optButtonUnchecked
        Me.picSizeMid.Location = New System.Drawing.Point(678, 82)
        Me.picSizeMid.Name = "picSizeMid"
        Me.picSizeMid.Size = New System.Drawing.Size(18, 18)
        Me.picSizeMid.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeMid.TabIndex = 138
        Me.picSizeMid.TabStop = False
        '
        'picHelpFixRotation
        '
        Me.picHelpFixRotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpFixRotation.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpFixRotation.Location = New System.Drawing.Point(153, 194)
        Me.picHelpFixRotation.Name = "picHelpFixRotation"
        Me.picHelpFixRotation.Size = New System.Drawing.Size(19, 19)
        Me.picHelpFixRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpFixRotation.TabIndex = 126
        Me.picHelpFixRotation.TabStop = False
        '
        'picSizeSmall
        '
        Me.picSizeSmall.BackColor = System.Drawing.Color.Transparent
        Me.picSizeSmall.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picSizeSmall.Location = New System.Drawing.Point(678, 58)
        Me.picSizeSmall.Name = "picSizeSmall"
        Me.picSizeSmall.Size = New System.Drawing.Size(18, 18)
        Me.picSizeSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeSmall.TabIndex = 136
        Me.picSizeSmall.TabStop = False
        '
        'picSubFoldersCheck
        '
        Me.picSubFoldersCheck.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSubFoldersCheck.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picSubFoldersCheck.Location = New System.Drawing.Point(307, 113)
        Me.picSubFoldersCheck.Name = "picSubFoldersCheck"
        Me.picSubFoldersCheck.Size = New System.Drawing.Size(18, 18)
        Me.picSubFoldersCheck.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSubFoldersCheck.TabIndex = 0
        Me.picSubFoldersCheck.TabStop = False
        '
        'picFixRotation
        '
        Me.picFixRotation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picFixRotation.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picFixRotation.Location = New System.Drawing.Point(13, 194)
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
        Me.picFilterByDate.Location = New System.Drawing.Point(542, 160)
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
        Me.lbFixRotation.Location = New System.Drawing.Point(32, 195)
        Me.lbFixRotation.Name = "lbFixRotation"
        Me.lbFixRotation.Size = New System.Drawing.Size(115, 15)
        Me.lbFixRotation.TabIndex = 6
        Me.lbFixRotation.Text = "Fix Image Rotation"
        Me.lbFixRotation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picSizeTiny
        '
        Me.picSizeTiny.BackColor = System.Drawing.Color.Transparent
        Me.picSizeTiny.Image = Global.picManager.My.Resources.Resources.optButtonUnchecked
        Me.picSizeTiny.Location = New System.Drawing.Point(678, 34)
        Me.picSizeTiny.Name = "picSizeTiny"
        Me.picSizeTiny.Size = New System.Drawing.Size(18, 18)
        Me.picSizeTiny.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSizeTiny.TabIndex = 134
        Me.picSizeTiny.TabStop = False
        '
        'picCDVD
        '
        Me.picCDVD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picCDVD.Image = Global.picManager.My.Resources.Resources.optButtonUnchecked
        Me.picCDVD.Location = New System.Drawing.Point(14, 105)
        Me.picCDVD.Name = "picCDVD"
        Me.picCDVD.Size = New System.Drawing.Size(18, 18)
        Me.picCDVD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCDVD.TabIndex = 0
        Me.picCDVD.TabStop = False
        '
        'picPlusMinus
        '
        Me.picPlusMinus.BackColor = System.Drawing.Color.Transparent
        Me.picPlusMinus.Image = Global.picManager.My.Resources.Resources.btnPlus24_Disabled
        Me.picPlusMinus.Location = New System.Drawing.Point(640, 111)
        Me.picPlusMinus.Name = "picPlusMinus"
        Me.picPlusMinus.Size = New System.Drawing.Size(19, 19)
        Me.picPlusMinus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPlusMinus.TabIndex = 130
        Me.picPlusMinus.TabStop = False
        '
        'picReducePicSize
        '
        Me.picReducePicSize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picReducePicSize.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picReducePicSize.Location = New System.Drawing.Point(13, 219)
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
        Me.lbFilterByDate.Location = New System.Drawing.Point(561, 162)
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
        Me.Label7.Location = New System.Drawing.Point(20, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(329, 13)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "IMAGE PROCESSING DEFAULTS - TARGET FOLDER; DATE FILTER; "
        '
        'lbReducePicSize
        '
        Me.lbReducePicSize.BackColor = System.Drawing.Color.Transparent
        Me.lbReducePicSize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbReducePicSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbReducePicSize.Location = New System.Drawing.Point(32, 220)
        Me.lbReducePicSize.Name = "lbReducePicSize"
        Me.lbReducePicSize.Size = New System.Drawing.Size(348, 15)
        Me.lbReducePicSize.TabIndex = 6
        Me.lbReducePicSize.Text = "Reduce Picture Size - Specify the Maximum Long Edge Length:"
        Me.lbReducePicSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRMedia
        '
        Me.picRMedia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRMedia.Image = Global.picManager.My.Resources.Resources.optButtonUnchecked
        Me.picRMedia.Location = New System.Drawing.Point(14, 78)
        Me.picRMedia.Name = "picRMedia"
        Me.picRMedia.Size = New System.Drawing.Size(18, 18)
        Me.picRMedia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRMedia.TabIndex = 0
        Me.picRMedia.TabStop = False
        '
        'txMaxPicWidth
        '
        Me.txMaxPicWidth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txMaxPicWidth.BackColor = System.Drawing.Color.White
        Me.txMaxPicWidth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txMaxPicWidth.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMaxPicWidth.Location = New System.Drawing.Point(386, 220)
        Me.txMaxPicWidth.Name = "txMaxPicWidth"
        Me.txMaxPicWidth.Size = New System.Drawing.Size(99, 16)
        Me.txMaxPicWidth.TabIndex = 20
        Me.txMaxPicWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbUseFileDate
        '
        Me.lbUseFileDate.BackColor = System.Drawing.Color.Transparent
        Me.lbUseFileDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseFileDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseFileDate.Location = New System.Drawing.Point(561, 220)
        Me.lbUseFileDate.Name = "lbUseFileDate"
        Me.lbUseFileDate.Size = New System.Drawing.Size(128, 15)
        Me.lbUseFileDate.TabIndex = 24
        Me.lbUseFileDate.Text = "Use File Creation Date "
        '
        'picHDrive
        '
        Me.picHDrive.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHDrive.Image = Global.picManager.My.Resources.Resources.optButtonUnchecked
        Me.picHDrive.Location = New System.Drawing.Point(14, 22)
        Me.picHDrive.Name = "picHDrive"
        Me.picHDrive.Size = New System.Drawing.Size(18, 18)
        Me.picHDrive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHDrive.TabIndex = 0
        Me.picHDrive.TabStop = False
        '
        'lbUseTakenDate
        '
        Me.lbUseTakenDate.BackColor = System.Drawing.Color.Transparent
        Me.lbUseTakenDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseTakenDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseTakenDate.Location = New System.Drawing.Point(561, 191)
        Me.lbUseTakenDate.Name = "lbUseTakenDate"
        Me.lbUseTakenDate.Size = New System.Drawing.Size(130, 15)
        Me.lbUseTakenDate.TabIndex = 23
        Me.lbUseTakenDate.Text = "Use Picture Taken Date"
        '
        'picTargetRoot
        '
        Me.picTargetRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTargetRoot.Image = CType(resources.GetObject("picTargetRoot.Image"), System.Drawing.Image)
        Me.picTargetRoot.Location = New System.Drawing.Point(492, 163)
        Me.picTargetRoot.Name = "picTargetRoot"
        Me.picTargetRoot.Size = New System.Drawing.Size(30, 30)
        Me.picTargetRoot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTargetRoot.TabIndex = 7
        Me.picTargetRoot.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(702, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "End Date:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Location = New System.Drawing.Point(12, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(208, 15)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Select Root Folder For Processed Files:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(698, 191)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Start Date:"
        '
        'txTargetRoot
        '
        Me.txTargetRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txTargetRoot.BackColor = System.Drawing.Color.White
        Me.txTargetRoot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTargetRoot.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTargetRoot.ForeColor = System.Drawing.Color.SlateGray
        Me.txTargetRoot.Location = New System.Drawing.Point(15, 172)
        Me.txTargetRoot.Name = "txTargetRoot"
        Me.txTargetRoot.ReadOnly = True
        Me.txTargetRoot.Size = New System.Drawing.Size(470, 16)
        Me.txTargetRoot.TabIndex = 1
        Me.txTargetRoot.Text = "[ Please select a Target Folder ]"
        '
        'txEndDate
        '
        Me.txEndDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txEndDate.BackColor = System.Drawing.Color.White
        Me.txEndDate.Location = New System.Drawing.Point(765, 218)
        Me.txEndDate.Name = "txEndDate"
        Me.txEndDate.ReadOnly = True
        Me.txEndDate.Size = New System.Drawing.Size(89, 22)
        Me.txEndDate.TabIndex = 20
        '
        'picUseFileDate
        '
        Me.picUseFileDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseFileDate.Image = Global.picManager.My.Resources.Resources.optButtonDisabled
        Me.picUseFileDate.Location = New System.Drawing.Point(542, 218)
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
        Me.txStartDate.Location = New System.Drawing.Point(765, 186)
        Me.txStartDate.Name = "txStartDate"
        Me.txStartDate.ReadOnly = True
        Me.txStartDate.Size = New System.Drawing.Size(89, 22)
        Me.txStartDate.TabIndex = 19
        '
        'picUseTakenDate
        '
        Me.picUseTakenDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseTakenDate.Image = Global.picManager.My.Resources.Resources.optButtonDisabled
        Me.picUseTakenDate.Location = New System.Drawing.Point(542, 189)
        Me.picUseTakenDate.Name = "picUseTakenDate"
        Me.picUseTakenDate.Size = New System.Drawing.Size(18, 18)
        Me.picUseTakenDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseTakenDate.TabIndex = 3
        Me.picUseTakenDate.TabStop = False
        '
        'dtpickEndDate
        '
        Me.dtpickEndDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpickEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpickEndDate.Location = New System.Drawing.Point(765, 218)
        Me.dtpickEndDate.Name = "dtpickEndDate"
        Me.dtpickEndDate.Size = New System.Drawing.Size(123, 22)
        Me.dtpickEndDate.TabIndex = 18
        Me.dtpickEndDate.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'dtpickStartDate
        '
        Me.dtpickStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpickStartDate.Location = New System.Drawing.Point(765, 186)
        Me.dtpickStartDate.Name = "dtpickStartDate"
        Me.dtpickStartDate.Size = New System.Drawing.Size(123, 22)
        Me.dtpickStartDate.TabIndex = 17
        Me.dtpickStartDate.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'panDefaults02
        '
        Me.panDefaults02.BackColor = System.Drawing.Color.Transparent
        Me.panDefaults02.BackgroundImage = CType(resources.GetObject("panDefaults02.BackgroundImage"), System.Drawing.Image)
        Me.panDefaults02.Controls.Add(Me.Label24)
        Me.panDefaults02.Controls.Add(Me.Label23)
        Me.panDefaults02.Controls.Add(Me.picWMTextWizard)
        Me.panDefaults02.Controls.Add(Me.picHelpTitle)
        Me.panDefaults02.Controls.Add(Me.Label18)
        Me.panDefaults02.Controls.Add(Me.Label17)
        Me.panDefaults02.Controls.Add(Me.Label13)
        Me.panDefaults02.Controls.Add(Me.lbWMOpacity)
        Me.panDefaults02.Controls.Add(Me.picWMUseGlow)
        Me.panDefaults02.Controls.Add(Me.Label32)
        Me.panDefaults02.Controls.Add(Me.picBR)
        Me.panDefaults02.Controls.Add(Me.trackOpacity)
        Me.panDefaults02.Controls.Add(Me.lbWMUseGlow)
        Me.panDefaults02.Controls.Add(Me.picWMLarge)
        Me.panDefaults02.Controls.Add(Me.picBC)
        Me.panDefaults02.Controls.Add(Me.lbWMMedium)
        Me.panDefaults02.Controls.Add(Me.picBL)
        Me.panDefaults02.Controls.Add(Me.lbWMLarge)
        Me.panDefaults02.Controls.Add(Me.picMR)
        Me.panDefaults02.Controls.Add(Me.lbWMMax)
        Me.panDefaults02.Controls.Add(Me.picMC)
        Me.panDefaults02.Controls.Add(Me.picWMMedium)
        Me.panDefaults02.Controls.Add(Me.picML)
        Me.panDefaults02.Controls.Add(Me.picWMMax)
        Me.panDefaults02.Controls.Add(Me.lbWMSmall)
        Me.panDefaults02.Controls.Add(Me.picTR)
        Me.panDefaults02.Controls.Add(Me.picWMSmall)
        Me.panDefaults02.Controls.Add(Me.picTC)
        Me.panDefaults02.Controls.Add(Me.picTL)
        Me.panDefaults02.Controls.Add(Me.lbLocation)
        Me.panDefaults02.Controls.Add(Me.picWMUseGraphic)
        Me.panDefaults02.Controls.Add(Me.picHelpWMark)
        Me.panDefaults02.Controls.Add(Me.Label41)
        Me.panDefaults02.Controls.Add(Me.panGlowColor)
        Me.panDefaults02.Controls.Add(Me.panFontColor)
        Me.panDefaults02.Controls.Add(Me.picWMFontSelect)
        Me.panDefaults02.Controls.Add(Me.lbWMFont)
        Me.panDefaults02.Controls.Add(Me.txWMText)
        Me.panDefaults02.Controls.Add(Me.picWMGetGraphic)
        Me.panDefaults02.Controls.Add(Me.lbWMUseGraphic)
        Me.panDefaults02.Controls.Add(Me.txWMGraphicPath)
        Me.panDefaults02.Controls.Add(Me.picTDateOverwrite)
        Me.panDefaults02.Controls.Add(Me.picHelpAuthor)
        Me.panDefaults02.Controls.Add(Me.picHelpTDate)
        Me.panDefaults02.Controls.Add(Me.picHelpGPS)
        Me.panDefaults02.Controls.Add(Me.lbTDateOverwrite)
        Me.panDefaults02.Controls.Add(Me.Label19)
        Me.panDefaults02.Controls.Add(Me.picHelpDescription)
        Me.panDefaults02.Controls.Add(Me.cmbDays)
        Me.panDefaults02.Controls.Add(Me.picSetTitle)
        Me.panDefaults02.Controls.Add(Me.Label20)
        Me.panDefaults02.Controls.Add(Me.picDescriptionOverwrite)
        Me.panDefaults02.Controls.Add(Me.cmbHours)
        Me.panDefaults02.Controls.Add(Me.Label12)
        Me.panDefaults02.Controls.Add(Me.cmbSeconds)
        Me.panDefaults02.Controls.Add(Me.picTitleOverwrite)
        Me.panDefaults02.Controls.Add(Me.Label21)
        Me.panDefaults02.Controls.Add(Me.lbDescriptionOverwrite)
        Me.panDefaults02.Controls.Add(Me.Label11)
        Me.panDefaults02.Controls.Add(Me.Label22)
        Me.panDefaults02.Controls.Add(Me.txTitle)
        Me.panDefaults02.Controls.Add(Me.cmbMinutes)
        Me.panDefaults02.Controls.Add(Me.txDescription)
        Me.panDefaults02.Controls.Add(Me.lbOffSetTD)
        Me.panDefaults02.Controls.Add(Me.lbTitleOverwrite)
        Me.panDefaults02.Controls.Add(Me.lbUseFDateAsTD)
        Me.panDefaults02.Controls.Add(Me.picRemoveGPS)
        Me.panDefaults02.Controls.Add(Me.picUseFDateAsTD)
        Me.panDefaults02.Controls.Add(Me.Label10)
        Me.panDefaults02.Controls.Add(Me.picOffsetTDate)
        Me.panDefaults02.Controls.Add(Me.lbRemoveGPS)
        Me.panDefaults02.Controls.Add(Me.Label2)
        Me.panDefaults02.Controls.Add(Me.lbAuthorOverwrite)
        Me.panDefaults02.Controls.Add(Me.txAuthor)
        Me.panDefaults02.Controls.Add(Me.picAuthorOverwrite)
        Me.panDefaults02.Location = New System.Drawing.Point(10, 66)
        Me.panDefaults02.Name = "panDefaults02"
        Me.panDefaults02.Size = New System.Drawing.Size(910, 350)
        Me.panDefaults02.TabIndex = 31
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(435, 71)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(217, 15)
        Me.Label24.TabIndex = 189
        Me.Label24.Text = "Watermark Text Font"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(443, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 13)
        Me.Label23.TabIndex = 188
        Me.Label23.Text = "WATERMARK"
        '
        'picWMTextWizard
        '
        Me.picWMTextWizard.BackColor = System.Drawing.Color.Transparent
        Me.picWMTextWizard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMTextWizard.Image = Global.picManager.My.Resources.Resources.btnSettings19
        Me.picWMTextWizard.Location = New System.Drawing.Point(739, 129)
        Me.picWMTextWizard.Name = "picWMTextWizard"
        Me.picWMTextWizard.Size = New System.Drawing.Size(19, 19)
        Me.picWMTextWizard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMTextWizard.TabIndex = 187
        Me.picWMTextWizard.TabStop = False
        '
        'picHelpTitle
        '
        Me.picHelpTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpTitle.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpTitle.Location = New System.Drawing.Point(395, 192)
        Me.picHelpTitle.Name = "picHelpTitle"
        Me.picHelpTitle.Size = New System.Drawing.Size(19, 19)
        Me.picHelpTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpTitle.TabIndex = 186
        Me.picHelpTitle.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(7, 215)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 15)
        Me.Label18.TabIndex = 185
        Me.Label18.Text = "Default Title:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(9, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 15)
        Me.Label17.TabIndex = 184
        Me.Label17.Text = "Default Author:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(453, 244)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 13)
        Me.Label13.TabIndex = 183
        Me.Label13.Text = "SIZE AND OPACITY"
        '
        'lbWMOpacity
        '
        Me.lbWMOpacity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMOpacity.AutoSize = True
        Me.lbWMOpacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbWMOpacity.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbWMOpacity.Location = New System.Drawing.Point(679, 310)
        Me.lbWMOpacity.Name = "lbWMOpacity"
        Me.lbWMOpacity.Size = New System.Drawing.Size(85, 13)
        Me.lbWMOpacity.TabIndex = 145
        Me.lbWMOpacity.Text = "(Current: 100%)"
        '
        'picWMUseGlow
        '
        Me.picWMUseGlow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMUseGlow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMUseGlow.Image = Global.picManager.My.Resources.Resources.chkBox18Check
        Me.picWMUseGlow.Location = New System.Drawing.Point(803, 107)
        Me.picWMUseGlow.Name = "picWMUseGlow"
        Me.picWMUseGlow.Size = New System.Drawing.Size(18, 18)
        Me.picWMUseGlow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMUseGlow.TabIndex = 155
        Me.picWMUseGlow.TabStop = False
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(455, 310)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(216, 13)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "Valid opacity values are from 1 to 100 (%)"
        '
        'picBR
        '
        Me.picBR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBR.BackColor = System.Drawing.Color.Transparent
        Me.picBR.Location = New System.Drawing.Point(863, 270)
        Me.picBR.Name = "picBR"
        Me.picBR.Size = New System.Drawing.Size(27, 42)
        Me.picBR.TabIndex = 182
        Me.picBR.TabStop = False
        '
        'trackOpacity
        '
        Me.trackOpacity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trackOpacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.trackOpacity.Location = New System.Drawing.Point(445, 286)
        Me.trackOpacity.Maximum = 100
        Me.trackOpacity.Minimum = 1
        Me.trackOpacity.Name = "trackOpacity"
        Me.trackOpacity.Size = New System.Drawing.Size(330, 45)
        Me.trackOpacity.TabIndex = 89
        Me.trackOpacity.TickFrequency = 10
        Me.trackOpacity.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trackOpacity.Value = 100
        '
        'lbWMUseGlow
        '
        Me.lbWMUseGlow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMUseGlow.AutoSize = True
        Me.lbWMUseGlow.BackColor = System.Drawing.Color.Transparent
        Me.lbWMUseGlow.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMUseGlow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.lbWMUseGlow.Location = New System.Drawing.Point(823, 110)
        Me.lbWMUseGlow.Name = "lbWMUseGlow"
        Me.lbWMUseGlow.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.lbWMUseGlow.Size = New System.Drawing.Size(67, 13)
        Me.lbWMUseGlow.TabIndex = 158
        Me.lbWMUseGlow.Text = "Glow Effect"
        Me.lbWMUseGlow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picWMLarge
        '
        Me.picWMLarge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMLarge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMLarge.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMLarge.Location = New System.Drawing.Point(521, 266)
        Me.picWMLarge.Name = "picWMLarge"
        Me.picWMLarge.Size = New System.Drawing.Size(18, 18)
        Me.picWMLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMLarge.TabIndex = 114
        Me.picWMLarge.TabStop = False
        '
        'picBC
        '
        Me.picBC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBC.BackColor = System.Drawing.Color.Transparent
        Me.picBC.Location = New System.Drawing.Point(830, 270)
        Me.picBC.Name = "picBC"
        Me.picBC.Size = New System.Drawing.Size(27, 42)
        Me.picBC.TabIndex = 181
        Me.picBC.TabStop = False
        '
        'lbWMMedium
        '
        Me.lbWMMedium.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMMedium.AutoSize = True
        Me.lbWMMedium.BackColor = System.Drawing.Color.Transparent
        Me.lbWMMedium.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMMedium.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMMedium.Location = New System.Drawing.Point(626, 268)
        Me.lbWMMedium.Name = "lbWMMedium"
        Me.lbWMMedium.Size = New System.Drawing.Size(52, 13)
        Me.lbWMMedium.TabIndex = 113
        Me.lbWMMedium.Text = "MEDIUM"
        '
        'picBL
        '
        Me.picBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBL.BackColor = System.Drawing.Color.Transparent
        Me.picBL.Location = New System.Drawing.Point(797, 270)
        Me.picBL.Name = "picBL"
        Me.picBL.Size = New System.Drawing.Size(27, 42)
        Me.picBL.TabIndex = 180
        Me.picBL.TabStop = False
        '
        'lbWMLarge
        '
        Me.lbWMLarge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMLarge.AutoSize = True
        Me.lbWMLarge.BackColor = System.Drawing.Color.Transparent
        Me.lbWMLarge.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMLarge.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMLarge.Location = New System.Drawing.Point(541, 269)
        Me.lbWMLarge.Name = "lbWMLarge"
        Me.lbWMLarge.Size = New System.Drawing.Size(40, 13)
        Me.lbWMLarge.TabIndex = 115
        Me.lbWMLarge.Text = "LARGE"
        '
        'picMR
        '
        Me.picMR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMR.BackColor = System.Drawing.Color.Transparent
        Me.picMR.Location = New System.Drawing.Point(863, 223)
        Me.picMR.Name = "picMR"
        Me.picMR.Size = New System.Drawing.Size(27, 42)
        Me.picMR.TabIndex = 179
        Me.picMR.TabStop = False
        '
        'lbWMMax
        '
        Me.lbWMMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMMax.AutoSize = True
        Me.lbWMMax.BackColor = System.Drawing.Color.Transparent
        Me.lbWMMax.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMMax.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMMax.Location = New System.Drawing.Point(465, 268)
        Me.lbWMMax.Name = "lbWMMax"
        Me.lbWMMax.Size = New System.Drawing.Size(31, 13)
        Me.lbWMMax.TabIndex = 106
        Me.lbWMMax.Text = "MAX"
        '
        'picMC
        '
        Me.picMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMC.BackColor = System.Drawing.Color.Transparent
        Me.picMC.Location = New System.Drawing.Point(830, 223)
        Me.picMC.Name = "picMC"
        Me.picMC.Size = New System.Drawing.Size(27, 42)
        Me.picMC.TabIndex = 178
        Me.picMC.TabStop = False
        '
        'picWMMedium
        '
        Me.picWMMedium.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMMedium.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMMedium.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMMedium.Location = New System.Drawing.Point(606, 266)
        Me.picWMMedium.Name = "picWMMedium"
        Me.picWMMedium.Size = New System.Drawing.Size(18, 18)
        Me.picWMMedium.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMMedium.TabIndex = 112
        Me.picWMMedium.TabStop = False
        '
        'picML
        '
        Me.picML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picML.BackColor = System.Drawing.Color.Transparent
        Me.picML.Location = New System.Drawing.Point(797, 223)
        Me.picML.Name = "picML"
        Me.picML.Size = New System.Drawing.Size(27, 42)
        Me.picML.TabIndex = 177
        Me.picML.TabStop = False
        '
        'picWMMax
        '
        Me.picWMMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMMax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMMax.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMMax.Location = New System.Drawing.Point(445, 266)
        Me.picWMMax.Name = "picWMMax"
        Me.picWMMax.Size = New System.Drawing.Size(18, 18)
        Me.picWMMax.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMMax.TabIndex = 101
        Me.picWMMax.TabStop = False
        '
        'lbWMSmall
        '
        Me.lbWMSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMSmall.AutoSize = True
        Me.lbWMSmall.BackColor = System.Drawing.Color.Transparent
        Me.lbWMSmall.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbWMSmall.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMSmall.Location = New System.Drawing.Point(723, 268)
        Me.lbWMSmall.Name = "lbWMSmall"
        Me.lbWMSmall.Size = New System.Drawing.Size(40, 13)
        Me.lbWMSmall.TabIndex = 111
        Me.lbWMSmall.Text = "SMALL"
        '
        'picTR
        '
        Me.picTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTR.BackColor = System.Drawing.Color.Transparent
        Me.picTR.Location = New System.Drawing.Point(863, 175)
        Me.picTR.Name = "picTR"
        Me.picTR.Size = New System.Drawing.Size(27, 42)
        Me.picTR.TabIndex = 176
        Me.picTR.TabStop = False
        '
        'picWMSmall
        '
        Me.picWMSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMSmall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMSmall.Image = Global.picManager.My.Resources.Resources.optButtonChecked
        Me.picWMSmall.Location = New System.Drawing.Point(703, 266)
        Me.picWMSmall.Name = "picWMSmall"
        Me.picWMSmall.Size = New System.Drawing.Size(18, 18)
        Me.picWMSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMSmall.TabIndex = 110
        Me.picWMSmall.TabStop = False
        '
        'picTC
        '
        Me.picTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTC.BackColor = System.Drawing.Color.Transparent
        Me.picTC.Location = New System.Drawing.Point(830, 175)
        Me.picTC.Name = "picTC"
        Me.picTC.Size = New System.Drawing.Size(27, 42)
        Me.picTC.TabIndex = 175
        Me.picTC.TabStop = False
        '
        'picTL
        '
        Me.picTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTL.BackColor = System.Drawing.Color.Transparent
        Me.picTL.Location = New System.Drawing.Point(797, 175)
        Me.picTL.Name = "picTL"
        Me.picTL.Size = New System.Drawing.Size(27, 42)
        Me.picTL.TabIndex = 174
        Me.picTL.TabStop = False
        '
        'lbLocation
        '
        Me.lbLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbLocation.BackColor = System.Drawing.Color.Transparent
        Me.lbLocation.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(63, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.lbLocation.Location = New System.Drawing.Point(800, 145)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(86, 27)
        Me.lbLocation.TabIndex = 173
        Me.lbLocation.Text = "WATERMARK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LOCATION"
        Me.lbLocation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'picWMUseGraphic
        '
        Me.picWMUseGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMUseGraphic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWMUseGraphic.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picWMUseGraphic.Location = New System.Drawing.Point(435, 27)
        Me.picWMUseGraphic.Name = "picWMUseGraphic"
        Me.picWMUseGraphic.Size = New System.Drawing.Size(18, 18)
        Me.picWMUseGraphic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMUseGraphic.TabIndex = 172
        Me.picWMUseGraphic.TabStop = False
        '
        'picHelpWMark
        '
        Me.picHelpWMark.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picHelpWMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpWMark.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpWMark.Location = New System.Drawing.Point(764, 129)
        Me.picHelpWMark.Name = "picHelpWMark"
        Me.picHelpWMark.Size = New System.Drawing.Size(19, 19)
        Me.picHelpWMark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpWMark.TabIndex = 171
        Me.picHelpWMark.TabStop = False
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label41.Location = New System.Drawing.Point(435, 133)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(212, 15)
        Me.Label41.TabIndex = 168
        Me.Label41.Text = "Text/Macro To  Be Used As Watermark"
        '
        'panGlowColor
        '
        Me.panGlowColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panGlowColor.BackColor = System.Drawing.Color.White
        Me.panGlowColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panGlowColor.Controls.Add(Me.lbGlowColor)
        Me.panGlowColor.Location = New System.Drawing.Point(803, 127)
        Me.panGlowColor.Name = "panGlowColor"
        Me.panGlowColor.Size = New System.Drawing.Size(90, 15)
        Me.panGlowColor.TabIndex = 167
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
        'panFontColor
        '
        Me.panFontColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panFontColor.BackColor = System.Drawing.Color.Black
        Me.panFontColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panFontColor.Controls.Add(Me.lbFontColor)
        Me.panFontColor.Location = New System.Drawing.Point(803, 89)
        Me.panFontColor.Name = "panFontColor"
        Me.panFontColor.Size = New System.Drawing.Size(90, 15)
        Me.panFontColor.TabIndex = 166
        '
        'lbFontColor
        '
        Me.lbFontColor.BackColor = System.Drawing.Color.Transparent
        Me.lbFontColor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbFontColor.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbFontColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer))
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
        Me.picWMFontSelect.Image = Global.picManager.My.Resources.Resources.btnFont30
        Me.picWMFontSelect.Location = New System.Drawing.Point(770, 89)
        Me.picWMFontSelect.Name = "picWMFontSelect"
        Me.picWMFontSelect.Size = New System.Drawing.Size(28, 28)
        Me.picWMFontSelect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMFontSelect.TabIndex = 164
        Me.picWMFontSelect.TabStop = False
        '
        'lbWMFont
        '
        Me.lbWMFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMFont.BackColor = System.Drawing.Color.Transparent
        Me.lbWMFont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbWMFont.Location = New System.Drawing.Point(439, 89)
        Me.lbWMFont.Name = "lbWMFont"
        Me.lbWMFont.Size = New System.Drawing.Size(324, 28)
        Me.lbWMFont.TabIndex = 163
        '
        'txWMText
        '
        Me.txWMText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txWMText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txWMText.Location = New System.Drawing.Point(437, 153)
        Me.txWMText.Multiline = True
        Me.txWMText.Name = "txWMText"
        Me.txWMText.Size = New System.Drawing.Size(346, 75)
        Me.txWMText.TabIndex = 162
        '
        'picWMGetGraphic
        '
        Me.picWMGetGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picWMGetGraphic.Image = CType(resources.GetObject("picWMGetGraphic.Image"), System.Drawing.Image)
        Me.picWMGetGraphic.Location = New System.Drawing.Point(865, 42)
        Me.picWMGetGraphic.Name = "picWMGetGraphic"
        Me.picWMGetGraphic.Size = New System.Drawing.Size(30, 30)
        Me.picWMGetGraphic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWMGetGraphic.TabIndex = 161
        Me.picWMGetGraphic.TabStop = False
        '
        'lbWMUseGraphic
        '
        Me.lbWMUseGraphic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbWMUseGraphic.AutoSize = True
        Me.lbWMUseGraphic.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMUseGraphic.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMUseGraphic.Location = New System.Drawing.Point(455, 28)
        Me.lbWMUseGraphic.Name = "lbWMUseGraphic"
        Me.lbWMUseGraphic.Size = New System.Drawing.Size(184, 15)
        Me.lbWMUseGraphic.TabIndex = 160
        Me.lbWMUseGraphic.Text = "Use Existing Image As Watermark"
        '
        'txWMGraphicPath
        '
        Me.txWMGraphicPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txWMGraphicPath.BackColor = System.Drawing.Color.White
        Me.txWMGraphicPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txWMGraphicPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txWMGraphicPath.ForeColor = System.Drawing.Color.Silver
        Me.txWMGraphicPath.Location = New System.Drawing.Point(437, 50)
        Me.txWMGraphicPath.Name = "txWMGraphicPath"
        Me.txWMGraphicPath.ReadOnly = True
        Me.txWMGraphicPath.Size = New System.Drawing.Size(423, 16)
        Me.txWMGraphicPath.TabIndex = 159
        Me.txWMGraphicPath.Text = "[ Please select a graphic file to be used as watermark ]"
        '
        'picTDateOverwrite
        '
        Me.picTDateOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTDateOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picTDateOverwrite.Location = New System.Drawing.Point(10, 27)
        Me.picTDateOverwrite.Name = "picTDateOverwrite"
        Me.picTDateOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picTDateOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTDateOverwrite.TabIndex = 0
        Me.picTDateOverwrite.TabStop = False
        '
        'picHelpAuthor
        '
        Me.picHelpAuthor.BackColor = System.Drawing.Color.Transparent
        Me.picHelpAuthor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpAuthor.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpAuthor.Location = New System.Drawing.Point(395, 122)
        Me.picHelpAuthor.Name = "picHelpAuthor"
        Me.picHelpAuthor.Size = New System.Drawing.Size(19, 19)
        Me.picHelpAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpAuthor.TabIndex = 89
        Me.picHelpAuthor.TabStop = False
        '
        'picHelpTDate
        '
        Me.picHelpTDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpTDate.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpTDate.Location = New System.Drawing.Point(395, 26)
        Me.picHelpTDate.Name = "picHelpTDate"
        Me.picHelpTDate.Size = New System.Drawing.Size(19, 19)
        Me.picHelpTDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpTDate.TabIndex = 88
        Me.picHelpTDate.TabStop = False
        '
        'picHelpGPS
        '
        Me.picHelpGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpGPS.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpGPS.Location = New System.Drawing.Point(395, 327)
        Me.picHelpGPS.Name = "picHelpGPS"
        Me.picHelpGPS.Size = New System.Drawing.Size(19, 19)
        Me.picHelpGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpGPS.TabIndex = 91
        Me.picHelpGPS.TabStop = False
        '
        'lbTDateOverwrite
        '
        Me.lbTDateOverwrite.AutoSize = True
        Me.lbTDateOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbTDateOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTDateOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbTDateOverwrite.Location = New System.Drawing.Point(31, 28)
        Me.lbTDateOverwrite.Name = "lbTDateOverwrite"
        Me.lbTDateOverwrite.Size = New System.Drawing.Size(127, 15)
        Me.lbTDateOverwrite.TabIndex = 6
        Me.lbTDateOverwrite.Text = "Overwrite 'Taken Date'"
        Me.lbTDateOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label19.Location = New System.Drawing.Point(207, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "Days"
        '
        'picHelpDescription
        '
        Me.picHelpDescription.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHelpDescription.Image = Global.picManager.My.Resources.Resources.btnHelp19
        Me.picHelpDescription.Location = New System.Drawing.Point(395, 261)
        Me.picHelpDescription.Name = "picHelpDescription"
        Me.picHelpDescription.Size = New System.Drawing.Size(19, 19)
        Me.picHelpDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHelpDescription.TabIndex = 90
        Me.picHelpDescription.TabStop = False
        '
        'cmbDays
        '
        Me.cmbDays.DropDownHeight = 262
        Me.cmbDays.FormattingEnabled = True
        Me.cmbDays.IntegralHeight = False
        Me.cmbDays.Location = New System.Drawing.Point(211, 71)
        Me.cmbDays.Name = "cmbDays"
        Me.cmbDays.Size = New System.Drawing.Size(47, 21)
        Me.cmbDays.TabIndex = 71
        '
        'picSetTitle
        '
        Me.picSetTitle.BackColor = System.Drawing.Color.Silver
        Me.picSetTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSetTitle.Image = Global.picManager.My.Resources.Resources.btnSettings19
        Me.picSetTitle.Location = New System.Drawing.Point(370, 192)
        Me.picSetTitle.Name = "picSetTitle"
        Me.picSetTitle.Size = New System.Drawing.Size(19, 19)
        Me.picSetTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSetTitle.TabIndex = 87
        Me.picSetTitle.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label20.Location = New System.Drawing.Point(364, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "Seconds"
        '
        'picDescriptionOverwrite
        '
        Me.picDescriptionOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDescriptionOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picDescriptionOverwrite.Location = New System.Drawing.Point(12, 263)
        Me.picDescriptionOverwrite.Name = "picDescriptionOverwrite"
        Me.picDescriptionOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picDescriptionOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDescriptionOverwrite.TabIndex = 0
        Me.picDescriptionOverwrite.TabStop = False
        '
        'cmbHours
        '
        Me.cmbHours.DropDownHeight = 262
        Me.cmbHours.DropDownWidth = 40
        Me.cmbHours.FormattingEnabled = True
        Me.cmbHours.IntegralHeight = False
        Me.cmbHours.Location = New System.Drawing.Point(268, 71)
        Me.cmbHours.Name = "cmbHours"
        Me.cmbHours.Size = New System.Drawing.Size(40, 21)
        Me.cmbHours.TabIndex = 75
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(21, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 86
        Me.Label12.Text = "DESCRIPTION"
        '
        'cmbSeconds
        '
        Me.cmbSeconds.DropDownHeight = 262
        Me.cmbSeconds.FormattingEnabled = True
        Me.cmbSeconds.IntegralHeight = False
        Me.cmbSeconds.Location = New System.Drawing.Point(368, 71)
        Me.cmbSeconds.Name = "cmbSeconds"
        Me.cmbSeconds.Size = New System.Drawing.Size(40, 21)
        Me.cmbSeconds.TabIndex = 79
        '
        'picTitleOverwrite
        '
        Me.picTitleOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picTitleOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picTitleOverwrite.Location = New System.Drawing.Point(10, 194)
        Me.picTitleOverwrite.Name = "picTitleOverwrite"
        Me.picTitleOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picTitleOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitleOverwrite.TabIndex = 0
        Me.picTitleOverwrite.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label21.Location = New System.Drawing.Point(263, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = "Hours"
        '
        'lbDescriptionOverwrite
        '
        Me.lbDescriptionOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbDescriptionOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDescriptionOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbDescriptionOverwrite.Location = New System.Drawing.Point(31, 264)
        Me.lbDescriptionOverwrite.Name = "lbDescriptionOverwrite"
        Me.lbDescriptionOverwrite.Size = New System.Drawing.Size(170, 15)
        Me.lbDescriptionOverwrite.TabIndex = 6
        Me.lbDescriptionOverwrite.Text = "Overwrite Existing Description"
        Me.lbDescriptionOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(21, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 13)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "PHOTO TAKEN DATE"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label22.Location = New System.Drawing.Point(313, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "Minutes"
        '
        'txTitle
        '
        Me.txTitle.BackColor = System.Drawing.Color.White
        Me.txTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txTitle.Location = New System.Drawing.Point(93, 216)
        Me.txTitle.Name = "txTitle"
        Me.txTitle.Size = New System.Drawing.Size(300, 15)
        Me.txTitle.TabIndex = 10
        '
        'cmbMinutes
        '
        Me.cmbMinutes.DropDownHeight = 262
        Me.cmbMinutes.DropDownWidth = 40
        Me.cmbMinutes.FormattingEnabled = True
        Me.cmbMinutes.IntegralHeight = False
        Me.cmbMinutes.Location = New System.Drawing.Point(318, 71)
        Me.cmbMinutes.Name = "cmbMinutes"
        Me.cmbMinutes.Size = New System.Drawing.Size(40, 21)
        Me.cmbMinutes.TabIndex = 77
        '
        'txDescription
        '
        Me.txDescription.BackColor = System.Drawing.Color.White
        Me.txDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txDescription.Location = New System.Drawing.Point(16, 285)
        Me.txDescription.Multiline = True
        Me.txDescription.Name = "txDescription"
        Me.txDescription.Size = New System.Drawing.Size(396, 27)
        Me.txDescription.TabIndex = 10
        '
        'lbOffSetTD
        '
        Me.lbOffSetTD.BackColor = System.Drawing.Color.Transparent
        Me.lbOffSetTD.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOffSetTD.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbOffSetTD.Location = New System.Drawing.Point(31, 51)
        Me.lbOffSetTD.Name = "lbOffSetTD"
        Me.lbOffSetTD.Size = New System.Drawing.Size(172, 45)
        Me.lbOffSetTD.TabIndex = 28
        Me.lbOffSetTD.Text = "Adjust Current By:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Select negative numbers to subtract" & _
            " values)"
        '
        'lbTitleOverwrite
        '
        Me.lbTitleOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbTitleOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitleOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbTitleOverwrite.Location = New System.Drawing.Point(29, 196)
        Me.lbTitleOverwrite.Name = "lbTitleOverwrite"
        Me.lbTitleOverwrite.Size = New System.Drawing.Size(133, 15)
        Me.lbTitleOverwrite.TabIndex = 6
        Me.lbTitleOverwrite.Text = "Overwrite Existing Title"
        Me.lbTitleOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbUseFDateAsTD
        '
        Me.lbUseFDateAsTD.BackColor = System.Drawing.Color.Transparent
        Me.lbUseFDateAsTD.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUseFDateAsTD.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbUseFDateAsTD.Location = New System.Drawing.Point(181, 29)
        Me.lbUseFDateAsTD.Name = "lbUseFDateAsTD"
        Me.lbUseFDateAsTD.Size = New System.Drawing.Size(234, 15)
        Me.lbUseFDateAsTD.TabIndex = 27
        Me.lbUseFDateAsTD.Text = "Use File Date (Last Modified or Created)"
        '
        'picRemoveGPS
        '
        Me.picRemoveGPS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRemoveGPS.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picRemoveGPS.Location = New System.Drawing.Point(10, 327)
        Me.picRemoveGPS.Name = "picRemoveGPS"
        Me.picRemoveGPS.Size = New System.Drawing.Size(18, 18)
        Me.picRemoveGPS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRemoveGPS.TabIndex = 0
        Me.picRemoveGPS.TabStop = False
        '
        'picUseFDateAsTD
        '
        Me.picUseFDateAsTD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picUseFDateAsTD.Image = Global.picManager.My.Resources.Resources.chkBox18NotSure
        Me.picUseFDateAsTD.Location = New System.Drawing.Point(161, 27)
        Me.picUseFDateAsTD.Name = "picUseFDateAsTD"
        Me.picUseFDateAsTD.Size = New System.Drawing.Size(18, 18)
        Me.picUseFDateAsTD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picUseFDateAsTD.TabIndex = 25
        Me.picUseFDateAsTD.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(22, 174)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "TITLE"
        '
        'picOffsetTDate
        '
        Me.picOffsetTDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picOffsetTDate.Image = Global.picManager.My.Resources.Resources.chkBox18NotSure
        Me.picOffsetTDate.Location = New System.Drawing.Point(10, 51)
        Me.picOffsetTDate.Name = "picOffsetTDate"
        Me.picOffsetTDate.Size = New System.Drawing.Size(18, 18)
        Me.picOffsetTDate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOffsetTDate.TabIndex = 26
        Me.picOffsetTDate.TabStop = False
        '
        'lbRemoveGPS
        '
        Me.lbRemoveGPS.BackColor = System.Drawing.Color.Transparent
        Me.lbRemoveGPS.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRemoveGPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.lbRemoveGPS.Location = New System.Drawing.Point(29, 329)
        Me.lbRemoveGPS.Name = "lbRemoveGPS"
        Me.lbRemoveGPS.Size = New System.Drawing.Size(241, 15)
        Me.lbRemoveGPS.TabIndex = 6
        Me.lbRemoveGPS.Text = "Remove Picture Location (GPS) Information."
        Me.lbRemoveGPS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(21, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "AUTHOR"
        '
        'lbAuthorOverwrite
        '
        Me.lbAuthorOverwrite.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorOverwrite.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAuthorOverwrite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbAuthorOverwrite.Location = New System.Drawing.Point(29, 125)
        Me.lbAuthorOverwrite.Name = "lbAuthorOverwrite"
        Me.lbAuthorOverwrite.Size = New System.Drawing.Size(241, 15)
        Me.lbAuthorOverwrite.TabIndex = 6
        Me.lbAuthorOverwrite.Text = "Overwrite Existing Author"
        Me.lbAuthorOverwrite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txAuthor
        '
        Me.txAuthor.BackColor = System.Drawing.Color.White
        Me.txAuthor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txAuthor.Location = New System.Drawing.Point(109, 146)
        Me.txAuthor.Name = "txAuthor"
        Me.txAuthor.Size = New System.Drawing.Size(303, 15)
        Me.txAuthor.TabIndex = 10
        '
        'picAuthorOverwrite
        '
        Me.picAuthorOverwrite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picAuthorOverwrite.Image = Global.picManager.My.Resources.Resources.chkBox18UnCheck
        Me.picAuthorOverwrite.Location = New System.Drawing.Point(10, 124)
        Me.picAuthorOverwrite.Name = "picAuthorOverwrite"
        Me.picAuthorOverwrite.Size = New System.Drawing.Size(18, 18)
        Me.picAuthorOverwrite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthorOverwrite.TabIndex = 0
        Me.picAuthorOverwrite.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(1, 1)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(931, 30)
        Me.lbDragBar.TabIndex = 117
        Me.lbDragBar.Text = "Photo Manager - Defaults Setup Wizard"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panSTabProcOpt02
        '
        Me.panSTabProcOpt02.BackColor = System.Drawing.Color.Transparent
        Me.panSTabProcOpt02.BackgroundImage = Global.picManager.My.Resources.Resources.dstubNoSelect
        Me.panSTabProcOpt02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panSTabProcOpt02.Controls.Add(Me.lbStab02)
        Me.panSTabProcOpt02.Location = New System.Drawing.Point(195, 42)
        Me.panSTabProcOpt02.Name = "panSTabProcOpt02"
        Me.panSTabProcOpt02.Size = New System.Drawing.Size(170, 24)
        Me.panSTabProcOpt02.TabIndex = 119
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
        Me.lbStab02.Size = New System.Drawing.Size(170, 24)
        Me.lbStab02.TabIndex = 1
        Me.lbStab02.Text = "EXIF AND WATERMARK"
        Me.lbStab02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panSTabProcOpt01
        '
        Me.panSTabProcOpt01.BackColor = System.Drawing.Color.Transparent
        Me.panSTabProcOpt01.BackgroundImage = Global.picManager.My.Resources.Resources.dStub01
        Me.panSTabProcOpt01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panSTabProcOpt01.Controls.Add(Me.lbStab01)
        Me.panSTabProcOpt01.Location = New System.Drawing.Point(10, 42)
        Me.panSTabProcOpt01.Name = "panSTabProcOpt01"
        Me.panSTabProcOpt01.Size = New System.Drawing.Size(170, 24)
        Me.panSTabProcOpt01.TabIndex = 118
        '
        'lbStab01
        '
        Me.lbStab01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStab01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStab01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.lbStab01.Location = New System.Drawing.Point(0, 0)
        Me.lbStab01.Name = "lbStab01"
        Me.lbStab01.Size = New System.Drawing.Size(170, 24)
        Me.lbStab01.TabIndex = 0
        Me.lbStab01.Text = "GENERAL AND PROCESSING"
        Me.lbStab01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = Global.picManager.My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(899, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 115
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = Global.picManager.My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(35, 3)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 116
        Me.picLogo.TabStop = False
        '
        'sbarStripDefaults
        '
        Me.sbarStripDefaults.BackgroundImage = Global.picManager.My.Resources.Resources.BlackGlossy40
        Me.sbarStripDefaults.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripDefaults.Location = New System.Drawing.Point(0, 453)
        Me.sbarStripDefaults.Name = "sbarStripDefaults"
        Me.sbarStripDefaults.Size = New System.Drawing.Size(934, 22)
        Me.sbarStripDefaults.TabIndex = 120
        Me.sbarStripDefaults.Text = "StatusStrip1"
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = Global.picManager.My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(884, 420)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 137
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = Global.picManager.My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(764, 420)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 136
        Me.picSave.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = False
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(800, 427)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 17)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "OR CANCEL"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = False
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(462, 427)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 17)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "SAVE CURRENTLY SELECTED DEFAULT SETTINGS"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fDefaults
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(934, 475)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.sbarStripDefaults)
        Me.Controls.Add(Me.panSTabProcOpt02)
        Me.Controls.Add(Me.panSTabProcOpt01)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.panDefaults01)
        Me.Controls.Add(Me.panDefaults02)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fDefaults"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fDefaults"
        Me.panDefaults01.ResumeLayout(False)
        Me.panDefaults01.PerformLayout()
        CType(Me.picHelpFSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExtraHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpDateFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSourcePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeMid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpFixRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubFoldersCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFixRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFilterByDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSizeTiny, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCDVD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlusMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReducePicSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHDrive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTargetRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseFileDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseTakenDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDefaults02.ResumeLayout(False)
        Me.panDefaults02.PerformLayout()
        CType(Me.picWMTextWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMUseGlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMMedium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMUseGraphic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpWMark, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panGlowColor.ResumeLayout(False)
        Me.panFontColor.ResumeLayout(False)
        CType(Me.picWMFontSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWMGetGraphic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTDateOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpTDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHelpDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSetTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDescriptionOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitleOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveGPS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUseFDateAsTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOffsetTDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthorOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSTabProcOpt02.ResumeLayout(False)
        Me.panSTabProcOpt01.ResumeLayout(False)
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
