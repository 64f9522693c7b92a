<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDateOffsetCalc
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
        Me.lbNowDate = New System.Windows.Forms.Label()
        Me.dtpicNowDate = New System.Windows.Forms.DateTimePicker()
        Me.lbCameraDate = New System.Windows.Forms.Label()
        Me.dtpicCameraDate = New System.Windows.Forms.DateTimePicker()
        Me.lbOffset = New System.Windows.Forms.Label()
        Me.txDays = New System.Windows.Forms.TextBox()
        Me.txHours = New System.Windows.Forms.TextBox()
        Me.txMinutes = New System.Windows.Forms.TextBox()
        Me.txSeconds = New System.Windows.Forms.TextBox()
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
        Me.lbDragBar.Size = New System.Drawing.Size(340, 29)
        Me.lbDragBar.TabIndex = 0
        Me.lbDragBar.Text = "Camera Clock Offset"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(346, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 1
        Me.picClose.TabStop = False
        '
        'lbNowDate
        '
        Me.lbNowDate.BackColor = System.Drawing.Color.Transparent
        Me.lbNowDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNowDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbNowDate.Location = New System.Drawing.Point(20, 50)
        Me.lbNowDate.Name = "lbNowDate"
        Me.lbNowDate.Size = New System.Drawing.Size(150, 17)
        Me.lbNowDate.TabIndex = 2
        Me.lbNowDate.Text = "True date and time:"
        '
        'dtpicNowDate
        '
        Me.dtpicNowDate.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpicNowDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpicNowDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpicNowDate.Location = New System.Drawing.Point(180, 47)
        Me.dtpicNowDate.Name = "dtpicNowDate"
        Me.dtpicNowDate.ShowUpDown = True
        Me.dtpicNowDate.Size = New System.Drawing.Size(170, 23)
        Me.dtpicNowDate.TabIndex = 3
        '
        'lbCameraDate
        '
        Me.lbCameraDate.BackColor = System.Drawing.Color.Transparent
        Me.lbCameraDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCameraDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCameraDate.Location = New System.Drawing.Point(20, 82)
        Me.lbCameraDate.Name = "lbCameraDate"
        Me.lbCameraDate.Size = New System.Drawing.Size(150, 17)
        Me.lbCameraDate.TabIndex = 4
        Me.lbCameraDate.Text = "Camera date and time:"
        '
        'dtpicCameraDate
        '
        Me.dtpicCameraDate.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpicCameraDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpicCameraDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpicCameraDate.Location = New System.Drawing.Point(180, 79)
        Me.dtpicCameraDate.Name = "dtpicCameraDate"
        Me.dtpicCameraDate.ShowUpDown = True
        Me.dtpicCameraDate.Size = New System.Drawing.Size(170, 23)
        Me.dtpicCameraDate.TabIndex = 5
        '
        'lbOffset
        '
        Me.lbOffset.BackColor = System.Drawing.Color.Transparent
        Me.lbOffset.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOffset.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbOffset.Location = New System.Drawing.Point(20, 117)
        Me.lbOffset.Name = "lbOffset"
        Me.lbOffset.Size = New System.Drawing.Size(150, 17)
        Me.lbOffset.TabIndex = 6
        Me.lbOffset.Text = "Offset (d / h / m / s):"
        '
        'txDays
        '
        Me.txDays.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDays.Location = New System.Drawing.Point(180, 114)
        Me.txDays.Name = "txDays"
        Me.txDays.ReadOnly = True
        Me.txDays.Size = New System.Drawing.Size(38, 23)
        Me.txDays.TabIndex = 7
        '
        'txHours
        '
        Me.txHours.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHours.Location = New System.Drawing.Point(223, 114)
        Me.txHours.Name = "txHours"
        Me.txHours.ReadOnly = True
        Me.txHours.Size = New System.Drawing.Size(38, 23)
        Me.txHours.TabIndex = 8
        '
        'txMinutes
        '
        Me.txMinutes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMinutes.Location = New System.Drawing.Point(266, 114)
        Me.txMinutes.Name = "txMinutes"
        Me.txMinutes.ReadOnly = True
        Me.txMinutes.Size = New System.Drawing.Size(38, 23)
        Me.txMinutes.TabIndex = 9
        '
        'txSeconds
        '
        Me.txSeconds.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSeconds.Location = New System.Drawing.Point(309, 114)
        Me.txSeconds.Name = "txSeconds"
        Me.txSeconds.ReadOnly = True
        Me.txSeconds.Size = New System.Drawing.Size(38, 23)
        Me.txSeconds.TabIndex = 10
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(304, 148)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 11
        Me.picOK.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(340, 148)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 12
        Me.picCancel.TabStop = False
        '
        'fDateOffsetCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.fDateOffsetCalc
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(380, 190)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.txSeconds)
        Me.Controls.Add(Me.txMinutes)
        Me.Controls.Add(Me.txHours)
        Me.Controls.Add(Me.txDays)
        Me.Controls.Add(Me.lbOffset)
        Me.Controls.Add(Me.dtpicCameraDate)
        Me.Controls.Add(Me.lbCameraDate)
        Me.Controls.Add(Me.dtpicNowDate)
        Me.Controls.Add(Me.lbNowDate)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fDateOffsetCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fDateOffsetCalc"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbNowDate As System.Windows.Forms.Label
    Friend WithEvents dtpicNowDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbCameraDate As System.Windows.Forms.Label
    Friend WithEvents dtpicCameraDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbOffset As System.Windows.Forms.Label
    Friend WithEvents txDays As System.Windows.Forms.TextBox
    Friend WithEvents txHours As System.Windows.Forms.TextBox
    Friend WithEvents txMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txSeconds As System.Windows.Forms.TextBox
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
