<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTakenDateSet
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
        Me.lbCurrentDate = New System.Windows.Forms.Label()
        Me.optNewDate = New System.Windows.Forms.RadioButton()
        Me.dtpicNewDate = New System.Windows.Forms.DateTimePicker()
        Me.optChangeDate = New System.Windows.Forms.RadioButton()
        Me.chkUseFileDate = New System.Windows.Forms.CheckBox()
        Me.chkOffset = New System.Windows.Forms.CheckBox()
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
        Me.lbDragBar.Size = New System.Drawing.Size(360, 29)
        Me.lbDragBar.TabIndex = 0
        Me.lbDragBar.Text = "Set Date Taken"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(366, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 1
        Me.picClose.TabStop = False
        '
        'lbCurrentDate
        '
        Me.lbCurrentDate.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCurrentDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCurrentDate.Location = New System.Drawing.Point(20, 45)
        Me.lbCurrentDate.Name = "lbCurrentDate"
        Me.lbCurrentDate.Size = New System.Drawing.Size(360, 17)
        Me.lbCurrentDate.TabIndex = 2
        Me.lbCurrentDate.Text = ""
        '
        'optNewDate
        '
        Me.optNewDate.BackColor = System.Drawing.Color.Transparent
        Me.optNewDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNewDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.optNewDate.Location = New System.Drawing.Point(20, 72)
        Me.optNewDate.Name = "optNewDate"
        Me.optNewDate.Size = New System.Drawing.Size(150, 21)
        Me.optNewDate.TabIndex = 3
        Me.optNewDate.Text = "New date:"
        Me.optNewDate.UseVisualStyleBackColor = False
        '
        'dtpicNewDate
        '
        Me.dtpicNewDate.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpicNewDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpicNewDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpicNewDate.Location = New System.Drawing.Point(180, 71)
        Me.dtpicNewDate.Name = "dtpicNewDate"
        Me.dtpicNewDate.ShowUpDown = True
        Me.dtpicNewDate.Size = New System.Drawing.Size(170, 23)
        Me.dtpicNewDate.TabIndex = 4
        '
        'optChangeDate
        '
        Me.optChangeDate.BackColor = System.Drawing.Color.Transparent
        Me.optChangeDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optChangeDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.optChangeDate.Location = New System.Drawing.Point(20, 102)
        Me.optChangeDate.Name = "optChangeDate"
        Me.optChangeDate.Size = New System.Drawing.Size(300, 21)
        Me.optChangeDate.TabIndex = 5
        Me.optChangeDate.Text = "Change the current date:"
        Me.optChangeDate.UseVisualStyleBackColor = False
        '
        'chkUseFileDate
        '
        Me.chkUseFileDate.BackColor = System.Drawing.Color.Transparent
        Me.chkUseFileDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseFileDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkUseFileDate.Location = New System.Drawing.Point(40, 128)
        Me.chkUseFileDate.Name = "chkUseFileDate"
        Me.chkUseFileDate.Size = New System.Drawing.Size(340, 21)
        Me.chkUseFileDate.TabIndex = 6
        Me.chkUseFileDate.Text = "Use the file date"
        Me.chkUseFileDate.UseVisualStyleBackColor = False
        '
        'chkOffset
        '
        Me.chkOffset.BackColor = System.Drawing.Color.Transparent
        Me.chkOffset.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOffset.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkOffset.Location = New System.Drawing.Point(40, 156)
        Me.chkOffset.Name = "chkOffset"
        Me.chkOffset.Size = New System.Drawing.Size(140, 21)
        Me.chkOffset.TabIndex = 7
        Me.chkOffset.Text = "Offset (d/h/m/s):"
        Me.chkOffset.UseVisualStyleBackColor = False
        '
        'txDays
        '
        Me.txDays.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDays.Location = New System.Drawing.Point(180, 155)
        Me.txDays.Name = "txDays"
        Me.txDays.Size = New System.Drawing.Size(38, 23)
        Me.txDays.TabIndex = 8
        '
        'txHours
        '
        Me.txHours.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHours.Location = New System.Drawing.Point(223, 155)
        Me.txHours.Name = "txHours"
        Me.txHours.Size = New System.Drawing.Size(38, 23)
        Me.txHours.TabIndex = 9
        '
        'txMinutes
        '
        Me.txMinutes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMinutes.Location = New System.Drawing.Point(266, 155)
        Me.txMinutes.Name = "txMinutes"
        Me.txMinutes.Size = New System.Drawing.Size(38, 23)
        Me.txMinutes.TabIndex = 10
        '
        'txSeconds
        '
        Me.txSeconds.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSeconds.Location = New System.Drawing.Point(309, 155)
        Me.txSeconds.Name = "txSeconds"
        Me.txSeconds.Size = New System.Drawing.Size(38, 23)
        Me.txSeconds.TabIndex = 11
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(324, 198)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 12
        Me.picOK.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(360, 198)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 13
        Me.picCancel.TabStop = False
        '
        'fTakenDateSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.takenDateSet
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(400, 240)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.txSeconds)
        Me.Controls.Add(Me.txMinutes)
        Me.Controls.Add(Me.txHours)
        Me.Controls.Add(Me.txDays)
        Me.Controls.Add(Me.chkOffset)
        Me.Controls.Add(Me.chkUseFileDate)
        Me.Controls.Add(Me.optChangeDate)
        Me.Controls.Add(Me.dtpicNewDate)
        Me.Controls.Add(Me.optNewDate)
        Me.Controls.Add(Me.lbCurrentDate)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fTakenDateSet"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fTakenDateSet"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbCurrentDate As System.Windows.Forms.Label
    Friend WithEvents optNewDate As System.Windows.Forms.RadioButton
    Friend WithEvents dtpicNewDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents optChangeDate As System.Windows.Forms.RadioButton
    Friend WithEvents chkUseFileDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffset As System.Windows.Forms.CheckBox
    Friend WithEvents txDays As System.Windows.Forms.TextBox
    Friend WithEvents txHours As System.Windows.Forms.TextBox
    Friend WithEvents txMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txSeconds As System.Windows.Forms.TextBox
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
