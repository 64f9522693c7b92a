Namespace Global.EXIF_Helper

    <Serializable()>
    Public Class picDimensions

        ''' <summary>
        ''' Both dimensions start at 0 until a caller assigns them.
        ''' </summary>
        Public Property Width As Integer = 0
        Public Property Height As Integer = 0

        Public Sub New()
        End Sub

    End Class

End Namespace
