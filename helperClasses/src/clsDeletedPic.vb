Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' A photo deleted with the program, kept in datDeletes.bin keyed by its lower-cased original path.
''' </summary>
<Serializable()> Public Class clsDeletedPic

    Private sDeletedPath As String = ""
    Private cRestoreInfos As New Dictionary(Of String, clsRestoreInfo)

    Public Property PhotoDate As Date = Nothing

#Region "Public_Shared_Routines"

    ''' <summary>
    '''     Serialize The Deleted Photos To The Specified Path.
    ''' </summary>
    Public Shared Function SerializeDeletes(ByVal tList As Dictionary(Of String, clsDeletedPic), ByVal sPath As String) As Boolean
        Try
            Dim binForm As New BinaryFormatter
            Dim updFile As FileStream = File.Open(sPath, FileMode.Create)
            binForm.Serialize(updFile, tList)
            updFile.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    '''     Deserialize The Deleted Photos From The Specified File; no path or no file gives an empty dictionary.
    ''' </summary>
    Public Shared Function DeSerializeDeletes(ByVal sPath As String) As Dictionary(Of String, clsDeletedPic)
        Try
            If sPath.Length = 0 OrElse File.Exists(sPath) = False Then
                Return New Dictionary(Of String, clsDeletedPic)
            End If

            Dim binForm As New BinaryFormatter
            Dim DicTmp As Dictionary(Of String, clsDeletedPic)
            Using updFile As FileStream = File.OpenRead(sPath)
                DicTmp = CType(binForm.Deserialize(updFile), Dictionary(Of String, clsDeletedPic))
            End Using

            Return DicTmp
        Catch ex As Exception
            Throw New ApplicationException("Unable to load the deleted photos file (5501)", ex)
        End Try
    End Function

#End Region
#Region "Properties"

    ''' <summary>
    ''' The photo's original path.
    ''' </summary>
    Public Property DeletedPath As String
        Get
            If IsNothing(sDeletedPath) Then sDeletedPath = ""
            Return sDeletedPath
        End Get
        Set(ByVal value As String)
            sDeletedPath = value
        End Set
    End Property

    ''' <summary>
    ''' Keyed by the lower-cased path of the hidden copy.
    ''' </summary>
    Public ReadOnly Property RestoreInfos As Dictionary(Of String, clsRestoreInfo)
        Get
            If IsNothing(cRestoreInfos) Then cRestoreInfos = New Dictionary(Of String, clsRestoreInfo)
            Return cRestoreInfos
        End Get
    End Property

#End Region

End Class
