Imports EXIF_Helper

Public Class clsBInfoIndexLoader
    ''' <summary>
    ''' Event called with the result & index of an asynchronous load process.
    ''' </summary>
    Private LoadCompleted As _LoadCompleted
    Private sIndexPath As String
    Private iResult As Integer = 0

    ''' <summary>
    ''' Delegate method signature to handle asynchrounous LoadCompleted event
    ''' </summary>
    ''' <param name="iResult">The result of the asynchronous execution:
    '''   0: No error - indicates a successfully completed load 
    '''   1: Warning - file not found
    '''   2: Error - invalid filepath specified 
    '''   3: Cancelled</param>
    ''' <param name="cIndex">The dictionary representing loaded file-index or the index in memory that should be overwritten</param>
    ''' <remarks></remarks>
    Public Delegate Sub _LoadCompleted(iResult As Integer, cIndex As Dictionary(Of String, exifBasicInfo))

    Public Sub New(sSourcePath As String, cbLoadCompleted As _LoadCompleted)
        Try
            sIndexPath = sSourcePath
            LoadCompleted = cbLoadCompleted
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the index from the specified file and returns the completed result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadIndex()
        Try
            ' An empty or whitespace path and a missing file both report 2 with an empty
            ' dictionary; code 1 is never produced here. A Nothing path throws on Trim and also
            ' ends in the catch with 2.
            If sIndexPath.Trim.Length = 0 OrElse Not IO.File.Exists(sIndexPath) Then
                LoadCompleted(2, New Dictionary(Of String, exifBasicInfo)) : Exit Sub
            End If

            Dim oNewIndex As Dictionary(Of String, exifBasicInfo) = exifBasicInfo.DeSerializeBInfo(sIndexPath)
            ' iResult is never changed in this class, so a completed load always reports 0.
            LoadCompleted(iResult, oNewIndex)
        Catch ex As Exception
            ' Failures while deserializing report 2 with an empty dictionary instead of
            ' propagating. If the callback in the try throws, it is invoked a second time here
            ' with 2.
            LoadCompleted(2, New Dictionary(Of String, exifBasicInfo)) : Exit Sub
        End Try
    End Sub
End Class
