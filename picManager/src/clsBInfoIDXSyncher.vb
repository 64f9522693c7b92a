Imports EXIF_Helper

Public Class clsBInfoIDXSyncher
    ''' <summary>
    ''' Event called with the result & index of an asynchronous load process.
    ''' </summary>
    Private SynchCompleted As _SynchCompleted
    Private iResult As Integer = 0
    Private cBInfoIDX As List(Of String)
    Private cBInfoPaths As Dictionary(Of String, String)

    ''' <summary>
    ''' Delegate method signature to handle asynchrounous SynchCompleted event
    ''' </summary>
    ''' <param name="iResult">The result of the asynchronous execution:
    '''   0: No error - indicates a successfully completed load 
    '''   1: Warning - file not found
    '''   2: Error - invalid filepath specified 
    '''   3: Cancelled</param>
    ''' <param name="cRemIndex">List of indexes of the index list that no longer exist in the filesystem and should thus be removed, if any.</param>
    ''' <remarks></remarks>
    Public Delegate Sub _SynchCompleted(iResult As Integer, cRemIndex As List(Of String))

    ''' <summary>
    ''' Synchs the BIndex with the actual filesystem.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SynchIndex()
        Try
            ' This list collects the paths whose files no longer exist, which are the entries the
            ' caller should remove.
            Dim cRemainingIndex As List(Of String) = New List(Of String)
            For Each sFilePath As String In cBInfoIDX
                If Not IO.File.Exists(cBInfoPaths(sFilePath)) Then
                    cRemainingIndex.Add(sFilePath)
                End If
            Next
            ' iResult stays 0. An empty list means every indexed file still exists.
            SynchCompleted(iResult, cRemainingIndex)
        Catch ex As Exception
            ' On failure, 2 is reported with an empty list, so nothing is removed from the index.
            SynchCompleted(2, New List(Of String)) : Exit Sub
        End Try
    End Sub
    Public Sub New(cCurBInfoLookup As Dictionary(Of String, exifBasicInfo), cbSynchCompleted As _SynchCompleted)
        Try
            ' The keys are copied into a new list, so later changes to the dictionary do not
            ' affect this scan. A Nothing dictionary throws here.
            cBInfoIDX = New List(Of String)(cCurBInfoLookup.Keys)
            cBInfoPaths = cCurBInfoLookup.ToDictionary(Function(p) p.Key, Function(p) p.Value.FullPath)
            SynchCompleted = cbSynchCompleted
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
