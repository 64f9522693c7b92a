<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wmTextWizard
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
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.txWMMacro = New System.Windows.Forms.TextBox()
        Me.btnAuthor = New System.Windows.Forms.Button()
        Me.btnFullDate = New System.Windows.Forms.Button()
        Me.btnMonth = New System.Windows.Forms.Button()
        Me.btnDay = New System.Windows.Forms.Button()
        Me.btnYear = New System.Windows.Forms.Button()
        Me.lbPreview = New System.Windows.Forms.Label()
        Me.lbPreviewText = New System.Windows.Forms.Label()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbDragBar.Location = New System.Drawing.Point(2, 3)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(380, 29)
        Me.lbDragBar.TabIndex = 0
        Me.lbDragBar.Text = "Watermark Text Wizard"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(386, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 1
        Me.picClose.TabStop = False
        '
        'txWMMacro
        '
        Me.txWMMacro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txWMMacro.Location = New System.Drawing.Point(20, 45)
        Me.txWMMacro.Name = "txWMMacro"
        Me.txWMMacro.Size = New System.Drawing.Size(380, 23)
        Me.txWMMacro.TabIndex = 2
        '
        'btnAuthor
        '
        Me.btnAuthor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAuthor.Location = New System.Drawing.Point(20, 80)
        Me.btnAuthor.Name = "btnAuthor"
        Me.btnAuthor.Size = New System.Drawing.Size(72, 25)
        Me.btnAuthor.TabIndex = 3
        Me.btnAuthor.Tag = "[^A]"
        Me.btnAuthor.Text = "Author"
        Me.btnAuthor.UseVisualStyleBackColor = True
        '
        'btnFullDate
        '
        Me.btnFullDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFullDate.Location = New System.Drawing.Point(97, 80)
        Me.btnFullDate.Name = "btnFullDate"
        Me.btnFullDate.Size = New System.Drawing.Size(72, 25)
        Me.btnFullDate.TabIndex = 4
        Me.btnFullDate.Tag = "[^FD]"
        Me.btnFullDate.Text = "Full Date"
        Me.btnFullDate.UseVisualStyleBackColor = True
        '
        'btnMonth
        '
        Me.btnMonth.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMonth.Location = New System.Drawing.Point(174, 80)
        Me.btnMonth.Name = "btnMonth"
        Me.btnMonth.Size = New System.Drawing.Size(72, 25)
        Me.btnMonth.TabIndex = 5
        Me.btnMonth.Tag = "[^M]"
        Me.btnMonth.Text = "Month"
        Me.btnMonth.UseVisualStyleBackColor = True
        '
        'btnDay
        '
        Me.btnDay.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDay.Location = New System.Drawing.Point(251, 80)
        Me.btnDay.Name = "btnDay"
        Me.btnDay.Size = New System.Drawing.Size(72, 25)
        Me.btnDay.TabIndex = 6
        Me.btnDay.Tag = "[^D]"
        Me.btnDay.Text = "Day"
        Me.btnDay.UseVisualStyleBackColor = True
        '
        'btnYear
        '
        Me.btnYear.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYear.Location = New System.Drawing.Point(328, 80)
        Me.btnYear.Name = "btnYear"
        Me.btnYear.Size = New System.Drawing.Size(72, 25)
        Me.btnYear.TabIndex = 7
        Me.btnYear.Tag = "[^Y]"
        Me.btnYear.Text = "Year"
        Me.btnYear.UseVisualStyleBackColor = True
        '
        'lbPreview
        '
        Me.lbPreview.BackColor = System.Drawing.Color.Transparent
        Me.lbPreview.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPreview.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbPreview.Location = New System.Drawing.Point(20, 118)
        Me.lbPreview.Name = "lbPreview"
        Me.lbPreview.Size = New System.Drawing.Size(60, 17)
        Me.lbPreview.TabIndex = 8
        Me.lbPreview.Text = "Sample:"
        '
        'lbPreviewText
        '
        Me.lbPreviewText.BackColor = System.Drawing.Color.Transparent
        Me.lbPreviewText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPreviewText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbPreviewText.Location = New System.Drawing.Point(80, 118)
        Me.lbPreviewText.Name = "lbPreviewText"
        Me.lbPreviewText.Size = New System.Drawing.Size(320, 36)
        Me.lbPreviewText.TabIndex = 9
        Me.lbPreviewText.Text = ""
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(344, 158)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 10
        Me.picOK.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(380, 158)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 11
        Me.picCancel.TabStop = False
        '
        'wmTextWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.lbPreviewText)
        Me.Controls.Add(Me.lbPreview)
        Me.Controls.Add(Me.btnYear)
        Me.Controls.Add(Me.btnDay)
        Me.Controls.Add(Me.btnMonth)
        Me.Controls.Add(Me.btnFullDate)
        Me.Controls.Add(Me.btnAuthor)
        Me.Controls.Add(Me.txWMMacro)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "wmTextWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "wmTextWizard"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents txWMMacro As System.Windows.Forms.TextBox
    Friend WithEvents btnAuthor As System.Windows.Forms.Button
    Friend WithEvents btnFullDate As System.Windows.Forms.Button
    Friend WithEvents btnMonth As System.Windows.Forms.Button
    Friend WithEvents btnDay As System.Windows.Forms.Button
    Friend WithEvents btnYear As System.Windows.Forms.Button
    Friend WithEvents lbPreview As System.Windows.Forms.Label
    Friend WithEvents lbPreviewText As System.Windows.Forms.Label
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
