Imports EXIF_Helper

Public Class clsBInfoReader
    ''' <summary>
    ''' A background procedure that handles reading the BInfo array asynchonously on the one hand but also allowing to 
    ''' set a new progress value on the other. I.e. it is thread-blocking on one end (reading is next) and non-blocking
    ''' on the other (preparing the new value). It sends the new value via callback to the UI to display an updated progress
    ''' report.
    ''' </summary>
    ''' <remarks></remarks>
    Private ReadUpdate As _ReadUpdate
    Private ReadCompleted As _ReadCompleted
    Private CancelRead As Boolean = False
    Private ReadFinished As Boolean = False

    ''' <summary>
    ''' Callback method signature to handle asynchrounous ReadUpdate event
    ''' </summary>
    ''' <param name="oCurrentInfo">The new info to set for further processing.</param>
    ''' <remarks></remarks>
    Public Delegate Function _ReadUpdate(oCurrentInfo As exifBasicInfo) As BInfoArgumentPair

    ''' <summary>
    ''' Callback method signature to handle asynchrounous ReadCompleted event
    ''' </summary>
    ''' <param name="iResult">The result of the asynchronous execution:
    '''   0: No error - indicates a successfully completed read 
    '''   1: Warning - error encountered
    '''   2: Error - invalid filepath specified 
    '''   3: Cancelled</param>
    ''' <remarks></remarks>
    Public Delegate Sub _ReadCompleted(iResult As Integer)


    Public Sub Read()
        Try
            Dim MyArgPair As New BInfoArgumentPair
            ' The loop ends only after a callback has returned status 1 or 2 and the next pass has
            ' set one of the flags.
            While Not CancelRead And Not ReadFinished

                'Read all there is
                Try
                    ' Status is checked before calling back, so after a 1 or 2 the callback still
                    ' runs once more with the same BInfo before the loop exits.
                    If MyArgPair.iStatus = clsFileScanner.STATUS_CANCELED Then
                        CancelRead = True
                    ElseIf MyArgPair.iStatus = clsFileScanner.STATUS_WAIT Then
                        ' The first pair has status 3, so the first pass waits 500 ms before
                        ' asking the UI for an item.
                        Threading.Thread.Sleep(500)
                    ElseIf MyArgPair.iStatus = clsFileScanner.STATUS_FINISHED Then
                        ReadFinished = True
                    Else
                        MyArgPair.BInfo.CheckForUpdates()
                    End If

                    MyArgPair = ReadUpdate(MyArgPair.BInfo)
                Catch ex As Exception
                    ' If processing throws, the UI is still called back so progress keeps moving.
                    ' If this call also throws, the outer catch reports 3.
                    MyArgPair = ReadUpdate(MyArgPair.BInfo)
                End Try
            End While

            If CancelRead Then
                ReadCompleted(clsFileScanner.RESULT_CANCELED)
                Exit Sub
            End If

            ' Finishing through status 1 reports 0. Codes 1 and 2 are never reported by this
            ' method.
            ReadCompleted(clsFileScanner.RESULT_SUCCESS)

        Catch ex As Exception
            ' Any unexpected failure is reported as 3, the same as a cancel.
            ReadCompleted(clsFileScanner.RESULT_CANCELED) : Exit Sub
        End Try
    End Sub

    Public Sub New(UpdateCB As _ReadUpdate, CompletedCB As _ReadCompleted)
        Try
            ReadCompleted = CompletedCB
            ReadUpdate = UpdateCB
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
