''' <summary>
''' The RichTextBox kind that AdjustFonts compares by type name.
''' </summary>
Public Class TransparentRichTextBox
    Inherits System.Windows.Forms.RichTextBox
End Class
