Imports EXIF_Helper

Public Class BInfoArgumentPair
    ''' <summary>
    ''' Class used to provide a BInfo object as references for background procedures called through delegate invocation that
    ''' might wish to access the BInfo object. Has an internal status variable used to check if the BInfo object is still
    ''' usable or if it reached its end of life span of eg. has been disposed and should not be used any longer.
    ''' </summary>
    ''' <remarks></remarks>
    Private oBInfo As exifBasicInfo

    Public Property BInfo() As exifBasicInfo
        Get
            ' Creates an empty exifBasicInfo on first read, so BInfo never returns Nothing, even
            ' on a fresh pair.
            If IsNothing(oBInfo) Then oBInfo = New exifBasicInfo
            Return oBInfo
        End Get
        Set(value As exifBasicInfo)
            oBInfo = value
        End Set
    End Property

    ''' <summary>
    ''' 0 means BInfo is ready to process. Starting at 3 makes the reader wait instead of processing
    ''' the empty placeholder.
    ''' </summary>
    Public iStatus As Integer = 3       'Initial status; normal is 0
    '   1: End of Process: No more items to process; No error
    '   2: End of Process: Error
    '   3: Wait
End Class
