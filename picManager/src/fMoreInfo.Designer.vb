<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMoreInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMoreInfo))
        Me.lbPicTitle = New System.Windows.Forms.Label()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbLUQuality = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbISO = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbAperture = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbShutterSpeed = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbDimensions = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbTaken = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbLens = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbCamera = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.picExifInfo = New System.Windows.Forms.PictureBox()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.sbarStripMInfo = New System.Windows.Forms.StatusStrip()
        Me.lbAuthor = New System.Windows.Forms.Label()
        Me.lbAuthorLabel = New System.Windows.Forms.Label()
        Me.lbFocalLength = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbPicTitle
        '
        Me.lbPicTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbPicTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbPicTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbPicTitle.Location = New System.Drawing.Point(71, 55)
        Me.lbPicTitle.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.lbPicTitle.Name = "lbPicTitle"
        Me.lbPicTitle.Size = New System.Drawing.Size(41, 14)
        Me.lbPicTitle.TabIndex = 116
        Me.lbPicTitle.Text = "Title:"
        Me.lbPicTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTitle
        '
        Me.lbTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbTitle.Location = New System.Drawing.Point(119, 55)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(349, 27)
        Me.lbTitle.TabIndex = 117
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Location = New System.Drawing.Point(27, 300)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(363, 35)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "To see a complete list of metadata values (EXIF record), use the ""Info"" button nex" & _
    "t to the picture browser."
        '
        'lbLUQuality
        '
        Me.lbLUQuality.BackColor = System.Drawing.Color.Transparent
        Me.lbLUQuality.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLUQuality.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbLUQuality.Location = New System.Drawing.Point(119, 267)
        Me.lbLUQuality.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbLUQuality.Name = "lbLUQuality"
        Me.lbLUQuality.Size = New System.Drawing.Size(195, 14)
        Me.lbLUQuality.TabIndex = 121
        Me.lbLUQuality.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(11, 267)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 14)
        Me.Label5.TabIndex = 120
        Me.Label5.Text = "LU Table Quality:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbISO
        '
        Me.lbISO.BackColor = System.Drawing.Color.Transparent
        Me.lbISO.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbISO.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbISO.Location = New System.Drawing.Point(119, 227)
        Me.lbISO.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbISO.Name = "lbISO"
        Me.lbISO.Size = New System.Drawing.Size(195, 14)
        Me.lbISO.TabIndex = 123
        Me.lbISO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(40, 227)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 14)
        Me.Label7.TabIndex = 122
        Me.Label7.Text = "ISO:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbAperture
        '
        Me.lbAperture.BackColor = System.Drawing.Color.Transparent
        Me.lbAperture.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAperture.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbAperture.Location = New System.Drawing.Point(119, 207)
        Me.lbAperture.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbAperture.Name = "lbAperture"
        Me.lbAperture.Size = New System.Drawing.Size(195, 14)
        Me.lbAperture.TabIndex = 125
        Me.lbAperture.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(24, 207)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 14)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Aperture:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbShutterSpeed
        '
        Me.lbShutterSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lbShutterSpeed.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbShutterSpeed.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbShutterSpeed.Location = New System.Drawing.Point(119, 187)
        Me.lbShutterSpeed.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbShutterSpeed.Name = "lbShutterSpeed"
        Me.lbShutterSpeed.Size = New System.Drawing.Size(195, 14)
        Me.lbShutterSpeed.TabIndex = 127
        Me.lbShutterSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(13, 187)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 14)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "Shutter Speet:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDimensions
        '
        Me.lbDimensions.BackColor = System.Drawing.Color.Transparent
        Me.lbDimensions.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbDimensions.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbDimensions.Location = New System.Drawing.Point(119, 167)
        Me.lbDimensions.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbDimensions.Name = "lbDimensions"
        Me.lbDimensions.Size = New System.Drawing.Size(195, 14)
        Me.lbDimensions.TabIndex = 129
        Me.lbDimensions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(20, 167)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 14)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "Dimensions:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbTaken
        '
        Me.lbTaken.BackColor = System.Drawing.Color.Transparent
        Me.lbTaken.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbTaken.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbTaken.Location = New System.Drawing.Point(119, 147)
        Me.lbTaken.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbTaken.Name = "lbTaken"
        Me.lbTaken.Size = New System.Drawing.Size(195, 14)
        Me.lbTaken.TabIndex = 131
        Me.lbTaken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(30, 147)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 14)
        Me.Label15.TabIndex = 130
        Me.Label15.Text = "Date Taken:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbLens
        '
        Me.lbLens.BackColor = System.Drawing.Color.Transparent
        Me.lbLens.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbLens.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbLens.Location = New System.Drawing.Point(119, 127)
        Me.lbLens.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbLens.Name = "lbLens"
        Me.lbLens.Size = New System.Drawing.Size(195, 14)
        Me.lbLens.TabIndex = 133
        Me.lbLens.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(50, 127)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 14)
        Me.Label17.TabIndex = 132
        Me.Label17.Text = "Lens"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbCamera
        '
        Me.lbCamera.BackColor = System.Drawing.Color.Transparent
        Me.lbCamera.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCamera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCamera.Location = New System.Drawing.Point(119, 107)
        Me.lbCamera.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbCamera.Name = "lbCamera"
        Me.lbCamera.Size = New System.Drawing.Size(195, 14)
        Me.lbCamera.TabIndex = 135
        Me.lbCamera.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(43, 107)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 14)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = "Camera:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picExifInfo
        '
        Me.picExifInfo.BackColor = System.Drawing.Color.Transparent
        Me.picExifInfo.Image = CType(resources.GetObject("picExifInfo.Image"), System.Drawing.Image)
        Me.picExifInfo.Location = New System.Drawing.Point(396, 300)
        Me.picExifInfo.Name = "picExifInfo"
        Me.picExifInfo.Size = New System.Drawing.Size(30, 30)
        Me.picExifInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExifInfo.TabIndex = 136
        Me.picExifInfo.TabStop = False
        '
        'picOK
        '
        Me.picOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(438, 300)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 137
        Me.picOK.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(461, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 138
        Me.picClose.TabStop = False
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(38, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 139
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
        Me.lbDragBar.Location = New System.Drawing.Point(3, 2)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(490, 29)
        Me.lbDragBar.TabIndex = 140
        Me.lbDragBar.Text = "Picture Information - EXIF Data"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sbarStripMInfo
        '
        Me.sbarStripMInfo.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStripMInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripMInfo.Location = New System.Drawing.Point(0, 372)
        Me.sbarStripMInfo.Name = "sbarStripMInfo"
        Me.sbarStripMInfo.Size = New System.Drawing.Size(494, 22)
        Me.sbarStripMInfo.TabIndex = 141
        Me.sbarStripMInfo.Text = "StatusStrip1"
        '
        'lbAuthor
        '
        Me.lbAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthor.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAuthor.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbAuthor.Location = New System.Drawing.Point(119, 87)
        Me.lbAuthor.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbAuthor.Name = "lbAuthor"
        Me.lbAuthor.Size = New System.Drawing.Size(349, 14)
        Me.lbAuthor.TabIndex = 143
        Me.lbAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbAuthorLabel
        '
        Me.lbAuthorLabel.BackColor = System.Drawing.Color.Transparent
        Me.lbAuthorLabel.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbAuthorLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.lbAuthorLabel.Location = New System.Drawing.Point(43, 87)
        Me.lbAuthorLabel.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.lbAuthorLabel.Name = "lbAuthorLabel"
        Me.lbAuthorLabel.Size = New System.Drawing.Size(69, 14)
        Me.lbAuthorLabel.TabIndex = 142
        Me.lbAuthorLabel.Text = "Author:"
        Me.lbAuthorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbFocalLength
        '
        Me.lbFocalLength.BackColor = System.Drawing.Color.Transparent
        Me.lbFocalLength.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbFocalLength.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbFocalLength.Location = New System.Drawing.Point(119, 247)
        Me.lbFocalLength.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.lbFocalLength.Name = "lbFocalLength"
        Me.lbFocalLength.Size = New System.Drawing.Size(195, 14)
        Me.lbFocalLength.TabIndex = 145
        Me.lbFocalLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(23, 247)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 14)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "Focal Length:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fMoreInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.BackgroundImage = My.Resources.Resources.moreInfo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(494, 394)
        Me.Controls.Add(Me.lbFocalLength)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbAuthor)
        Me.Controls.Add(Me.lbAuthorLabel)
        Me.Controls.Add(Me.sbarStripMInfo)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.picExifInfo)
        Me.Controls.Add(Me.lbCamera)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lbLens)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lbTaken)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lbDimensions)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lbShutterSpeed)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbAperture)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbISO)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbLUQuality)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.lbPicTitle)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMoreInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fMoreInfo"
        CType(Me.picExifInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbPicTitle As System.Windows.Forms.Label
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbLUQuality As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbISO As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbAperture As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbShutterSpeed As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbDimensions As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbTaken As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbLens As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbCamera As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents picExifInfo As System.Windows.Forms.PictureBox
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents sbarStripMInfo As System.Windows.Forms.StatusStrip
    Friend WithEvents lbAuthor As System.Windows.Forms.Label
    Friend WithEvents lbAuthorLabel As System.Windows.Forms.Label
    Friend WithEvents lbFocalLength As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
