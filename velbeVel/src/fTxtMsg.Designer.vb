<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fTxtMsg
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents mnuText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyRTF As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.mnuCopy = New ToolStripMenuItem With {.Name = "mnuCopy", .Text = "Copy"}
        Me.mnuCopyRTF = New ToolStripMenuItem With {.Name = "mnuCopyRTF", .Text = "Copy as RTF"}
        Me.mnuText = New ContextMenuStrip(Me.components) With {.Name = "mnuText"}
        Me.mnuText.Items.AddRange(New ToolStripItem() {Me.mnuCopy, Me.mnuCopyRTF})
        Me.txtMessage = New RichTextBox With {.Name = "txtMessage", .Dock = DockStyle.Fill, .ReadOnly = True, .BackColor = Color.White, .ContextMenuStrip = Me.mnuText}
        Me.cmdSave = New Button With {.Name = "cmdSave", .Dock = DockStyle.Bottom, .Height = 30, .Text = "Save as text file...", .Visible = False}
        Me.ClientSize = New Size(640, 480)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "fTxtMsg"
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

End Class
