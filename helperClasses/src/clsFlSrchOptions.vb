''' <summary>
''' What a folder search looks for.
''' </summary>
<Serializable()> Public Class clsFlSrchOptions
    Implements ICloneable

    Private cExtensions As New List(Of String)
    Private sSourceFolder As String = ""

    ''' <summary>
    ''' Smallest file size in bytes; 0 = no limit.
    ''' </summary>
    Public Property MinimumSize As Integer = 15360
    Public Property IncludeSubFolders As Boolean = False
    ''' <summary>
    ''' 0 folder, 1 removable media, 2 CD/DVD.
    ''' </summary>
    Public Property MediaType As Integer = 0

    ''' <summary>
    ''' Search patterns such as "*.jpg".
    ''' </summary>
    Public Property Extensions As List(Of String)
        Get
            If IsNothing(cExtensions) Then cExtensions = New List(Of String)
            Return cExtensions
        End Get
        Set(ByVal value As List(Of String))
            cExtensions = value
        End Set
    End Property

    Public Property SourceFolder As String
        Get
            If IsNothing(sSourceFolder) Then sSourceFolder = ""
            Return sSourceFolder
        End Get
        Set(ByVal value As String)
            sSourceFolder = value
        End Set
    End Property

    ''' <summary>
    ''' The patterns for display, e.g. "*.jpg; *.png".
    ''' </summary>
    Public ReadOnly Property ExtensionList As String
        Get
            Return String.Join("; ", Extensions)
        End Get
    End Property

    ''' <summary>
    ''' Adds "jpg", ".JPG" or "*.jpg" as "*.jpg"; empty text and patterns already there are ignored.
    ''' </summary>
    Public Sub AddExtension(ByVal sExt As String)
        Try
            Dim sClean As String = sExt.Trim.Replace(" ", "").Replace("..", ".").Trim("."c).ToLower
            If sClean.Length = 0 Then Exit Sub
            If Not sClean.StartsWith("*.") Then sClean = "*." & sClean
            If Not Extensions.Contains(sClean) Then Extensions.Add(sClean)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hash of what decides a search's results: the patterns (in any order), MinimumSize and IncludeSubFolders.
    ''' </summary>
    Public Function CompareHash() As String
        Try
            Dim cSorted As New List(Of String)
            For Each s As String In Extensions
                cSorted.Add(s.ToLower)
            Next
            cSorted.Sort(StringComparer.Ordinal)
            Return commLib.HashString(String.Join(";", cSorted) & "|" & MinimumSize.ToString & "|" & IncludeSubFolders.ToString)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return clsConfigOptions.DeepCopy(Me)
    End Function

End Class
