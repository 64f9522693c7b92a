Imports System.Drawing
Imports System.IO

''' <summary>
''' Watermark settings: a text (with macros) or a graphic file, drawn in one of nine cells.
''' </summary>
<Serializable()> Public Class clsWMarkOptions
    Implements ICloneable

    Private oFont As Font = New Font(FontFamily.GenericSansSerif, 24, FontStyle.Bold)
    Private sCustomText As String = ""
    Private sGraphicsFilePath As String = ""

    Public Property UseGraphicsFile As Boolean = False
    Public Property UseGlow As Boolean = False
    Public Property FontColor As Color = Color.White
    Public Property GlowColor As Color = Color.Black
    ''' <summary>
    ''' 0 to 1.
    ''' </summary>
    Public Property Opacity As Single = 0.5
    ''' <summary>
    ''' 1 TL, 2 TC, 3 TR, 4 ML, 5 MC, 6 MR, 7 BL, 8 BC, 0 BR (WatermarkLocations).
    ''' </summary>
    Public Property WatermarkLocation As Integer = 0
    ''' <summary>
    ''' Watermark.WatermarkSize: 1 Max, 0 Large, 2 Medium, 3 Small.
    ''' </summary>
    Public Property WatermarkSize As Integer = Watermark.WatermarkSize.Large

    Public Property CustomText As String
        Get
            If IsNothing(sCustomText) Then sCustomText = ""
            Return sCustomText
        End Get
        Set(ByVal value As String)
            sCustomText = value
        End Set
    End Property

    Public Property GraphicsFilePath As String
        Get
            If IsNothing(sGraphicsFilePath) Then sGraphicsFilePath = ""
            Return sGraphicsFilePath
        End Get
        Set(ByVal value As String)
            sGraphicsFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' Name and style only; the size is fitted to the watermark area.
    ''' </summary>
    Public Property fntFont As Font
        Get
            If IsNothing(oFont) Then oFont = New Font(FontFamily.GenericSansSerif, 24, FontStyle.Bold)
            Return oFont
        End Get
        Set(ByVal value As Font)
            oFont = value
        End Set
    End Property

    ''' <summary>
    ''' True when there is something to stamp: the graphic file (when used) exists, or the text is not empty.
    ''' </summary>
    Public ReadOnly Property WatermarkImage As Boolean
        Get
            Try
                If UseGraphicsFile Then Return GraphicsFilePath.Length > 0 AndAlso File.Exists(GraphicsFilePath)
                Return CustomText.Trim.Length > 0
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' CustomText with [^A] replaced by the photo's author and the date macros by its taken date.
    ''' </summary>
    Public Function MacroTranslation(ByVal oInfo As EXIF_Helper.clsExtendedInfo) As String
        Try
            Return FillDateMacros(CustomText.Replace("[^A]", oInfo.Author), oInfo.TakenDate)
        Catch ex As Exception
            Return CustomText
        End Try
    End Function

    ''' <summary>
    ''' sText filled with sample values (today's date, a sample author) for tooltips.
    ''' </summary>
    Public Shared Function SamplePreview(ByVal sText As String) As String
        Try
            Return FillDateMacros(sText.Replace("[^A]", "Photo Author"), Now)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' [^Y] " yyyy", [^M] " MMM", [^D] " d" (with "," when [^Y] is there too), [^FD] " " and the full date.
    ''' A date of Nothing empties the macros.
    ''' </summary>
    Friend Shared Function FillDateMacros(ByVal sText As String, ByVal dDate As Date) As String
        Try
            Dim bNoDate As Boolean = (dDate = Nothing)
            Dim sDay As String = IIf(bNoDate, "", " " & dDate.Day.ToString & IIf(sText.IndexOf("[^Y]") > -1, ",", ""))
            sText = sText.Replace("[^D]", sDay)
            sText = sText.Replace("[^Y]", IIf(bNoDate, "", " " & dDate.Year.ToString))
            sText = sText.Replace("[^M]", IIf(bNoDate, "", " " & dDate.ToString("MMM")))
            sText = sText.Replace("[^FD]", IIf(bNoDate, "", " " & dDate.ToString))
            Return sText
        Catch ex As Exception
            Throw New ApplicationException("Macro translation failed (5102)", ex)
        End Try
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return clsConfigOptions.DeepCopy(Me)
    End Function

End Class
