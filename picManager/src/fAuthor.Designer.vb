<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fAuthor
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
        Me.lbCurrent = New System.Windows.Forms.Label()
        Me.lbCurrentAuthor = New System.Windows.Forms.Label()
        Me.lbNewAuthor = New System.Windows.Forms.Label()
        Me.txNewAuthor = New System.Windows.Forms.TextBox()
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
        Me.lbDragBar.Text = "Set Photo Author"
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
        'lbCurrent
        '
        Me.lbCurrent.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCurrent.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCurrent.Location = New System.Drawing.Point(20, 50)
        Me.lbCurrent.Name = "lbCurrent"
        Me.lbCurrent.Size = New System.Drawing.Size(110, 17)
        Me.lbCurrent.TabIndex = 2
        Me.lbCurrent.Text = "Current author:"
        '
        'lbCurrentAuthor
        '
        Me.lbCurrentAuthor.AutoEllipsis = True
        Me.lbCurrentAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentAuthor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCurrentAuthor.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbCurrentAuthor.Location = New System.Drawing.Point(135, 50)
        Me.lbCurrentAuthor.Name = "lbCurrentAuthor"
        Me.lbCurrentAuthor.Size = New System.Drawing.Size(225, 17)
        Me.lbCurrentAuthor.TabIndex = 3
        Me.lbCurrentAuthor.Text = ""
        '
        'lbNewAuthor
        '
        Me.lbNewAuthor.BackColor = System.Drawing.Color.Transparent
        Me.lbNewAuthor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNewAuthor.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbNewAuthor.Location = New System.Drawing.Point(20, 83)
        Me.lbNewAuthor.Name = "lbNewAuthor"
        Me.lbNewAuthor.Size = New System.Drawing.Size(110, 17)
        Me.lbNewAuthor.TabIndex = 4
        Me.lbNewAuthor.Text = "New author:"
        '
        'txNewAuthor
        '
        Me.txNewAuthor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNewAuthor.Location = New System.Drawing.Point(135, 80)
        Me.txNewAuthor.Name = "txNewAuthor"
        Me.txNewAuthor.Size = New System.Drawing.Size(225, 23)
        Me.txNewAuthor.TabIndex = 5
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(304, 118)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 6
        Me.picOK.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(340, 118)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 7
        Me.picCancel.TabStop = False
        '
        'fAuthor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.authorBack
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(380, 160)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.txNewAuthor)
        Me.Controls.Add(Me.lbNewAuthor)
        Me.Controls.Add(Me.lbCurrentAuthor)
        Me.Controls.Add(Me.lbCurrent)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fAuthor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fAuthor"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbCurrent As System.Windows.Forms.Label
    Friend WithEvents lbCurrentAuthor As System.Windows.Forms.Label
    Friend WithEvents lbNewAuthor As System.Windows.Forms.Label
    Friend WithEvents txNewAuthor As System.Windows.Forms.TextBox
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
