Namespace Global.EXIF_Helper

    Public Class clsExifTools

        ''' <summary>
        ''' How far a file is supported: 1 EXIF only (no preview), 2 EXIF with a decoded preview.
        ''' </summary>
        Public Enum EXIFSupport As Integer
            NotSupported = 0
            EXIF = 1
            ImageMagick = 2
        End Enum

    End Class

End Namespace
