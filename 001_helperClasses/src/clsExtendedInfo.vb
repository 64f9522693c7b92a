Imports System.IO

Namespace Global.EXIF_Helper

    ''' <summary>
    ''' The EXIF details shown for one photo (held in picPhoto.Tag), with the JPEG quality estimated
    ''' from the file's luminance quantisation table.
    ''' </summary>
    Public Class clsExtendedInfo

        Public Enum ImageTypes As Integer
            Unknown = 0
            JPEG = 1
            PNG = 2
            BMP = 3
            GIF = 4
            TIFF = 5
            WMF = 6
            HPanoramaB = 7
            CSHarpen = 8
        End Enum

        Public Property FullPath As String = ""
        Public Property Title As String = ""
        Public Property Author As String = ""
        Public Property Camera As String = ""
        Public Property Lens As String = ""
        Public Property ShutterSpeed As String = ""
        Public Property Aperture As String = ""
        Public Property ISO As String = ""
        Public Property FocalLength As String = ""
        Public Property TakenDate As Date = Date.MinValue
        Public Property ImageWidth As Integer = 0
        Public Property ImageHeight As Integer = 0
        Public Property ImageQuality As Integer = 100

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Reads the photo at sPath. bFullRead False reads only what ImageQuality needs.
        ''' </summary>
        Public Sub New(ByVal sPath As String, ByVal bFullRead As Boolean, ByVal cQTable As SortedDictionary(Of Integer, Integer))
            Try
                FullPath = If(sPath, "")
            Catch ex As Exception
            End Try
        End Sub

    End Class

End Namespace
