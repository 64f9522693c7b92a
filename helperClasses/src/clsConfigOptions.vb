Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' All user preferences and processing settings; saved as datDefaults.bin.
''' </summary>
<Serializable()> Public Class clsConfigOptions
    Implements ICloneable

    ''' <summary>
    ''' BinaryFormatter does not run field initializers or constructors when it loads an object, so
    ''' a file saved before a field existed leaves that field Nothing. For that reason each property
    ''' getter below recreates its object when it finds Nothing.
    ''' </summary>
    Private oFileSearchOptions As New clsFlSrchOptions
    Private oWatermarkOptions As New clsWMarkOptions
    Private oEXIFOptions As New clsEXIFOptions
    Private oSharing As New clsSharingOptions
    ''' <summary>
    ''' With OrdinalIgnoreCase, ".JPG" and ".jpg" are the same key, so adding both throws a
    ''' duplicate-key error. The comparer is serialized along with the dictionary, so it survives a
    ''' save and load.
    ''' </summary>
    Private cProcessingExtensionList As New Dictionary(Of String, ProcExtension)(StringComparer.OrdinalIgnoreCase)
    Private sTargetFolder As String = ""

    Public Property ProcessInPlace As Boolean = False
    Public Property ForceOverwrite As Boolean = False
    Public Property ReduceImageSize As Boolean = False
    ''' <summary>
    ''' Longest side in pixels after resizing; 0 = none.
    ''' </summary>
    Public Property MaxLongEdge As Integer = 0
    Public Property FixRotation As Boolean = False
    Public Property FilterFilesByDate As Boolean = False
    Public Property FilterStartDate As Date = New Date(2000, 1, 1)
    ''' <summary>
    ''' Now is read when the object is constructed, so a fresh options object ends its filter at
    ''' that moment. A deserialized one keeps the end date it was saved with.
    ''' </summary>
    Public Property FilterEndDate As Date = Now
    ''' <summary>
    ''' UseType: 0 file date, 1 photo (taken) date.
    ''' </summary>
    Public Property UseDateType As Integer = UseType.DateTaken
    Public Property ShowBorwsedPhoto As Boolean = True
    Public Property ShowHelp As Boolean = True

#Region "Public_Shared_Routines"

    ''' <summary>
    '''     Serialize The Passed Options To The Specified Path.
    ''' </summary>
    Public Shared Function SerializeOptions(ByVal oOptions As clsConfigOptions, ByVal sPath As String) As Boolean
        ' FileMode.Create truncates any existing file of that name. Any failure in opening or
        ' writing comes back as False, not as an exception.
        Try
            Dim binForm As New BinaryFormatter
            Dim updFile As FileStream = File.Open(sPath, FileMode.Create)
            binForm.Serialize(updFile, oOptions)
            updFile.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    '''     Deserialize The Options From The Specified File; a damaged file throws.
    ''' </summary>
    Public Shared Function DeSerializeOptions(ByVal sPath As String) As clsConfigOptions
        Try
            ' An empty path or a missing file gives default options, so the program can start
            ' without a saved file. A Nothing path fails on .Length and ends up wrapped as error
            ' 5301.
            If sPath.Length = 0 OrElse File.Exists(sPath) = False Then
                Return New clsConfigOptions
            End If

            Dim binForm As New BinaryFormatter
            Dim oTmpl As clsConfigOptions
            Using updFile As FileStream = File.OpenRead(sPath)
                ' If the file holds a different root type, the cast throws and the error is
                ' reported as 5301.
                oTmpl = CType(binForm.Deserialize(updFile), clsConfigOptions)
            End Using

            Return oTmpl
        Catch ex As Exception
            ' The original exception is kept as InnerException, so the real cause stays visible to
            ' the caller.
            Throw New ApplicationException("Unable to load the options file (5301)", ex)
        End Try
    End Function

    ''' <summary>
    '''     A deep copy of a Serializable object made by a round trip through a MemoryStream.
    ''' </summary>
    Friend Shared Function DeepCopy(ByVal oSource As Object) As Object
        Try
            Dim binForm As New BinaryFormatter
            Using oStream As New MemoryStream
                binForm.Serialize(oStream, oSource)
                ' The stream must be rewound after writing. Otherwise Deserialize would start
                ' reading at the end and fail.
                oStream.Position = 0
                Return binForm.Deserialize(oStream)
            End Using
        Catch ex As Exception
            ' Every object reachable from oSource must be Serializable. If any is not, Serialize
            ' throws and the copy fails as 5302.
            Throw New ApplicationException("Unable to copy the options (5302)", ex)
        End Try
    End Function

#End Region
#Region "Properties"

    Public Property FileSearchOptions As clsFlSrchOptions
        Get
            If IsNothing(oFileSearchOptions) Then oFileSearchOptions = New clsFlSrchOptions
            Return oFileSearchOptions
        End Get
        Set(ByVal value As clsFlSrchOptions)
            ' Assigning Nothing is allowed; the next Get replaces it with defaults.
            oFileSearchOptions = value
        End Set
    End Property

    Public Property WatermarkOptions As clsWMarkOptions
        Get
            If IsNothing(oWatermarkOptions) Then oWatermarkOptions = New clsWMarkOptions
            Return oWatermarkOptions
        End Get
        Set(ByVal value As clsWMarkOptions)
            oWatermarkOptions = value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter, so callers change these options in place on the returned object.
    ''' </summary>
    Public ReadOnly Property EXIFOptions As clsEXIFOptions
        Get
            If IsNothing(oEXIFOptions) Then oEXIFOptions = New clsEXIFOptions
            Return oEXIFOptions
        End Get
    End Property

    Public ReadOnly Property Sharing As clsSharingOptions
        Get
            If IsNothing(oSharing) Then oSharing = New clsSharingOptions
            Return oSharing
        End Get
    End Property

    ''' <summary>
    ''' Keyed by extension as Path.GetExtension gives it (".jpg"), in any case.
    ''' </summary>
    Public ReadOnly Property ProcessingExtensionList As Dictionary(Of String, ProcExtension)
        Get
            If IsNothing(cProcessingExtensionList) Then cProcessingExtensionList = New Dictionary(Of String, ProcExtension)(StringComparer.OrdinalIgnoreCase)
            Return cProcessingExtensionList
        End Get
    End Property

    ''' <summary>
    ''' Root folder of the processed copies.
    ''' </summary>
    Public Property TargetFolder As String
        Get
            If IsNothing(sTargetFolder) Then sTargetFolder = ""
            Return sTargetFolder
        End Get
        Set(ByVal value As String)
            sTargetFolder = value
        End Set
    End Property

#End Region

    Public Function Clone() As Object Implements ICloneable.Clone
        ' Because the copy is made through serialization, the nested option objects and the
        ' extension dictionary are new instances. Changes made on the clone never reach this
        ' object.
        Return DeepCopy(Me)
    End Function

End Class
