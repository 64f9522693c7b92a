<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAbout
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
        Me.lbProduct = New System.Windows.Forms.Label()
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.lbCopyright = New System.Windows.Forms.Label()
        Me.picOK = New System.Windows.Forms.PictureBox()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lbDragBar.Text = "About"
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
        'lbProduct
        '
        Me.lbProduct.BackColor = System.Drawing.Color.Transparent
        Me.lbProduct.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProduct.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbProduct.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbProduct.Location = New System.Drawing.Point(20, 50)
        Me.lbProduct.Name = "lbProduct"
        Me.lbProduct.Size = New System.Drawing.Size(340, 22)
        Me.lbProduct.TabIndex = 2
        Me.lbProduct.Text = ""
        '
        'lbVersion
        '
        Me.lbVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbVersion.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbVersion.Location = New System.Drawing.Point(20, 80)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(340, 17)
        Me.lbVersion.TabIndex = 3
        Me.lbVersion.Text = ""
        '
        'lbCopyright
        '
        Me.lbCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lbCopyright.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCopyright.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCopyright.Location = New System.Drawing.Point(20, 104)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(340, 17)
        Me.lbCopyright.TabIndex = 4
        Me.lbCopyright.Text = ""
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(340, 128)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 5
        Me.picOK.TabStop = False
        '
        'fAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.phmBack
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(380, 170)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.lbCopyright)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.lbProduct)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fAbout"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbProduct As System.Windows.Forms.Label
    Friend WithEvents lbVersion As System.Windows.Forms.Label
    Friend WithEvents lbCopyright As System.Windows.Forms.Label
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
End Class
