<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fGridView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fGridView))
        Me.lstPicList = New System.Windows.Forms.ListView()
        Me.hdCheck = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdPath = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdOrient = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdTakenDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdFleDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.hdAuthor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ctmnuGridMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCheckAllSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnCheckAllSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepCT001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckAllPortrait = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnCheckAllPortrait = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepCT002 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckAllLandscape = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnCheckAllLandscape = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepCT003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckAllMismatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnCheckAllMismatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepCT004 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnCheckAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbFullPath = New System.Windows.Forms.Label()
        Me.lbItemCount = New System.Windows.Forms.Label()
        Me.lbFileSize = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.lbShowPreview = New System.Windows.Forms.Label()
        Me.picFixExifMismatch = New System.Windows.Forms.PictureBox()
        Me.picSlideshow = New System.Windows.Forms.PictureBox()
        Me.picGeoLocation = New System.Windows.Forms.PictureBox()
        Me.picShowPhoto = New System.Windows.Forms.PictureBox()
        Me.picDateTaken = New System.Windows.Forms.PictureBox()
        Me.picRotateLeft = New System.Windows.Forms.PictureBox()
        Me.picRotateRight = New System.Windows.Forms.PictureBox()
        Me.picTitle = New System.Windows.Forms.PictureBox()
        Me.picFullScreen = New System.Windows.Forms.PictureBox()
        Me.picExifInfo = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.sbarStripGrid = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarExMsg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picAuthor = New System.Windows.Forms.PictureBox()
        Me.ctmnuGridMenu.SuspendLayout()
        CType(Me.picFixExifMismatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSlideshow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGeoLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShowPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDateTaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstPicList
        '
        Me.lstPicList.BackColor = System.Drawing.Color.White
        Me.lstPicList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstPicList.CheckBoxes = True
        Me.lstPicList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdCheck, Me.hdName, Me.hdPath, Me.hdOrient, Me.hdTakenDate, Me.hdFleDate, Me.hdAuthor})
        Me.lstPicList.ContextMenuStrip = Me.ctmnuGridMenu
        Me.lstPicList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPicList.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lstPicList.FullRowSelect = True
        Me.lstPicList.Location = New System.Drawing.Point(15, 45)
        Me.lstPicList.Name = "lstPicList"
        Me.lstPicList.OwnerDraw = True
        Me.lstPicList.Size = New System.Drawing.Size(945, 341)
        Me.lstPicList.TabIndex = 103
        Me.lstPicList.UseCompatibleStateImageBehavior = False
        Me.lstPicList.View = System.Windows.Forms.View.Details
        '
        'hdCheck
        '
        Me.hdCheck.Text = ""
        Me.hdCheck.Width = 20
        '
        'hdName
        '
        Me.hdName.Text = "NAME"
        Me.hdName.Width = 200
        '
        'hdPath
        '
        Me.hdPath.Text = "FOLDER"
        Me.hdPath.Width = 230
        '
        'hdOrient
        '
        Me.hdOrient.Text = "ORIENTATION"
        Me.hdOrient.Width = 82
        '
        'hdTakenDate
        '
        Me.hdTakenDate.Text = "TAKEN DATE"
        Me.hdTakenDate.Width = 136
        '
        'hdFleDate
        '
        Me.hdFleDate.Text = "FILE DATE"
        Me.hdFleDate.Width = 136
        '
        'hdAuthor
        '
        Me.hdAuthor.Text = "AUTHOR"
        Me.hdAuthor.Width = 130
        '
        'ctmnuGridMenu
        '
        Me.ctmnuGridMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckAllSelected, Me.mnuUnCheckAllSelected, Me.sepCT001, Me.mnuCheckAllPortrait, Me.mnuUnCheckAllPortrait, Me.sepCT002, Me.mnuCheckAllLandscape, Me.mnuUnCheckAllLandscape, Me.sepCT003, Me.mnuCheckAllMismatch, Me.mnuUnCheckAllMismatch, Me.sepCT004, Me.mnuCheckAll, Me.mnuUnCheckAll})
        Me.ctmnuGridMenu.Name = "ctmnuGridMenu"
        Me.ctmnuGridMenu.Size = New System.Drawing.Size(214, 310)
        '
        'mnuCheckAllSelected
        '
        Me.mnuCheckAllSelected.Image = My.Resources.Resources.mnuCheck_Selected
        Me.mnuCheckAllSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCheckAllSelected.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCheckAllSelected.Name = "mnuCheckAllSelected"
        Me.mnuCheckAllSelected.Size = New System.Drawing.Size(213, 26)
        Me.mnuCheckAllSelected.Text = "Check All Selected"
        '
        'mnuUnCheckAllSelected
        '
        Me.mnuUnCheckAllSelected.Image = My.Resources.Resources.mnuUnCheck_Selected
        Me.mnuUnCheckAllSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuUnCheckAllSelected.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuUnCheckAllSelected.Name = "mnuUnCheckAllSelected"
        Me.mnuUnCheckAllSelected.Size = New System.Drawing.Size(213, 26)
        Me.mnuUnCheckAllSelected.Text = "Un-Chek All 'Selected'"
        '
        'sepCT001
        '
        Me.sepCT001.Name = "sepCT001"
        Me.sepCT001.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCheckAllPortrait
        '
        Me.mnuCheckAllPortrait.Image = My.Resources.Resources.mnuCheck_Portrait
        Me.mnuCheckAllPortrait.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCheckAllPortrait.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCheckAllPortrait.Name = "mnuCheckAllPortrait"
        Me.mnuCheckAllPortrait.Size = New System.Drawing.Size(213, 26)
        Me.mnuCheckAllPortrait.Text = "Check All 'Portrait'"
        '
        'mnuUnCheckAllPortrait
        '
        Me.mnuUnCheckAllPortrait.Image = My.Resources.Resources.mnuUnCheck_Portrait
        Me.mnuUnCheckAllPortrait.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuUnCheckAllPortrait.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuUnCheckAllPortrait.Name = "mnuUnCheckAllPortrait"
        Me.mnuUnCheckAllPortrait.Size = New System.Drawing.Size(213, 26)
        Me.mnuUnCheckAllPortrait.Text = "Un-Check All 'Portrait'"
        '
        'sepCT002
        '
        Me.sepCT002.Name = "sepCT002"
        Me.sepCT002.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCheckAllLandscape
        '
        Me.mnuCheckAllLandscape.Image = My.Resources.Resources.mnuCheck_Landscape
        Me.mnuCheckAllLandscape.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCheckAllLandscape.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCheckAllLandscape.Name = "mnuCheckAllLandscape"
        Me.mnuCheckAllLandscape.Size = New System.Drawing.Size(213, 26)
        Me.mnuCheckAllLandscape.Text = "Check All 'Landscape'"
        '
        'mnuUnCheckAllLandscape
        '
        Me.mnuUnCheckAllLandscape.Image = My.Resources.Resources.mnuUnCheck_Landscape
        Me.mnuUnCheckAllLandscape.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuUnCheckAllLandscape.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuUnCheckAllLandscape.Name = "mnuUnCheckAllLandscape"
        Me.mnuUnCheckAllLandscape.Size = New System.Drawing.Size(213, 26)
        Me.mnuUnCheckAllLandscape.Text = "Un-Check All 'Landscape'"
        '
        'sepCT003
        '
        Me.sepCT003.Name = "sepCT003"
        Me.sepCT003.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCheckAllMismatch
        '
        Me.mnuCheckAllMismatch.Image = My.Resources.Resources.mnuCheck_Mismatch
        Me.mnuCheckAllMismatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCheckAllMismatch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCheckAllMismatch.Name = "mnuCheckAllMismatch"
        Me.mnuCheckAllMismatch.Size = New System.Drawing.Size(213, 26)
        Me.mnuCheckAllMismatch.Text = "Chek All 'Mismatch'"
        '
        'mnuUnCheckAllMismatch
        '
        Me.mnuUnCheckAllMismatch.Image = My.Resources.Resources.mnuUnCheck_Mismatch
        Me.mnuUnCheckAllMismatch.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuUnCheckAllMismatch.Name = "mnuUnCheckAllMismatch"
        Me.mnuUnCheckAllMismatch.Size = New System.Drawing.Size(213, 26)
        Me.mnuUnCheckAllMismatch.Text = "Un-Check All 'Mismatch'"
        '
        'sepCT004
        '
        Me.sepCT004.Name = "sepCT004"
        Me.sepCT004.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCheckAll
        '
        Me.mnuCheckAll.Image = My.Resources.Resources.mnuCheck_All
        Me.mnuCheckAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCheckAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCheckAll.Name = "mnuCheckAll"
        Me.mnuCheckAll.Size = New System.Drawing.Size(213, 26)
        Me.mnuCheckAll.Text = "Check All"
        '
        'mnuUnCheckAll
        '
        Me.mnuUnCheckAll.Image = My.Resources.Resources.mnuUnCheck_All
        Me.mnuUnCheckAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuUnCheckAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuUnCheckAll.Name = "mnuUnCheckAll"
        Me.mnuUnCheckAll.Size = New System.Drawing.Size(213, 26)
        Me.mnuUnCheckAll.Text = "Un-Check All"
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(2, 2)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(1010, 31)
        Me.lbDragBar.TabIndex = 108
        Me.lbDragBar.Text = "                           Digital Photo Manager by Acme Imaging Ltd.  "
        '
        'lbFullPath
        '
        Me.lbFullPath.BackColor = System.Drawing.Color.Transparent
        Me.lbFullPath.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbFullPath.Location = New System.Drawing.Point(349, 392)
        Me.lbFullPath.Name = "lbFullPath"
        Me.lbFullPath.Size = New System.Drawing.Size(507, 13)
        Me.lbFullPath.TabIndex = 109
        Me.lbFullPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbItemCount
        '
        Me.lbItemCount.BackColor = System.Drawing.Color.Transparent
        Me.lbItemCount.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbItemCount.Location = New System.Drawing.Point(12, 392)
        Me.lbItemCount.Name = "lbItemCount"
        Me.lbItemCount.Size = New System.Drawing.Size(333, 13)
        Me.lbItemCount.TabIndex = 110
        '
        'lbFileSize
        '
        Me.lbFileSize.BackColor = System.Drawing.Color.Transparent
        Me.lbFileSize.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbFileSize.Location = New System.Drawing.Point(12, 408)
        Me.lbFileSize.Name = "lbFileSize"
        Me.lbFileSize.Size = New System.Drawing.Size(159, 13)
        Me.lbFileSize.TabIndex = 118
        '
        'lbTitle
        '
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Location = New System.Drawing.Point(175, 408)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(821, 13)
        Me.lbTitle.TabIndex = 119
        '
        'lbShowPreview
        '
        Me.lbShowPreview.AutoSize = True
        Me.lbShowPreview.BackColor = System.Drawing.Color.Transparent
        Me.lbShowPreview.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbShowPreview.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbShowPreview.Location = New System.Drawing.Point(882, 391)
        Me.lbShowPreview.Margin = New System.Windows.Forms.Padding(0)
        Me.lbShowPreview.Name = "lbShowPreview"
        Me.lbShowPreview.Size = New System.Drawing.Size(77, 15)
        Me.lbShowPreview.TabIndex = 6
        Me.lbShowPreview.Text = "Show Picture"
        Me.lbShowPreview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picFixExifMismatch
        '
        Me.picFixExifMismatch.BackColor = System.Drawing.Color.Transparent
        Me.picFixExifMismatch.Image = My.Resources.Resources.btnSynchEXIF30
        Me.picFixExifMismatch.Location = New System.Drawing.Point(965, 194)
        Me.picFixExifMismatch.Name = "picFixExifMismatch"
        Me.picFixExifMismatch.Size = New System.Drawing.Size(30, 30)
        Me.picFixExifMismatch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFixExifMismatch.TabIndex = 122
        Me.picFixExifMismatch.TabStop = False
        '
        'picSlideshow
        '
        Me.picSlideshow.BackColor = System.Drawing.Color.Transparent
        Me.picSlideshow.Image = My.Resources.Resources.btnSlideshow30
        Me.picSlideshow.Location = New System.Drawing.Point(965, 374)
        Me.picSlideshow.Name = "picSlideshow"
        Me.picSlideshow.Size = New System.Drawing.Size(30, 30)
        Me.picSlideshow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSlideshow.TabIndex = 120
        Me.picSlideshow.TabStop = False
        '
        'picGeoLocation
        '
        Me.picGeoLocation.BackColor = System.Drawing.Color.Transparent
        Me.picGeoLocation.Image = My.Resources.Resources.brnGeoNoData30
        Me.picGeoLocation.Location = New System.Drawing.Point(965, 338)
        Me.picGeoLocation.Name = "picGeoLocation"
        Me.picGeoLocation.Size = New System.Drawing.Size(30, 30)
        Me.picGeoLocation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGeoLocation.TabIndex = 121
        Me.picGeoLocation.TabStop = False
        '
        'picShowPhoto
        '
        Me.picShowPhoto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picShowPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picShowPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picShowPhoto.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picShowPhoto.Location = New System.Drawing.Point(862, 390)
        Me.picShowPhoto.Name = "picShowPhoto"
        Me.picShowPhoto.Size = New System.Drawing.Size(18, 18)
        Me.picShowPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picShowPhoto.TabIndex = 0
        Me.picShowPhoto.TabStop = False
        '
        'picDateTaken
        '
        Me.picDateTaken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picDateTaken.BackColor = System.Drawing.Color.Transparent
        Me.picDateTaken.Image = My.Resources.Resources.bntPicDate30
        Me.picDateTaken.Location = New System.Drawing.Point(965, 230)
        Me.picDateTaken.Name = "picDateTaken"
        Me.picDateTaken.Size = New System.Drawing.Size(30, 30)
        Me.picDateTaken.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDateTaken.TabIndex = 117
        Me.picDateTaken.TabStop = False
        '
        'picRotateLeft
        '
        Me.picRotateLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRotateLeft.BackColor = System.Drawing.Color.Transparent
        Me.picRotateLeft.Image = My.Resources.Resources.bntRotateLeft30
        Me.picRotateLeft.Location = New System.Drawing.Point(965, 122)
        Me.picRotateLeft.Name = "picRotateLeft"
        Me.picRotateLeft.Size = New System.Drawing.Size(30, 30)
        Me.picRotateLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateLeft.TabIndex = 116
        Me.picRotateLeft.TabStop = False
        '
        'picRotateRight
        '
        Me.picRotateRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picRotateRight.BackColor = System.Drawing.Color.Transparent
        Me.picRotateRight.Image = My.Resources.Resources.bntRotateRight30
        Me.picRotateRight.Location = New System.Drawing.Point(965, 158)
        Me.picRotateRight.Name = "picRotateRight"
        Me.picRotateRight.Size = New System.Drawing.Size(30, 30)
        Me.picRotateRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateRight.TabIndex = 115
        Me.picRotateRight.TabStop = False
        '
        'picTitle
        '
        Me.picTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTitle.BackColor = System.Drawing.Color.Transparent
        Me.picTitle.Image = My.Resources.Resources.btnTitle30
        Me.picTitle.Location = New System.Drawing.Point(965, 302)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(30, 30)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTitle.TabIndex = 113
        Me.picTitle.TabStop = False
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Transparent
        Me.picFullScreen.Image = My.Resources.Resources.bntFullScreen30
        Me.picFullScreen.Location = New System.Drawing.Point(965, 50)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(30, 30)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 112
        Me.picFullScreen.TabStop = False
        '
        'picExifInfo
        '
        Me.picExifInfo.BackColor = System.Drawing.Color.Transparent
        Me.picExifInfo.Image = CType(resources.GetObject("picExifInfo.Image"), System.Drawing.Image)
        Me.picExifInfo.Location = New System.Drawing.Point(965, 86)
        Me.picExifInfo.Name = "picExifInfo"
        Me.picExifInfo.Size = New System.Drawing.Size(30, 30)
        Me.picExifInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExifInfo.TabIndex = 111
        Me.picExifInfo.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(979, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(25, 25)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 106
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(38, 5)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(51, 24)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 107
        Me.picLogo.TabStop = False
        '
        'sbarStripGrid
        '
        Me.sbarStripGrid.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStripGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})
        Me.sbarStripGrid.Location = New System.Drawing.Point(0, 438)
        Me.sbarStripGrid.Name = "sbarStripGrid"
        Me.sbarStripGrid.Size = New System.Drawing.Size(1014, 22)
        Me.sbarStripGrid.TabIndex = 104
        Me.sbarStripGrid.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.Silver
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'sbarExMsg
        '
        Me.sbarExMsg.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.sbarExMsg.BorderStyle = System.Windows.Forms.Border3DStyle.Bump
        Me.sbarExMsg.ForeColor = System.Drawing.Color.Salmon
        Me.sbarExMsg.Name = "sbarExMsg"
        Me.sbarExMsg.Size = New System.Drawing.Size(4, 17)
        '
        'picAuthor
        '
        Me.picAuthor.BackColor = System.Drawing.Color.Transparent
        Me.picAuthor.Image = My.Resources.Resources.btnAuthor30
        Me.picAuthor.Location = New System.Drawing.Point(965, 266)
        Me.picAuthor.Name = "picAuthor"
        Me.picAuthor.Size = New System.Drawing.Size(30, 30)
        Me.picAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAuthor.TabIndex = 123
        Me.picAuthor.TabStop = False
        '
        'fGridView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = My.Resources.Resources.fGridView
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1014, 460)
        Me.Controls.Add(Me.picAuthor)
        Me.Controls.Add(Me.picFixExifMismatch)
        Me.Controls.Add(Me.picSlideshow)
        Me.Controls.Add(Me.picGeoLocation)
        Me.Controls.Add(Me.picShowPhoto)
        Me.Controls.Add(Me.lbShowPreview)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.lbFileSize)
        Me.Controls.Add(Me.picDateTaken)
        Me.Controls.Add(Me.picRotateLeft)
        Me.Controls.Add(Me.picRotateRight)
        Me.Controls.Add(Me.picTitle)
        Me.Controls.Add(Me.picFullScreen)
        Me.Controls.Add(Me.picExifInfo)
        Me.Controls.Add(Me.lbItemCount)
        Me.Controls.Add(Me.lbFullPath)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.sbarStripGrid)
        Me.Controls.Add(Me.lstPicList)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fGridView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fGridView"
        Me.ctmnuGridMenu.ResumeLayout(False)
        CType(Me.picFixExifMismatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSlideshow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGeoLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShowPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDateTaken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstPicList As System.Windows.Forms.ListView
    Friend WithEvents hdName As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdOrient As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdTakenDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdFleDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdAuthor As System.Windows.Forms.ColumnHeader
    Friend WithEvents sbarStripGrid As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents hdCheck As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbFullPath As System.Windows.Forms.Label
    Friend WithEvents lbItemCount As System.Windows.Forms.Label
    Friend WithEvents picFullScreen As System.Windows.Forms.PictureBox
    Friend WithEvents picExifInfo As System.Windows.Forms.PictureBox
    Friend WithEvents picDateTaken As System.Windows.Forms.PictureBox
    Friend WithEvents picRotateLeft As System.Windows.Forms.PictureBox
    Friend WithEvents picRotateRight As System.Windows.Forms.PictureBox
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents lbFileSize As System.Windows.Forms.Label
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents picShowPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents lbShowPreview As System.Windows.Forms.Label
    Friend WithEvents picSlideshow As System.Windows.Forms.PictureBox
    Friend WithEvents picGeoLocation As System.Windows.Forms.PictureBox
    Friend WithEvents picFixExifMismatch As System.Windows.Forms.PictureBox
    Friend WithEvents picAuthor As System.Windows.Forms.PictureBox
    Friend WithEvents ctmnuGridMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCheckAllSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnCheckAllSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepCT001 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckAllPortrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnCheckAllPortrait As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepCT002 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckAllLandscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnCheckAllLandscape As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepCT003 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckAllMismatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnCheckAllMismatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepCT004 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUnCheckAll As System.Windows.Forms.ToolStripMenuItem
End Class
