''' <summary>
''' Pulls picture records one at a time from a producer and feeds them to a grid form. LoadGrid
''' loops on the BInfoArgumentPair returned by the update callback, which carries a clsFileScanner
''' status and a picture record. For continue with a non-empty path, it hands the record to the
''' grid's item callback and passes the returned count back on the next request. Wait or an empty
''' path sleeps half a second, and finished or canceled ends the loop. The completion callback then
''' receives RESULT_SUCCESS, RESULT_CANCELED or RESULT_FAILED.
''' </summary>
Public Class clsGridLoader

    Public Delegate Function _GLoadUpdate(ByVal iCount As Int32) As BInfoArgumentPair
    Private GLoadUpdate As _GLoadUpdate

    Public Delegate Sub _GLoadCompleted(ByVal iResult As Int32)
    Private GLoadCompleted As _GLoadCompleted

    Private cbItemUpdate As fGridView._UpdateItem

    Private CancelLoad As Boolean = False
    Private LoadFinished As Boolean = False
    Private iRootLength As Int32 = 0

    Public fGrid As fGridView

    Public Sub LoadGrid()
        Try
            Dim bInfo As BInfoArgumentPair = New BInfoArgumentPair
            ' -1 tells the producer that no item has been added yet.
            Dim iLastCount As Int32 = -1
            While Not Me.CancelLoad And Not Me.LoadFinished
                Try
                    If bInfo.iStatus = clsFileScanner.STATUS_CANCELED Then
                        Me.CancelLoad = True
                    Else
                        If bInfo.iStatus = clsFileScanner.STATUS_WAIT Then
                            System.Threading.Thread.Sleep(500)
                        Else
                            If bInfo.iStatus = clsFileScanner.STATUS_FINISHED Then
                                Me.LoadFinished = True
                            Else
                                If bInfo.BInfo.FullPath.Length > 0 Then
                                    iLastCount = Me.cbItemUpdate.Invoke(bInfo.BInfo)
                                Else
                                    System.Threading.Thread.Sleep(500)
                                End If
                            End If
                        End If
                    End If
                    bInfo = Me.GLoadUpdate.Invoke(iLastCount)
                Catch ex As Exception
                    ' An error while handling one record does not stop the load; the producer is
                    ' simply asked for the next one.
                    bInfo = Me.GLoadUpdate.Invoke(iLastCount)
                End Try
            End While

            If Me.CancelLoad Then
                Me.GLoadCompleted.Invoke(clsFileScanner.RESULT_CANCELED)
            Else
                Me.GLoadCompleted.Invoke(clsFileScanner.RESULT_SUCCESS)
            End If

        Catch ex As Exception
            Me.GLoadCompleted.Invoke(clsFileScanner.RESULT_FAILED)
        End Try
    End Sub

    Public Sub New(ByVal UpdateCallBack As _GLoadUpdate, ByVal CompletedCallBack As _GLoadCompleted, ByVal frmNTarget As fGridView, ByVal iNRootLength As Int32)
        Try
            Me.fGrid = frmNTarget
            ' The item callback is taken from the target form once, when the loader is built.
            Me.cbItemUpdate = Me.fGrid.GetUpdateCallBack
            Me.iRootLength = iNRootLength
            Me.GLoadUpdate = UpdateCallBack
            Me.GLoadCompleted = CompletedCallBack
        Catch ex As Exception

        End Try
    End Sub

End Class
