<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fReviewCustomFilter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fReviewCustomFilter))
        Me.picNoErrors = New System.Windows.Forms.PictureBox()
        Me.lbNoErrors = New System.Windows.Forms.Label()
        Me.picAll = New System.Windows.Forms.PictureBox()
        Me.lbAll = New System.Windows.Forms.Label()
        Me.picRotated = New System.Windows.Forms.PictureBox()
        Me.lbRotated = New System.Windows.Forms.Label()
        Me.picRotateFail = New System.Windows.Forms.PictureBox()
        Me.lbRotateFail = New System.Windows.Forms.Label()
        Me.picWatermarkFail = New System.Windows.Forms.PictureBox()
        Me.lbWatermarkFail = New System.Windows.Forms.Label()
        Me.picWatermark = New System.Windows.Forms.PictureBox()
        Me.lbWatermark = New System.Windows.Forms.Label()
        Me.picExist = New System.Windows.Forms.PictureBox()
        Me.lbExists = New System.Windows.Forms.Label()
        Me.picDeleted = New System.Windows.Forms.PictureBox()
        Me.lbDeleted = New System.Windows.Forms.Label()
        Me.picNotReviewed = New System.Windows.Forms.PictureBox()
        Me.lbNotReviewed = New System.Windows.Forms.Label()
        Me.picErrors = New System.Windows.Forms.PictureBox()
        Me.lbErrors = New System.Windows.Forms.Label()
        Me.picResize = New System.Windows.Forms.PictureBox()
        Me.lbResize = New System.Windows.Forms.Label()
        Me.picResizeFail = New System.Windows.Forms.PictureBox()
        Me.lbResizeFail = New System.Windows.Forms.Label()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.sbarStripRevCFilter = New System.Windows.Forms.StatusStrip()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        CType(Me.picNoErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotateFail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWatermarkFail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNotReviewed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResizeFail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripRevCFilter.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picNoErrors
        '
        Me.picNoErrors.BackColor = System.Drawing.Color.Transparent
        Me.picNoErrors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picNoErrors.Image = My.Resources.chkBox18NotSure
        Me.picNoErrors.Location = New System.Drawing.Point(14, 68)
        Me.picNoErrors.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picNoErrors.Name = "picNoErrors"
        Me.picNoErrors.Size = New System.Drawing.Size(18, 18)
        Me.picNoErrors.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNoErrors.TabIndex = 157
        Me.picNoErrors.TabStop = False
        '
        'lbNoErrors
        '
        Me.lbNoErrors.AutoSize = True
        Me.lbNoErrors.BackColor = System.Drawing.Color.Transparent
        Me.lbNoErrors.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNoErrors.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbNoErrors.Location = New System.Drawing.Point(35, 70)
        Me.lbNoErrors.Name = "lbNoErrors"
        Me.lbNoErrors.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbNoErrors.Size = New System.Drawing.Size(289, 15)
        Me.lbNoErrors.TabIndex = 158
        Me.lbNoErrors.Text = "Show Processed (File Transfered To Target Location)"
        Me.lbNoErrors.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picAll
        '
        Me.picAll.BackColor = System.Drawing.Color.Transparent
        Me.picAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picAll.Image = My.Resources.chkBox18NotSure
        Me.picAll.Location = New System.Drawing.Point(14, 44)
        Me.picAll.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAll.Name = "picAll"
        Me.picAll.Size = New System.Drawing.Size(18, 18)
        Me.picAll.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAll.TabIndex = 159
        Me.picAll.TabStop = False
        '
        'lbAll
        '
        Me.lbAll.AutoSize = True
        Me.lbAll.BackColor = System.Drawing.Color.Transparent
        Me.lbAll.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAll.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbAll.Location = New System.Drawing.Point(35, 46)
        Me.lbAll.Name = "lbAll"
        Me.lbAll.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbAll.Size = New System.Drawing.Size(141, 15)
        Me.lbAll.TabIndex = 160
        Me.lbAll.Text = "Show All Processed Files"
        Me.lbAll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRotated
        '
        Me.picRotated.BackColor = System.Drawing.Color.Transparent
        Me.picRotated.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRotated.Image = My.Resources.chkBox18NotSure
        Me.picRotated.Location = New System.Drawing.Point(14, 92)
        Me.picRotated.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRotated.Name = "picRotated"
        Me.picRotated.Size = New System.Drawing.Size(18, 18)
        Me.picRotated.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotated.TabIndex = 161
        Me.picRotated.TabStop = False
        '
        'lbRotated
        '
        Me.lbRotated.AutoSize = True
        Me.lbRotated.BackColor = System.Drawing.Color.Transparent
        Me.lbRotated.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRotated.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbRotated.Location = New System.Drawing.Point(35, 94)
        Me.lbRotated.Name = "lbRotated"
        Me.lbRotated.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbRotated.Size = New System.Drawing.Size(243, 15)
        Me.lbRotated.TabIndex = 162
        Me.lbRotated.Text = "Show All Successfully Auto-Rotated Images"
        Me.lbRotated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRotateFail
        '
        Me.picRotateFail.BackColor = System.Drawing.Color.Transparent
        Me.picRotateFail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRotateFail.Image = My.Resources.chkBox18NotSure
        Me.picRotateFail.Location = New System.Drawing.Point(14, 116)
        Me.picRotateFail.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRotateFail.Name = "picRotateFail"
        Me.picRotateFail.Size = New System.Drawing.Size(18, 18)
        Me.picRotateFail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRotateFail.TabIndex = 163
        Me.picRotateFail.TabStop = False
        '
        'lbRotateFail
        '
        Me.lbRotateFail.AutoSize = True
        Me.lbRotateFail.BackColor = System.Drawing.Color.Transparent
        Me.lbRotateFail.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRotateFail.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbRotateFail.Location = New System.Drawing.Point(35, 118)
        Me.lbRotateFail.Name = "lbRotateFail"
        Me.lbRotateFail.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbRotateFail.Size = New System.Drawing.Size(229, 15)
        Me.lbRotateFail.TabIndex = 164
        Me.lbRotateFail.Text = "Show Images That Failed To Auto-Rotate"
        Me.lbRotateFail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picWatermarkFail
        '
        Me.picWatermarkFail.BackColor = System.Drawing.Color.Transparent
        Me.picWatermarkFail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWatermarkFail.Image = My.Resources.chkBox18NotSure
        Me.picWatermarkFail.Location = New System.Drawing.Point(14, 212)
        Me.picWatermarkFail.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWatermarkFail.Name = "picWatermarkFail"
        Me.picWatermarkFail.Size = New System.Drawing.Size(18, 18)
        Me.picWatermarkFail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWatermarkFail.TabIndex = 171
        Me.picWatermarkFail.TabStop = False
        '
        'lbWatermarkFail
        '
        Me.lbWatermarkFail.AutoSize = True
        Me.lbWatermarkFail.BackColor = System.Drawing.Color.Transparent
        Me.lbWatermarkFail.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWatermarkFail.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbWatermarkFail.Location = New System.Drawing.Point(35, 214)
        Me.lbWatermarkFail.Name = "lbWatermarkFail"
        Me.lbWatermarkFail.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbWatermarkFail.Size = New System.Drawing.Size(213, 15)
        Me.lbWatermarkFail.TabIndex = 172
        Me.lbWatermarkFail.Text = "Show Images That Filed Watermaking"
        Me.lbWatermarkFail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picWatermark
        '
        Me.picWatermark.BackColor = System.Drawing.Color.Transparent
        Me.picWatermark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picWatermark.Image = My.Resources.chkBox18NotSure
        Me.picWatermark.Location = New System.Drawing.Point(14, 188)
        Me.picWatermark.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWatermark.Name = "picWatermark"
        Me.picWatermark.Size = New System.Drawing.Size(18, 18)
        Me.picWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picWatermark.TabIndex = 169
        Me.picWatermark.TabStop = False
        '
        'lbWatermark
        '
        Me.lbWatermark.AutoSize = True
        Me.lbWatermark.BackColor = System.Drawing.Color.Transparent
        Me.lbWatermark.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWatermark.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbWatermark.Location = New System.Drawing.Point(35, 190)
        Me.lbWatermark.Name = "lbWatermark"
        Me.lbWatermark.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbWatermark.Size = New System.Drawing.Size(226, 15)
        Me.lbWatermark.TabIndex = 170
        Me.lbWatermark.Text = "Show Images Successfully Watermarked"
        Me.lbWatermark.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picExist
        '
        Me.picExist.BackColor = System.Drawing.Color.Transparent
        Me.picExist.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picExist.Image = My.Resources.chkBox18NotSure
        Me.picExist.Location = New System.Drawing.Point(14, 140)
        Me.picExist.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picExist.Name = "picExist"
        Me.picExist.Size = New System.Drawing.Size(18, 18)
        Me.picExist.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picExist.TabIndex = 167
        Me.picExist.TabStop = False
        '
        'lbExists
        '
        Me.lbExists.AutoSize = True
        Me.lbExists.BackColor = System.Drawing.Color.Transparent
        Me.lbExists.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExists.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbExists.Location = New System.Drawing.Point(35, 142)
        Me.lbExists.Name = "lbExists"
        Me.lbExists.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbExists.Size = New System.Drawing.Size(234, 15)
        Me.lbExists.TabIndex = 168
        Me.lbExists.Text = "Show Files Skipped - Target Already Exists"
        Me.lbExists.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picDeleted
        '
        Me.picDeleted.BackColor = System.Drawing.Color.Transparent
        Me.picDeleted.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDeleted.Image = My.Resources.chkBox18NotSure
        Me.picDeleted.Location = New System.Drawing.Point(14, 164)
        Me.picDeleted.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDeleted.Name = "picDeleted"
        Me.picDeleted.Size = New System.Drawing.Size(18, 18)
        Me.picDeleted.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDeleted.TabIndex = 165
        Me.picDeleted.TabStop = False
        '
        'lbDeleted
        '
        Me.lbDeleted.AutoSize = True
        Me.lbDeleted.BackColor = System.Drawing.Color.Transparent
        Me.lbDeleted.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDeleted.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbDeleted.Location = New System.Drawing.Point(35, 166)
        Me.lbDeleted.Name = "lbDeleted"
        Me.lbDeleted.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbDeleted.Size = New System.Drawing.Size(324, 15)
        Me.lbDeleted.TabIndex = 166
        Me.lbDeleted.Text = "Show Files Skipped - Previously Deleted by Photo Manager"
        Me.lbDeleted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picNotReviewed
        '
        Me.picNotReviewed.BackColor = System.Drawing.Color.Transparent
        Me.picNotReviewed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picNotReviewed.Image = My.Resources.chkBox18NotSure
        Me.picNotReviewed.Location = New System.Drawing.Point(14, 321)
        Me.picNotReviewed.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picNotReviewed.Name = "picNotReviewed"
        Me.picNotReviewed.Size = New System.Drawing.Size(18, 18)
        Me.picNotReviewed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNotReviewed.TabIndex = 179
        Me.picNotReviewed.TabStop = False
        '
        'lbNotReviewed
        '
        Me.lbNotReviewed.AutoSize = True
        Me.lbNotReviewed.BackColor = System.Drawing.Color.Transparent
        Me.lbNotReviewed.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNotReviewed.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbNotReviewed.Location = New System.Drawing.Point(35, 323)
        Me.lbNotReviewed.Name = "lbNotReviewed"
        Me.lbNotReviewed.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbNotReviewed.Size = New System.Drawing.Size(191, 15)
        Me.lbNotReviewed.TabIndex = 180
        Me.lbNotReviewed.Text = "Show Only Not Reviewed Records"
        Me.lbNotReviewed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picErrors
        '
        Me.picErrors.BackColor = System.Drawing.Color.Transparent
        Me.picErrors.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picErrors.Image = My.Resources.chkBox18NotSure
        Me.picErrors.Location = New System.Drawing.Point(14, 284)
        Me.picErrors.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picErrors.Name = "picErrors"
        Me.picErrors.Size = New System.Drawing.Size(18, 18)
        Me.picErrors.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picErrors.TabIndex = 177
        Me.picErrors.TabStop = False
        '
        'lbErrors
        '
        Me.lbErrors.AutoSize = True
        Me.lbErrors.BackColor = System.Drawing.Color.Transparent
        Me.lbErrors.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbErrors.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbErrors.Location = New System.Drawing.Point(35, 286)
        Me.lbErrors.Name = "lbErrors"
        Me.lbErrors.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbErrors.Size = New System.Drawing.Size(253, 15)
        Me.lbErrors.TabIndex = 178
        Me.lbErrors.Text = "Show Files That Generated Processing Error(s)"
        Me.lbErrors.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picResize
        '
        Me.picResize.BackColor = System.Drawing.Color.Transparent
        Me.picResize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picResize.Image = My.Resources.chkBox18NotSure
        Me.picResize.Location = New System.Drawing.Point(14, 236)
        Me.picResize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picResize.Name = "picResize"
        Me.picResize.Size = New System.Drawing.Size(18, 18)
        Me.picResize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picResize.TabIndex = 175
        Me.picResize.TabStop = False
        '
        'lbResize
        '
        Me.lbResize.AutoSize = True
        Me.lbResize.BackColor = System.Drawing.Color.Transparent
        Me.lbResize.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbResize.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbResize.Location = New System.Drawing.Point(35, 238)
        Me.lbResize.Name = "lbResize"
        Me.lbResize.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbResize.Size = New System.Drawing.Size(194, 15)
        Me.lbResize.TabIndex = 176
        Me.lbResize.Text = "Show images Successfully Resized"
        Me.lbResize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picResizeFail
        '
        Me.picResizeFail.BackColor = System.Drawing.Color.Transparent
        Me.picResizeFail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picResizeFail.Image = My.Resources.chkBox18NotSure
        Me.picResizeFail.Location = New System.Drawing.Point(14, 260)
        Me.picResizeFail.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picResizeFail.Name = "picResizeFail"
        Me.picResizeFail.Size = New System.Drawing.Size(18, 18)
        Me.picResizeFail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picResizeFail.TabIndex = 173
        Me.picResizeFail.TabStop = False
        '
        'lbResizeFail
        '
        Me.lbResizeFail.AutoSize = True
        Me.lbResizeFail.BackColor = System.Drawing.Color.Transparent
        Me.lbResizeFail.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbResizeFail.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lbResizeFail.Location = New System.Drawing.Point(35, 262)
        Me.lbResizeFail.Name = "lbResizeFail"
        Me.lbResizeFail.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lbResizeFail.Size = New System.Drawing.Size(191, 15)
        Me.lbResizeFail.TabIndex = 174
        Me.lbResizeFail.Text = "Show Images That Failed Resizing"
        Me.lbResizeFail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(458, 336)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 182
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(422, 336)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 181
        Me.picSave.TabStop = False
        '
        'sbarStripRevCFilter
        '
        Me.sbarStripRevCFilter.BackgroundImage = My.Resources.BlackGlossy40
        Me.sbarStripRevCFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripRevCFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatus})
        Me.sbarStripRevCFilter.Location = New System.Drawing.Point(0, 378)
        Me.sbarStripRevCFilter.Name = "sbarStripRevCFilter"
        Me.sbarStripRevCFilter.Size = New System.Drawing.Size(500, 22)
        Me.sbarStripRevCFilter.TabIndex = 183
        Me.sbarStripRevCFilter.Text = "StatusStrip1"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(467, 8)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 184
        Me.picClose.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(1, 3)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(498, 29)
        Me.lbDragBar.TabIndex = 185
        Me.lbDragBar.Text = "Review Results Filter Wizard"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Transparent
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Image = My.Resources.CylaZaShadow
        Me.picLogo.Location = New System.Drawing.Point(36, 4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(59, 26)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 186
        Me.picLogo.TabStop = False
        '
        'fReviewCustomFilter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(500, 400)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.sbarStripRevCFilter)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.picNotReviewed)
        Me.Controls.Add(Me.lbNotReviewed)
        Me.Controls.Add(Me.picErrors)
        Me.Controls.Add(Me.lbErrors)
        Me.Controls.Add(Me.picResize)
        Me.Controls.Add(Me.lbResize)
        Me.Controls.Add(Me.picResizeFail)
        Me.Controls.Add(Me.lbResizeFail)
        Me.Controls.Add(Me.picWatermarkFail)
        Me.Controls.Add(Me.lbWatermarkFail)
        Me.Controls.Add(Me.picWatermark)
        Me.Controls.Add(Me.lbWatermark)
        Me.Controls.Add(Me.picExist)
        Me.Controls.Add(Me.lbExists)
        Me.Controls.Add(Me.picDeleted)
        Me.Controls.Add(Me.lbDeleted)
        Me.Controls.Add(Me.picRotateFail)
        Me.Controls.Add(Me.lbRotateFail)
        Me.Controls.Add(Me.picRotated)
        Me.Controls.Add(Me.lbRotated)
        Me.Controls.Add(Me.picAll)
        Me.Controls.Add(Me.lbAll)
        Me.Controls.Add(Me.picNoErrors)
        Me.Controls.Add(Me.lbNoErrors)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fReviewCustomFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fReviewCustomFilter"
        CType(Me.picNoErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotateFail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWatermarkFail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNotReviewed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResizeFail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripRevCFilter.ResumeLayout(False)
        Me.sbarStripRevCFilter.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picNoErrors As System.Windows.Forms.PictureBox
    Friend WithEvents lbNoErrors As System.Windows.Forms.Label
    Friend WithEvents picAll As System.Windows.Forms.PictureBox
    Friend WithEvents lbAll As System.Windows.Forms.Label
    Friend WithEvents picRotated As System.Windows.Forms.PictureBox
    Friend WithEvents lbRotated As System.Windows.Forms.Label
    Friend WithEvents picRotateFail As System.Windows.Forms.PictureBox
    Friend WithEvents lbRotateFail As System.Windows.Forms.Label
    Friend WithEvents picWatermarkFail As System.Windows.Forms.PictureBox
    Friend WithEvents lbWatermarkFail As System.Windows.Forms.Label
    Friend WithEvents picWatermark As System.Windows.Forms.PictureBox
    Friend WithEvents lbWatermark As System.Windows.Forms.Label
    Friend WithEvents picExist As System.Windows.Forms.PictureBox
    Friend WithEvents lbExists As System.Windows.Forms.Label
    Friend WithEvents picDeleted As System.Windows.Forms.PictureBox
    Friend WithEvents lbDeleted As System.Windows.Forms.Label
    Friend WithEvents picNotReviewed As System.Windows.Forms.PictureBox
    Friend WithEvents lbNotReviewed As System.Windows.Forms.Label
    Friend WithEvents picErrors As System.Windows.Forms.PictureBox
    Friend WithEvents lbErrors As System.Windows.Forms.Label
    Friend WithEvents picResize As System.Windows.Forms.PictureBox
    Friend WithEvents lbResize As System.Windows.Forms.Label
    Friend WithEvents picResizeFail As System.Windows.Forms.PictureBox
    Friend WithEvents lbResizeFail As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents sbarStripRevCFilter As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
End Class
