Imports System.IO
Imports EXIF_Helper

''' <summary>
''' One photo in the processing queue with what happened to it.
''' </summary>
Public Class clsProcessFile

    ''' <summary>
    ''' Carries one queued photo through processing: its basic EXIF info, the numeric result codes
    ''' and free-text messages added as steps run, and the path it is copied to. Each list and
    ''' string property replaces Nothing with an empty value on read, so callers can add to them
    ''' without checks. ResultString renders the codes in the order they were added. SetTargetPath
    ''' derives a year\month folder path from a date and the source file's name.
    ''' </summary>
    Private oBasicInfo As exifBasicInfo
    Private cResults As New List(Of Integer)
    Private cMessages As New List(Of String)
    Private sTargetPath As String = ""

    ''' <summary>
    ''' 0 normal; 2 or 3 mark the end of the queue.
    ''' </summary>
    Public Property ProcessingFlag As Integer = 0
    ''' <summary>
    ''' Nothing for a Date is Date.MinValue; SetTargetPath uses this date whenever it is given none.
    ''' </summary>
    Public Property SourceFileDate As Date = Nothing

    Public Sub New()
        oBasicInfo = New exifBasicInfo
    End Sub

    ''' <summary>
    ''' The passed info is shared by reference. If it is Nothing, the first read of EXIF_BasicInfo
    ''' replaces it with an empty one.
    ''' </summary>
    Public Sub New(ByVal oInfo As exifBasicInfo)
        oBasicInfo = oInfo
    End Sub

    Public Property EXIF_BasicInfo As exifBasicInfo
        Get
            If IsNothing(oBasicInfo) Then oBasicInfo = New exifBasicInfo
            Return oBasicInfo
        End Get
        Set(ByVal value As exifBasicInfo)
            oBasicInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Result codes: 1 OK, 2 rotated, 3 rotate failed, 4 skipped (exists), 5 error, 6 skipped (deleted),
    ''' 7 resized, 8 resize failed, 9 watermarked, 10 watermark failed, 11 reviewed.
    ''' </summary>
    Public Property ProcessingResults As List(Of Integer)
        Get
            If IsNothing(cResults) Then cResults = New List(Of Integer)
            Return cResults
        End Get
        Set(ByVal value As List(Of Integer))
            cResults = value
        End Set
    End Property

    Public Property ProcessingMessages As List(Of String)
        Get
            If IsNothing(cMessages) Then cMessages = New List(Of String)
            Return cMessages
        End Get
        Set(ByVal value As List(Of String))
            cMessages = value
        End Set
    End Property

    Public Property TargetPath As String
        Get
            If IsNothing(sTargetPath) Then sTargetPath = ""
            Return sTargetPath
        End Get
        Set(ByVal value As String)
            sTargetPath = value
        End Set
    End Property

    ''' <summary>
    ''' The result codes in words, e.g. "Rotated, OK".
    ''' </summary>
    Public ReadOnly Property ResultString As String
        Get
            Try
                Dim cWords As New List(Of String)
                For Each iResult As Integer In ProcessingResults
                    ' Codes outside 1 to 11 show as their number, so the codes 2, 1, 12 read
                    ' "Rotated, OK, 12".
                    Select Case iResult
                        Case 1 : cWords.Add("OK")
                        Case 2 : cWords.Add("Rotated")
                        Case 3 : cWords.Add("Rotate Failed")
                        Case 4 : cWords.Add("Skipped (Exists)")
                        Case 5 : cWords.Add("Error")
                        Case 6 : cWords.Add("Skipped (Deleted)")
                        Case 7 : cWords.Add("Resized")
                        Case 8 : cWords.Add("Resize Failed")
                        Case 9 : cWords.Add("Watermarked")
                        Case 10 : cWords.Add("Watermark Failed")
                        Case 11 : cWords.Add("Reviewed")
                        Case Else : cWords.Add(iResult.ToString)
                    End Select
                Next
                Return String.Join(", ", cWords)
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' TargetPath = sTargetRoot\yyyy\MM\file name, by dDate or, when that is Nothing, by SourceFileDate.
    ''' </summary>
    Public Sub SetTargetPath(ByVal dDate As Date, ByVal sTargetRoot As String)
        Try
            ' A passed Date.MinValue also counts as Nothing. When SourceFileDate is unset too, the
            ' year and month folders come out as "0001" and "01".
            If dDate = Nothing Then dDate = SourceFileDate
            ' The "MM" format pads the month to two digits, so a March date lands in the "03"
            ' folder under its year.
            TargetPath = Path.Combine(sTargetRoot, dDate.ToString("yyyy"), dDate.ToString("MM"), Path.GetFileName(EXIF_BasicInfo.FullPath))
        Catch ex As Exception
            ' Any failure reaches the caller as one ApplicationException with code 5401 and the
            ' original error as InnerException.
            Throw New ApplicationException("Unable to set the target path (5401)", ex)
        End Try
    End Sub

End Class
