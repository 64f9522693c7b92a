Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' What processing writes into the EXIF of a photo: date, author, title (with macros), description, GPS removal.
''' </summary>
<Serializable()> Public Class clsEXIFOptions
    Implements ICloneable

    Public Property OverwriteCurrentDate As Boolean = False
    Public Property UseFileDate As Boolean = False
    Public Property OffsetCurrentDate As Boolean = False
    Public Property TDateSelectNew As Boolean = False
    Public Property DaysOffset As Integer = 0
    Public Property HoursOffset As Integer = 0
    Public Property MinutesOffset As Integer = 0
    Public Property SecondsOffset As Integer = 0
    ''' <summary>
    ''' Year 1 = no date chosen.
    ''' </summary>
    Public Property NewTakenDate As Date = Nothing
    Public Property TDateLastUsedNew As Date = Nothing

    Public Property OverwriteCurrentAuthor As Boolean = False
    Public Property OverwriteCurrentTitle As Boolean = False
    Public Property OverwriteCurrentDescription As Boolean = False
    Public Property RemoveGPSData As Boolean = False
    Public Property RemoveAllEXIF As Boolean = False

    Public Property TitleUseFullDate As Boolean = False
    Public Property TitleUseMonth As Boolean = False
    Public Property TitleUseDay As Boolean = False
    Public Property TitleUseYear As Boolean = False
    Public Property TitleAddPicNumber As Boolean = False
    ''' <summary>
    ''' The last picture number used in a title; the next title gets this + 1.
    ''' </summary>
    Public Property TitleLastPicNumber As Integer = 0

    Private sAuthor As String = ""
    Private sLastUsedAuthor As String = ""
    Private sPhotoDescription As String = ""
    Private sSetTitleMacro As String = ""
    Private sLastUsedTitleBase As String = ""
    Private sNewTitle As String = ""

    Public Property Author As String
        Get
            If IsNothing(sAuthor) Then sAuthor = ""
            Return sAuthor
        End Get
        Set(ByVal value As String)
            sAuthor = value
        End Set
    End Property
    Public Property LastUsedAuthor As String
        Get
            If IsNothing(sLastUsedAuthor) Then sLastUsedAuthor = ""
            Return sLastUsedAuthor
        End Get
        Set(ByVal value As String)
            sLastUsedAuthor = value
        End Set
    End Property
    Public Property PhotoDescription As String
        Get
            If IsNothing(sPhotoDescription) Then sPhotoDescription = ""
            Return sPhotoDescription
        End Get
        Set(ByVal value As String)
            sPhotoDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Title text with macros: [^Y] [^M] [^D] [^FD] [^N#000].
    ''' </summary>
    Public Property SetTitleMacro As String
        Get
            If IsNothing(sSetTitleMacro) Then sSetTitleMacro = ""
            Return sSetTitleMacro
        End Get
        Set(ByVal value As String)
            sSetTitleMacro = value
        End Set
    End Property
    Public Property LastUsedTitleBase As String
        Get
            If IsNothing(sLastUsedTitleBase) Then sLastUsedTitleBase = ""
            Return sLastUsedTitleBase
        End Get
        Set(ByVal value As String)
            sLastUsedTitleBase = value
        End Set
    End Property
    Public Property NewTitle As String
        Get
            If IsNothing(sNewTitle) Then sNewTitle = ""
            Return sNewTitle
        End Get
        Set(ByVal value As String)
            sNewTitle = value
        End Set
    End Property

    ''' <summary>
    ''' SetTitleMacro with every [^...] macro taken out.
    ''' </summary>
    Public ReadOnly Property TitleNoMacros As String
        Get
            Try
                Return Regex.Replace(SetTitleMacro, "\[\^[^\]]*\]", "")
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Tooltip text for SetTitleMacro: the macros it holds and a sample title for today.
    ''' </summary>
    Public ReadOnly Property ExplainTitleMacro As String
        Get
            Try
                Dim sMacro As String = SetTitleMacro
                Dim sbTooltip As New StringBuilder("Set Title.")
                If sMacro.Length = 0 Then Return sbTooltip.ToString
                If sMacro.IndexOf("[") = -1 Then Return sbTooltip.Append(vbCrLf & vbCrLf & """" & sMacro & """").ToString
                sbTooltip.Append(" (" & sMacro & ")" & vbCrLf)
                If sMacro.IndexOf("[^Y]") > -1 Then sbTooltip.Append(vbCrLf & "[^Y] - Append picture taken date year.")
                If sMacro.IndexOf("[^M]") > -1 Then sbTooltip.Append(vbCrLf & "[^M] - Append picture taken date month.")
                If sMacro.IndexOf("[^D]") > -1 Then sbTooltip.Append(vbCrLf & "[^D] - Append picture taken date day.")
                If sMacro.IndexOf("[^FD]") > -1 Then sbTooltip.Append(vbCrLf & "[^FD] - Append picture taken date as mm/dd/yyyy hh:mm:ss")
                ' The sample numbers the picture from 1, whatever was used last.
                Return sbTooltip.Append(vbCrLf & "SAMPLE: " & FillNumberMacro(clsWMarkOptions.FillDateMacros(sMacro, Now), 1)).ToString
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' SetTitleMacro = sBase + [^FD] or [^M][^D][^Y] as the title flags say, + [^N#000] when pictures are numbered.
    ''' </summary>
    Public Sub BuildMacro(ByVal sBase As String)
        Try
            Dim sb As New StringBuilder(sBase)
            If TitleUseFullDate Then
                sb.Append("[^FD]")
            Else
                If TitleUseMonth Then sb.Append("[^M]")
                If TitleUseDay Then sb.Append("[^D]")
                If TitleUseYear Then sb.Append("[^Y]")
            End If
            If TitleAddPicNumber Then sb.Append("[^N#000]")
            SetTitleMacro = sb.ToString
        Catch ex As Exception
            Throw New ApplicationException("Unable to build the title macro (5201)", ex)
        End Try
    End Sub

    ''' <summary>
    ''' The title for a photo taken on dTaken: o.SetTitleMacro with its macros filled, the picture number
    ''' being o.TitleLastPicNumber + 1 padded to as many digits as the macro has zeros.
    ''' </summary>
    Public Shared Function TranslateMacro(ByVal o As clsEXIFOptions, ByVal dTaken As Date) As String
        Try
            Return FillNumberMacro(clsWMarkOptions.FillDateMacros(o.SetTitleMacro, dTaken), o.TitleLastPicNumber + 1).Trim
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Shared Function FillNumberMacro(ByVal sText As String, ByVal iNumber As Integer) As String
        Return Regex.Replace(sText, "\[\^N#(0*)\]", Function(m As Match) " #" & iNumber.ToString(New String("0"c, m.Groups(1).Length)))
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return clsConfigOptions.DeepCopy(Me)
    End Function

End Class
