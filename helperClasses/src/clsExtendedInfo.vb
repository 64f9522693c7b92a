Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO

Namespace Global.EXIF_Helper

    ''' <summary>
    ''' The EXIF details shown for one photo (held in picPhoto.Tag), with the JPEG quality estimated
    ''' from the file's luminance quantisation table.
    ''' </summary>
    Public Class clsExtendedInfo

        ''' <summary>
        ''' Fills display-ready EXIF details for one photo in the constructor. The path is resolved
        ''' and the type is taken from the file's leading bytes. A JPEG's quality is estimated from
        ''' the supplied table before the bFullRead check, so even the quick read gets it. A full
        ''' read adds the header size and the EXIF tags, with rationals formatted as text such as
        ''' "1/250", "f/2.8" or "35 mm". Any failure ends the reading silently, leaving the
        ''' properties read so far and defaults for the rest.
        ''' </summary>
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
                Dim sFile As String = exifBasicInfo.ResolvePath(FullPath)
                ' An unresolvable path leaves every property but FullPath at its default, with
                ' ImageQuality at 100.
                If sFile.Length = 0 Then Exit Sub
                Dim iType As Integer = exifBasicInfo.GetImageType(sFile)
                If iType = ImageTypes.JPEG Then ImageQuality = clsEXIFHelper.EstimateQuality(sFile, cQTable)
                If Not bFullRead Then Exit Sub
                Dim oSize As Size = clsEXIFHelper.HeaderSize(sFile, iType)
                ImageWidth = oSize.Width
                ImageHeight = oSize.Height
                Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sFile)
                Title = cProps(ExifTag.ImageTitle).DisplayValue.Trim
                Author = cProps(ExifTag.Artist).DisplayValue.Trim
                ' Make and model are joined with a space and trimmed again, so an empty make gives
                ' just the model.
                Camera = (cProps(ExifTag.Make).DisplayValue.Trim & " " & cProps(ExifTag.Model).DisplayValue.Trim).Trim
                Lens = cProps(ExifTag.LensModel).DisplayValue.Trim
                ISO = cProps(ExifTag.ISOSpeed).DisplayValue.Trim
                TakenDate = clsEXIFHelper.ExifDate(cProps(ExifTag.DateTimeOriginal).Value)
                Dim dValue As Double = RationalValue(cProps(ExifTag.ExposureTime).Value)
                ' Exposures of one second or more show as seconds, shorter ones as a reciprocal:
                ' 0.004 gives "1/250" and 2.5 gives "2.5". A zero or unreadable value leaves the
                ' text empty.
                If dValue > 0 Then ShutterSpeed = If(dValue >= 1, dValue.ToString("0.#", CultureInfo.InvariantCulture), "1/" & Math.Round(1 / dValue).ToString(CultureInfo.InvariantCulture))
                dValue = RationalValue(cProps(ExifTag.FNumber).Value)
                ' An FNumber of 28/10 gives "f/2.8"; the "0.0#" format shows 4 as "f/4.0".
                If dValue > 0 Then Aperture = "f/" & dValue.ToString("0.0#", CultureInfo.InvariantCulture)
                dValue = RationalValue(cProps(ExifTag.FocalLength).Value)
                If dValue > 0 Then FocalLength = dValue.ToString("0.#", CultureInfo.InvariantCulture) & " mm"
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Zero is the "no value" result here: any value that is not an unsigned rational, and any
        ''' zero denominator, give 0, which the constructor skips.
        ''' </summary>
        Private Shared Function RationalValue(ByVal oValue As Object) As Double
            Try
                If TypeOf oValue Is ExifUtils.Rational(Of UInteger) Then
                    Dim r As ExifUtils.Rational(Of UInteger) = CType(oValue, ExifUtils.Rational(Of UInteger))
                    If r.Denominator = 0 Then Return 0
                    ' VB's / operator always divides in floating point, so 1/250 gives 0.004
                    ' rather than 0.
                    Return r.Numerator / r.Denominator
                End If
                Return 0
            Catch ex As Exception
                Return 0
            End Try
        End Function

    End Class

End Namespace
