<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fFullScreen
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
        Me.picFullScreen = New System.Windows.Forms.PictureBox()
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFullScreen
        '
        Me.picFullScreen.BackColor = System.Drawing.Color.Black
        Me.picFullScreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFullScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFullScreen.Location = New System.Drawing.Point(0, 0)
        Me.picFullScreen.Name = "picFullScreen"
        Me.picFullScreen.Size = New System.Drawing.Size(800, 600)
        Me.picFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFullScreen.TabIndex = 0
        Me.picFullScreen.TabStop = False
        '
        'fFullScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.picFullScreen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "fFullScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fFullScreen"
        CType(Me.picFullScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picFullScreen As System.Windows.Forms.PictureBox
End Class
