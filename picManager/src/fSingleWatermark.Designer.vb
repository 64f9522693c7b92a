<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSingleWatermark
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
        Me.lbWMText = New System.Windows.Forms.Label()
        Me.txWMText = New System.Windows.Forms.TextBox()
        Me.lbSize = New System.Windows.Forms.Label()
        Me.cmbSize = New System.Windows.Forms.ComboBox()
        Me.lbLocation = New System.Windows.Forms.Label()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.lbOpacity = New System.Windows.Forms.Label()
        Me.trackOpacity = New System.Windows.Forms.TrackBar()
        Me.panPhoto = New System.Windows.Forms.Panel()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panPhoto.SuspendLayout()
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
        Me.lbDragBar.Size = New System.Drawing.Size(730, 29)
        Me.lbDragBar.TabIndex = 0
        Me.lbDragBar.Text = "Watermark"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(736, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 1
        Me.picClose.TabStop = False
        '
        'lbWMText
        '
        Me.lbWMText.BackColor = System.Drawing.Color.Transparent
        Me.lbWMText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWMText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbWMText.Location = New System.Drawing.Point(20, 60)
        Me.lbWMText.Name = "lbWMText"
        Me.lbWMText.Size = New System.Drawing.Size(110, 17)
        Me.lbWMText.TabIndex = 2
        Me.lbWMText.Text = "Watermark text:"
        '
        'txWMText
        '
        Me.txWMText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txWMText.Location = New System.Drawing.Point(130, 57)
        Me.txWMText.Name = "txWMText"
        Me.txWMText.Size = New System.Drawing.Size(300, 23)
        Me.txWMText.TabIndex = 3
        '
        'lbSize
        '
        Me.lbSize.BackColor = System.Drawing.Color.Transparent
        Me.lbSize.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSize.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSize.Location = New System.Drawing.Point(20, 113)
        Me.lbSize.Name = "lbSize"
        Me.lbSize.Size = New System.Drawing.Size(110, 17)
        Me.lbSize.TabIndex = 4
        Me.lbSize.Text = "Size:"
        '
        'cmbSize
        '
        Me.cmbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSize.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSize.FormattingEnabled = True
        Me.cmbSize.Location = New System.Drawing.Point(130, 110)
        Me.cmbSize.Name = "cmbSize"
        Me.cmbSize.Size = New System.Drawing.Size(170, 23)
        Me.cmbSize.TabIndex = 5
        '
        'lbLocation
        '
        Me.lbLocation.BackColor = System.Drawing.Color.Transparent
        Me.lbLocation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLocation.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbLocation.Location = New System.Drawing.Point(20, 148)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(110, 17)
        Me.lbLocation.TabIndex = 6
        Me.lbLocation.Text = "Location:"
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Location = New System.Drawing.Point(130, 145)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(170, 23)
        Me.cmbLocation.TabIndex = 7
        '
        'lbOpacity
        '
        Me.lbOpacity.BackColor = System.Drawing.Color.Transparent
        Me.lbOpacity.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOpacity.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbOpacity.Location = New System.Drawing.Point(20, 183)
        Me.lbOpacity.Name = "lbOpacity"
        Me.lbOpacity.Size = New System.Drawing.Size(110, 17)
        Me.lbOpacity.TabIndex = 8
        Me.lbOpacity.Text = "Opacity:"
        '
        'trackOpacity
        '
        Me.trackOpacity.AutoSize = False
        Me.trackOpacity.BackColor = System.Drawing.Color.DimGray
        Me.trackOpacity.Location = New System.Drawing.Point(130, 180)
        Me.trackOpacity.Maximum = 100
        Me.trackOpacity.Minimum = 1
        Me.trackOpacity.Name = "trackOpacity"
        Me.trackOpacity.Size = New System.Drawing.Size(250, 30)
        Me.trackOpacity.TabIndex = 9
        Me.trackOpacity.TickFrequency = 10
        Me.trackOpacity.Value = 50
        '
        'panPhoto
        '
        Me.panPhoto.BackColor = System.Drawing.Color.Black
        Me.panPhoto.Controls.Add(Me.picPhoto)
        Me.panPhoto.Location = New System.Drawing.Point(452, 115)
        Me.panPhoto.Name = "panPhoto"
        Me.panPhoto.Size = New System.Drawing.Size(300, 200)
        Me.panPhoto.TabIndex = 10
        '
        'picPhoto
        '
        Me.picPhoto.BackColor = System.Drawing.Color.Transparent
        Me.picPhoto.Location = New System.Drawing.Point(6, 6)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(288, 188)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto.TabIndex = 11
        Me.picPhoto.TabStop = False
        '
        'picSave
        '
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(679, 349)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 12
        Me.picSave.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(715, 349)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 13
        Me.picCancel.TabStop = False
        '
        'fSingleWatermark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.singleWatermark
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(770, 395)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.panPhoto)
        Me.Controls.Add(Me.trackOpacity)
        Me.Controls.Add(Me.lbOpacity)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.lbLocation)
        Me.Controls.Add(Me.cmbSize)
        Me.Controls.Add(Me.lbSize)
        Me.Controls.Add(Me.txWMText)
        Me.Controls.Add(Me.lbWMText)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fSingleWatermark"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fSingleWatermark"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panPhoto.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbWMText As System.Windows.Forms.Label
    Friend WithEvents txWMText As System.Windows.Forms.TextBox
    Friend WithEvents lbSize As System.Windows.Forms.Label
    Friend WithEvents cmbSize As System.Windows.Forms.ComboBox
    Friend WithEvents lbLocation As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lbOpacity As System.Windows.Forms.Label
    Friend WithEvents trackOpacity As System.Windows.Forms.TrackBar
    Friend WithEvents panPhoto As System.Windows.Forms.Panel
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
