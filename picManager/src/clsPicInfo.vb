' Holds metadata for one picture: its path, file creation and modification times, EXIF taken date,
' dimensions and orientation, plus a processing result code and messages set by later processing.
' The path constructor reads the file times first, then opens the image read-only without
' validating image data and asks clsEXIFHelper for the EXIF values; any failure leaves the
' defaults in place. PictureDate picks one of the three dates according to UsedDate and also
' supplies Year and Month.
Imports EXIF_Helper
Imports System.io
Imports System.Drawing
Public Class clsPicInfo
    ''' <summary>
    ''' No processing has been done yet
    ''' </summary>
    Public Const PROC_NONE As Integer = 0
    ''' <summary>
    ''' Processing successfully completed
    ''' </summary>
    Public Const PROC_SUCCESS As Integer = 1
    ''' <summary>
    ''' Processing successful and had to rotate the file
    ''' </summary>
    Public Const PROC_ROTATE_SUCCESS As Integer = 2
    ''' <summary>
    ''' Processing not performed due to a source directory being used as the destination directory
    ''' </summary>
    Public Const PROC_FAIL_MULTISOURCE As Integer = 3
    ''' <summary>
    ''' Processing not performed due to a file in the destination directory already has the same name
    ''' </summary>
    Public Const PROC_FAIL_DESTINATIONEXISTS As Integer = 4

    ''' <summary>
    ''' Processing not performed due to a processing related error
    ''' </summary>
    Public Const PROC_PROCESSING_ERROR As Integer = 5

    ''' <summary>
    ''' Processing not performed due to poor file size
    ''' </summary>
    Public Const PROC_FAIL_SIZE As Integer = 6


    ''' <summary>
    ''' The USE_DATE_ values select the source for PictureDate; the taken date is the default.
    ''' </summary>
    Public Const USE_DATE_TAKEN As Int32 = 0
    Public Const USE_DATE_FILEDATE As Int32 = 1

    Private iUsedDate As Int32 = USE_DATE_TAKEN


    Private sPath As String
    Private dtCreateDate As DateTime
    Private dtModDate As DateTime
    Private dtTakenDate As DateTime

    Public Property UsedDate() As Integer
        Get
            Return iUsedDate
        End Get
        Set(ByVal value As Integer)
            iUsedDate = value
        End Set
    End Property

    Public Property FullPath() As String
        Get
            If IsNothing(sPath) Then
                sPath = ""
            End If
            Return sPath
        End Get
        Set(ByVal value As String)
            sPath = value
        End Set
    End Property
    Public Property FileCreateDate() As DateTime
        Get
            If IsNothing(dtCreateDate) Then
                dtCreateDate = #12:00:00 AM#
            End If

            Return dtCreateDate
        End Get
        Set(ByVal value As DateTime)
            dtCreateDate = value
        End Set
    End Property

    Public Property FileModifyDate() As DateTime
        Get
            If IsNothing(dtModDate) Then
                dtModDate = #12:00:00 AM#
            End If

            Return dtModDate
        End Get
        Set(ByVal value As DateTime)
            dtModDate = value
        End Set
    End Property

    Public Property TakenDate() As DateTime
        Get
            If IsNothing(dtTakenDate) Then
                dtTakenDate = #12:00:00 AM#
            End If

            Return dtTakenDate
        End Get
        Set(ByVal value As DateTime)
            dtTakenDate = value
        End Set
    End Property

    ''' <summary>
    ''' A year at or below the threshold counts as unset, since an unset DateTime is year 1. With
    ''' the taken-date setting, a TakenDate in year 1 fails the 1500 test, so FileModifyDate is used
    ''' if its year is above 1700, then FileCreateDate. If none passes, FileModifyDate is returned
    ''' anyway. The file-date setting never looks at TakenDate.
    ''' </summary>
    Public ReadOnly Property PictureDate() As DateTime
        Get
            Select Case Me.UsedDate
                Case Is = USE_DATE_FILEDATE
                    If Me.FileModifyDate.Year > 1700 Then Return Me.FileModifyDate
                    If Me.FileCreateDate.Year > 1700 Then Return Me.FileCreateDate
                    Return Me.FileModifyDate
                Case Else
                    If Me.TakenDate.Year > 1500 Then Return Me.TakenDate
                    If Me.FileModifyDate.Year > 1700 Then Return Me.FileModifyDate
                    If Me.FileCreateDate.Year > 1700 Then Return Me.FileCreateDate
                    Return Me.FileModifyDate
            End Select
        End Get
    End Property

    Public ReadOnly Property Year() As Int32
        Get
            Return Me.PictureDate.Year
        End Get
    End Property

    Public ReadOnly Property Month() As Int32
        Get
            Return Me.PictureDate.Month
        End Get
    End Property

    ''' <summary>
    ''' Created on first read, so callers always get a picDimensions object.
    ''' </summary>
    Private oDimensions As picDimensions
    Public Property PicDimensions() As picDimensions
        Get
            If IsNothing(oDimensions) Then
                oDimensions = New picDimensions
            End If
            Return oDimensions
        End Get
        Set(ByVal value As picDimensions)
            oDimensions = value
        End Set
    End Property

    Private iExifOrient As Int16 = -1
    ''' <summary>
    ''' Only the EXIF orientation codes 1 to 8 are stored; anything else, including 0, becomes -1,
    ''' which is also the initial "unknown" value.
    ''' </summary>
    Public Property ExifOrientation() As Int16
        Get
            Return Me.iExifOrient
        End Get
        Set(ByVal value As Int16)
            Select Case value
                Case Is = 1, 2, 3, 4, 5, 6, 7, 8
                    Me.iExifOrient = value
                Case Else
                    Me.iExifOrient = -1
            End Select

        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' File dates are read even when the image cannot be opened, because the image step has its own
    ''' Try.
    ''' </summary>
    Public Sub New(ByVal sPath As String)
        Try
            Me.FullPath = sPath
            GetFileInfo()
            Try
                Using fs As FileStream = File.Open(sPath, FileMode.Open, FileAccess.Read)
                    ' Passing False twice skips embedded color management and image data
                    ' validation when loading from the stream.
                    Dim oPic As Bitmap = System.Drawing.Image.FromStream(fs, False, False)
                    ' The EXIF values are read only for an image with a positive width.
                    If oPic.Width > 0 Then
                        Me.PicDimensions = clsEXIFHelper.PictureDimensions(oPic)
                        Me.TakenDate = clsEXIFHelper.PictureTakenDate(oPic)
                        Me.ExifOrientation = clsEXIFHelper.Orientation(oPic)
                        oPic.Dispose()
                    End If
                End Using

            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the file dates from disk. An empty path or a missing file leaves the earlier
    ''' values, and errors are ignored.
    ''' </summary>
    Public Sub GetFileInfo()
        Try
            If Me.FullPath.Length > 0 Then
                If File.Exists(Me.FullPath) Then
                    Dim oInfo As FileInfo = New FileInfo(Me.FullPath)
                    Me.FileCreateDate = oInfo.CreationTime
                    Me.FileModifyDate = oInfo.LastWriteTime
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts at PROC_NONE until processing stores one of the PROC_ codes.
    ''' </summary>
    Private iProcResult As Int32 = PROC_NONE

    Public Property ProcessingResult() As Int32
        Get
            Return iProcResult
        End Get
        Set(ByVal value As Int32)
            iProcResult = value
        End Set
    End Property

    Private cProcMsgs As List(Of String)
    ''' <summary>
    ''' Created on first read, so callers can add messages without a null check.
    ''' </summary>
    Public Property ProcessingMessages As List(Of String)
        Get
            If IsNothing(cProcMsgs) Then
                cProcMsgs = New List(Of String)
            End If
            Return Me.cProcMsgs
        End Get
        Set(ByVal value As List(Of String))
            Me.cProcMsgs = value
        End Set
    End Property
End Class
