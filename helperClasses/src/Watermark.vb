''' <summary>
''' Watermark area sizes; the numbers are the ones stored in clsWMarkOptions.WatermarkSize.
''' </summary>
Public Class Watermark
    Public Enum WatermarkSize As Integer
        Large = 0
        Maximum = 1
        Medium = 2
        Small = 3
    End Enum
End Class
