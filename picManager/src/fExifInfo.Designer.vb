<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fExifInfo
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
        Me.lstExif = New System.Windows.Forms.ListView()
        Me.hdTag = New System.Windows.Forms.ColumnHeader()
        Me.hdValue = New System.Windows.Forms.ColumnHeader()
        Me.txValue = New System.Windows.Forms.TextBox()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbDragBar.Size = New System.Drawing.Size(500, 29)
        Me.lbDragBar.TabIndex = 0
        Me.lbDragBar.Text = "EXIF Information"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(506, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 1
        Me.picClose.TabStop = False
        '
        'lstExif
        '
        Me.lstExif.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdTag, Me.hdValue})
        Me.lstExif.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExif.FullRowSelect = True
        Me.lstExif.HideSelection = False
        Me.lstExif.Location = New System.Drawing.Point(20, 45)
        Me.lstExif.MultiSelect = False
        Me.lstExif.Name = "lstExif"
        Me.lstExif.Size = New System.Drawing.Size(500, 340)
        Me.lstExif.TabIndex = 2
        Me.lstExif.UseCompatibleStateImageBehavior = False
        Me.lstExif.View = System.Windows.Forms.View.Details
        '
        'hdTag
        '
        Me.hdTag.Text = "TAG"
        Me.hdTag.Width = 170
        '
        'hdValue
        '
        Me.hdValue.Text = "VALUE"
        Me.hdValue.Width = 305
        '
        'txValue
        '
        Me.txValue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValue.Location = New System.Drawing.Point(20, 395)
        Me.txValue.Multiline = True
        Me.txValue.Name = "txValue"
        Me.txValue.ReadOnly = True
        Me.txValue.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txValue.Size = New System.Drawing.Size(464, 55)
        Me.txValue.TabIndex = 5
        '
        'fExifInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.fExifInfo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(540, 470)
        Me.Controls.Add(Me.txValue)
        Me.Controls.Add(Me.lstExif)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fExifInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fExifInfo"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lstExif As System.Windows.Forms.ListView
    Friend WithEvents hdTag As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents txValue As System.Windows.Forms.TextBox
End Class
