' Keeps the photo form's lazily created state and runs three worker pipelines for cached basic
' image info. An index loader reads the saved cache, and a syncher then prunes stale keys from it.
' A reader drains qBInfoQueue, and a grid loader drains qGridView into a new fGridView. Each
' worker thread calls a *_Remote callback, which uses Invoke to run its *_Local twin on the UI
' thread; the twin changes cBInfoLookUp, the queues and the b* flags, and answers with a
' clsFileScanner status (CONTINUE, WAIT, FINISHED or CANCELED). The rest handles dragging and
' fading the borderless form, saving state and deleting temp files on close, and shaping the
' window on load.
Imports System.Threading
Imports System.IO
Imports System.Drawing.Drawing2D
Imports helperClasses

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The getter builds an empty twtUserAuthInfo on first read, so callers never get Nothing. The
    ''' setter stores a new twtUserAuthInfo built from the value, not the reference it was given.
    ''' </summary>
    Friend Property WebAuthResponse() As twtUserAuthInfo
        Get
            If IsNothing(oWebResponse) Then
                oWebResponse = New twtUserAuthInfo
            End If

            Return oWebResponse
        End Get
        Set(ByVal value As twtUserAuthInfo)
            oWebResponse = New twtUserAuthInfo(value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern as WebAuthResponse: it is created on demand, and assignment stores
    ''' a twtUserAuthInfo constructed from the value.
    ''' </summary>
    Friend Property UserAuthInfo() As twtUserAuthInfo
        Get
            If IsNothing(oUserAuthInfo) Then
                oUserAuthInfo = New twtUserAuthInfo
            End If

            Return oUserAuthInfo
        End Get
        Set(ByVal value As twtUserAuthInfo)
            oUserAuthInfo = New twtUserAuthInfo(value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the auth-info properties, the setter keeps the caller's dictionary reference.
    ''' Assigning Nothing only lasts until the next read, which creates an empty dictionary.
    ''' </summary>
    Friend Property AuthorizedUsers() As Dictionary(Of String, twtUserAuthInfo)
        Get
            If IsNothing(cUserAuthInfos) Then
                cUserAuthInfos = New Dictionary(Of String, twtUserAuthInfo)
            End If

            Return cUserAuthInfos
        End Get
        Set(ByVal value As Dictionary(Of String, twtUserAuthInfo))
            cUserAuthInfos = value
        End Set
    End Property

    Friend Property CurrentTwitterUser() As Twitterizer.TwitterUser
        Get
            If IsNothing(oTUser) Then
                oTUser = New Twitterizer.TwitterUser
            End If

            Return oTUser
        End Get
        Set(ByVal value As Twitterizer.TwitterUser)
            ' Whatever is assigned ends up in oTUser. If that is Nothing, the next read replaces
            ' it with an empty TwitterUser.
            oTUser = New Twitterizer.TwitterUser
            oTUser = value

        End Set
    End Property

    ''' <summary>
    ''' Created on first read with the constructor argument 15. MyRateLimit180 below does the same
    ''' with 180. Both setters keep the given reference.
    ''' </summary>
    Friend Property MyRateLimit15() As twtRateLimit
        Get
            If IsNothing(oRLimit15) Then
                oRLimit15 = New twtRateLimit(15)
            End If
            Return oRLimit15
        End Get
        Set(ByVal value As twtRateLimit)
            oRLimit15 = value
        End Set
    End Property

    Friend Property MyRateLimit180() As twtRateLimit
        Get
            If IsNothing(oRLimit180) Then
                oRLimit180 = New twtRateLimit(180)
            End If
            Return oRLimit180
        End Get
        Set(ByVal value As twtRateLimit)
            oRLimit180 = value
        End Set
    End Property

    Friend Property ConfigOptions() As clsConfigOptions
        Get
            If IsNothing(oConfigOptions) Then
                oConfigOptions = New clsConfigOptions
            End If

            Return oConfigOptions
        End Get
        Set(ByVal value As clsConfigOptions)
            oConfigOptions = value
        End Set
    End Property

    Public Property DefaultOptions() As clsConfigOptions
        Get
            If IsNothing(oDefaults) Then
                oDefaults = New clsConfigOptions
            End If

            Return oDefaults
        End Get
        Set(ByVal value As clsConfigOptions)
            oDefaults = value
        End Set
    End Property

    Public Property DeletedPhotos() As Generic.Dictionary(Of String, clsDeletedPic)
        Get
            If IsNothing(cDeletes) Then
                cDeletes = New Generic.Dictionary(Of String, clsDeletedPic)
            End If
            Return cDeletes
        End Get
        Set(ByVal value As Generic.Dictionary(Of String, clsDeletedPic))
            cDeletes = value
        End Set
    End Property

    Friend Property ProcessingOptions() As clsConfigOptions
        Get
            If IsNothing(oProcOpt) Then
                oProcOpt = New clsConfigOptions
            End If

            Return oProcOpt
        End Get
        Set(ByVal value As clsConfigOptions)
            oProcOpt = value
        End Set
    End Property

    ''' <summary>
    ''' Every read makes sure the folder exists, creating it if needed, before returning the path.
    ''' Any IO failure is thrown back to the caller.
    ''' </summary>
    Friend ReadOnly Property ApplicationDataPath() As String
        Get
            Try
                If Not Directory.Exists(sAppDataPath) Then
                    Directory.CreateDirectory(sAppDataPath)
                End If

                Return sAppDataPath
            Catch ex As Exception
                Throw ex
            End Try
        End Get
    End Property

#Region ""

    ''' <summary>
    ''' Cache keys are lower-cased full paths, so "C:\Pics\A.JPG" and "c:\pics\a.jpg" share one
    ''' entry. On a miss, AddBasicInfo tries to add the file. If the file doesn't exist, nothing is
    ''' added, Item raises, and the catch returns a new empty exifBasicInfo instead.
    ''' </summary>
    Public Function GetBasicInfo(ByVal sFName As String, ByVal bRefresh As Boolean) As EXIF_Helper.exifBasicInfo
        Try
            If Not cBInfoLookUp.ContainsKey(sFName.ToLower) Then AddBasicInfo(sFName.Trim, bRefresh)
            Return cBInfoLookUp.Item(sFName.ToLower)
        Catch ex As Exception

            Return New EXIF_Helper.exifBasicInfo

        End Try
    End Function

    ''' <summary>
    ''' Only files that exist on disk are considered. An entry already cached is re-checked through
    ''' CheckForUpdates only when bRefresh is set. Otherwise a new exifBasicInfo is built and added.
    ''' Errors are swallowed, so callers must check the cache afterwards.
    ''' </summary>
    Public Sub AddBasicInfo(ByVal tFName As String, ByVal bRefresh As Boolean)
        Try
            If tFName.Trim.Length > 0 AndAlso File.Exists(tFName) Then
                If cBInfoLookUp.ContainsKey(tFName.ToLower) Then
                    If bRefresh Then cBInfoLookUp.Item(tFName.ToLower).CheckForUpdates()
                Else
                    cBInfoLookUp.Add(tFName.ToLower, New EXIF_Helper.exifBasicInfo(tFName, True))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub StartBInfoLoad()
        Try
            ' Writes an empty index when no cache file exists yet, so the loader thread always has
            ' a file to read.
            If Not File.Exists(sBInfoPath) Then EXIF_Helper.exifBasicInfo.SerializeBInfo(sBInfoPath, New Generic.Dictionary(Of String, EXIF_Helper.exifBasicInfo))

            Dim clsBILoad As New clsBInfoIndexLoader(sBInfoPath, AddressOf BInfoIDXLoadCompleted_Remote)
            thBInfoLoad = New System.Threading.Thread(AddressOf clsBILoad.LoadIndex)
            thBInfoLoad.Name = "BInfoLoader"

            ' The flag is raised before Start, so the completion callback, which clears it, can
            ' never run before it is set.
            bLoadingBInfo = True
            thBInfoLoad.Start()
        Catch ex As Exception
            ' If the loader can't be started, the form still gets an empty lookup to work with.
            cBInfoLookUp = New Generic.Dictionary(Of String, EXIF_Helper.exifBasicInfo)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the loader thread. Invoke is synchronous, so the worker waits until
    ''' BInfoIDXLoadCompleted_Local finishes on the UI thread.
    ''' </summary>
    Private Sub BInfoIDXLoadCompleted_Remote(ByVal iResult As Integer, ByVal cIndex As Generic.Dictionary(Of String, EXIF_Helper.exifBasicInfo))
        Try
            If Me.InvokeRequired Then
                Dim rdelg As New clsBInfoIndexLoader._LoadCompleted(AddressOf BInfoIDXLoadCompleted_Local)
                Me.Invoke(rdelg, iResult, cIndex)
            Else
                BInfoIDXLoadCompleted_Local(iResult, cIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BInfoIDXLoadCompleted_Local(ByVal iResult As Integer, ByVal cIndex As Generic.Dictionary(Of String, EXIF_Helper.exifBasicInfo))
        Try
            ' The loaded dictionary replaces the lookup outright. bLoadingBInfo is cleared before
            ' the synch starts because GLoadUpdate_Local checks it before it will report FINISHED.
            cBInfoLookUp = cIndex
            bLoadingBInfo = False
            StartBInfoSynch()
            ' The join is capped at 100 ms, so the UI thread never waits longer than that for the
            ' loader thread to end.
            If Not IsNothing(thBInfoLoad) Then thBInfoLoad.Join(100)
        Catch ex As Exception
            bLoadingBInfo = False
        End Try
    End Sub

    Private Sub StartBInfoSynch()
        Try
            ' An empty index, such as the one just written for a first run, skips the synch, and
            ' bSynchingBInfo stays False.
            If cBInfoLookUp.Count > 0 Then
                Dim clsBISynch As New clsBInfoIDXSyncher(cBInfoLookUp, AddressOf BInfoSynchCompleted_Remote)
                thBInfoSynch = New System.Threading.Thread(AddressOf clsBISynch.SynchIndex)

                thBInfoSynch.Name = "BInfoSyncher"

                bSynchingBInfo = True
                thBInfoSynch.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BInfoSynchCompleted_Remote(ByVal iResult As Integer, ByVal cRemBInfos As Generic.List(Of String))
        Try
            If Me.InvokeRequired Then
                Dim rdelg As New clsBInfoIDXSyncher._SynchCompleted(AddressOf BInfoSynchCompleted_Local)
                Me.Invoke(rdelg, iResult, cRemBInfos)
            Else
                BInfoSynchCompleted_Local(iResult, cRemBInfos)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes each key the syncher reported from the lookup. Keys already gone are skipped.
    ''' </summary>
    Private Sub BInfoSynchCompleted_Local(ByVal iResult As Integer, ByVal cRemBInfos As Generic.List(Of String))
        Try
            bSynchingBInfo = False

            ' The cursor is switched only if it is Default and restored only if it is still
            ' AppStarting, so a WaitCursor set elsewhere is left alone.
            If Me.Cursor = Cursors.Default Then Me.Cursor = Cursors.AppStarting

            For Each sKey As String In cRemBInfos
                If cBInfoLookUp.ContainsKey(sKey) Then cBInfoLookUp.Remove(sKey)
            Next

            If Me.Cursor = Cursors.AppStarting Then Me.Cursor = Cursors.Default

            If Not IsNothing(thBInfoSynch) Then thBInfoSynch.Join(100)
        Catch ex As Exception
            ' If anything fails, including a Nothing key list, the cursor is forced back to
            ' Default.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region ""

    ''' <summary>
    ''' The reader thread calls this with the info it has just read and gets its next work item
    ''' back. The Object returned by Invoke is converted to BInfoArgumentPair.
    ''' </summary>
    Private Function BInfoReadUpdate_Remote(ByVal BInfoUpdate As EXIF_Helper.exifBasicInfo) As BInfoArgumentPair
        Try
            If Me.InvokeRequired Then
                Dim rdelg As New clsBInfoReader._ReadUpdate(AddressOf BInfoReadUpdate_Local)
                Return Me.Invoke(rdelg, BInfoUpdate)
            Else
                Return BInfoReadUpdate_Local(BInfoUpdate)
            End If
        Catch ex As Exception
            Return New BInfoArgumentPair
        End Try
    End Function

    Private Function BInfoReadUpdate_Local(ByVal BInfoUpdate As EXIF_Helper.exifBasicInfo) As BInfoArgumentPair
        Try
            ' Starts the grid loader early once the grid queue is more than 600 items ahead of the
            ' info queue. For example, with 1000 grid items and 300 queued reads, 1000 - 300 = 700
            ' > 600, so it starts.
            If Not bLoadingGrid AndAlso qGridView.Count - qBInfoQueue.Count > 600 Then StartGLoader()

            ' An update with an empty path is not stored. Otherwise it overwrites or adds the
            ' entry under its lower-cased path.
            If BInfoUpdate.FullPath.Length > 0 Then
                If cBInfoLookUp.ContainsKey(BInfoUpdate.FullPath.ToLower) Then cBInfoLookUp.Item(BInfoUpdate.FullPath.ToLower) = BInfoUpdate _
                Else cBInfoLookUp.Add(BInfoUpdate.FullPath.ToLower, BInfoUpdate)
            End If

            Dim oResult As New BInfoArgumentPair

            ' Cancellation is checked after the update is stored, so a read that has already
            ' finished is kept.
            If CancelSearch Then
                oResult.iStatus = clsFileScanner.STATUS_CANCELED
                Return oResult
            End If

            '
            '   CHECK STATUS OF QUEUE AND JOB TO DETERMINE WHAT TO SEND BACK TO DB
            '       IF THERE ARE NO ITEMS IN QUEUE AND THE DB READER IS STILL ACTIVE THEN
            '       IDLE DB READER
            '
            If qBInfoQueue.Count = 0 Then
                ' With the queue empty, the reader is told to WAIT while the file search may still
                ' enqueue names, and FINISHED once the search has stopped.
                If bRunningFileSearch Then
                    oResult.iStatus = clsFileScanner.STATUS_WAIT
                Else
                    oResult.iStatus = clsFileScanner.STATUS_FINISHED
                End If
                Return oResult
            Else
                Try
                    ' A cached entry is handed back whole. Otherwise only FullPath is set, for the
                    ' reader to fill in. A failure here is swallowed, and the reader still gets
                    ' STATUS_CONTINUE, so one bad name doesn't stop it.
                    Dim sFName As String = qBInfoQueue.Dequeue.ToLower

                    If cBInfoLookUp.ContainsKey(sFName) Then
                        oResult.BInfo = cBInfoLookUp.Item(sFName)
                    Else
                        oResult.BInfo.FullPath = sFName
                    End If
                Catch ex As Exception

                End Try

                oResult.iStatus = clsFileScanner.STATUS_CONTINUE
                Return oResult
            End If
        Catch ex As Exception
            Return New BInfoArgumentPair
        End Try
    End Function

    Private Sub BInfoReadCompleted_Remote(ByVal iResult As Integer)
        Try
            If Me.InvokeRequired Then
                Dim rdelg As New clsBInfoReader._ReadCompleted(AddressOf BInfoReadCompleted_Local)
                Me.Invoke(rdelg, iResult)
            Else
                BInfoReadCompleted_Local(iResult)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Once reading ends, any grid items still queued get a new grid loader. The previous grid
    ''' thread is first given up to 100 ms to exit.
    ''' </summary>
    Private Sub BInfoReadCompleted_Local(ByVal iResult As Integer)
        Try
            bReadingBInfo = False

            If Not bLoadingGrid AndAlso qGridView.Count > 0 Then
                If Not IsNothing(thGridLoader) Then thGridLoader.Join(100)
                StartGLoader()
            End If

            If Not IsNothing(thBInfoReader) Then thBInfoReader.Join(100)
        Catch ex As Exception
            bReadingBInfo = False
        End Try
    End Sub

    ''' <summary>
    ''' The reader thread is driven entirely by the two callbacks. bReadingBInfo is set before Start
    ''' for the same ordering reason as in StartBInfoLoad.
    ''' </summary>
    Private Sub StartBInfoReader()
        Try
            Dim clsBIRead As New clsBInfoReader(AddressOf BInfoReadUpdate_Remote, AddressOf BInfoReadCompleted_Remote)
            thBInfoReader = New System.Threading.Thread(AddressOf clsBIRead.Read)

            thBInfoReader.Name = "BInfoReader"

            bReadingBInfo = True
            thBInfoReader.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' If marshalling fails, the answer is WAIT rather than FINISHED or CANCELED, so the grid
    ''' loader keeps polling instead of stopping.
    ''' </summary>
    Private Function GLoadUpdate_Remote(ByVal iItemCount As Integer) As BInfoArgumentPair
        Dim oRes As New BInfoArgumentPair

        Try
            If Me.InvokeRequired Then
                Dim rdelg As New clsGridLoader._GLoadUpdate(AddressOf GLoadUpdate_Local)
                Return Me.Invoke(rdelg, iItemCount)
            Else
                Return GLoadUpdate_Local(iItemCount)
            End If
        Catch ex As Exception
            oRes.iStatus = clsFileScanner.STATUS_WAIT
            Return oRes
        End Try
    End Function

    ''' <summary>
    ''' Records the loader's item count for the tooltip, which reads "Loading Grid View", a blank
    ''' line, then for example "250 of 1000", using iFiles as the second number.
    ''' </summary>
    Private Function GLoadUpdate_Local(ByVal iItemCount As Integer) As BInfoArgumentPair
        Try
            Dim oRes As New BInfoArgumentPair

            iGridCount = iItemCount

            If bUpdateGLTTip Then ttipPhManager.SetToolTip(picGridView, "Loading Grid View" & vbNewLine & vbNewLine & iGridCount.ToString & " of " & iFiles.ToString)

            ' Cancellation wins over queued work. A queued name is resolved through GetBasicInfo
            ' without refresh, which caches it if needed.
            If CancelSearch Then
                oRes.iStatus = clsFileScanner.STATUS_CANCELED
            ElseIf qGridView.Count > 0 Then
                oRes.BInfo = GetBasicInfo(qGridView.Dequeue, False)
                oRes.iStatus = clsFileScanner.STATUS_CONTINUE
            ElseIf Not bRunningFileSearch AndAlso Not bRunningFolderSearch AndAlso Not bLoadingBInfo Then
                oRes.iStatus = clsFileScanner.STATUS_FINISHED
            Else
                oRes.iStatus = clsFileScanner.STATUS_WAIT
            End If

            Return oRes
        Catch ex As Exception
            Dim oRes As New BInfoArgumentPair

            oRes.iStatus = clsFileScanner.STATUS_WAIT
            Return oRes
        End Try
    End Function

    Private Sub GLoadCompleted_Remote(ByVal iResult As Integer)
        Try
            If Me.InvokeRequired Then
                Dim rdelg As New clsGridLoader._GLoadCompleted(AddressOf GLoadCompleted_Local)
                Me.Invoke(rdelg, iResult)
            Else
                GLoadCompleted_Local(iResult)
            End If
        Catch ex As Exception
            bLoadingGrid = False
        End Try
    End Sub

    Private Sub GLoadCompleted_Local(ByVal iResult As Integer)
        Try
            bLoadingGrid = False

            ' Narrows column 2 by 18 when the rows outgrow the list. For example, 40 items give 40
            ' * 17 + 21 = 701, and if the list is 600 high, column 2 drops from 230 to 212.
            If fGrid.lstPicList.Items.Count * 17 + 21 > fGrid.lstPicList.Height Then With fGrid.lstPicList.Columns(2) : .Width = .Width - 18 : End With

            If Not IsNothing(thGridLoader) Then thGridLoader.Join(100)

        Catch ex As Exception
            bLoadingGrid = False
        End Try
    End Sub

    Private Sub StartGLoader()
        Try
            ' Each run builds a fresh fGridView, so fGrid always refers to the grid the current
            ' loader fills.
            fGrid = New fGridView
            fGrid.iRootLength = txSourcePath.Text.Length

            Dim clsGLoader As New clsGridLoader(AddressOf GLoadUpdate_Remote, AddressOf GLoadCompleted_Remote, fGrid, txSourcePath.Text.Length)
            thGridLoader = New System.Threading.Thread(AddressOf clsGLoader.LoadGrid)
            thGridLoader.Name = "GridLoader"

            bLoadingGrid = True

            picGridView.Enabled = True

            With fGrid.lstPicList
                .Columns(6).Width = 130
                .Columns(5).Width = 136
                .Columns(4).Width = 136
                .Columns(3).Width = 82
                .Columns(2).Width = 230
                .Columns(0).Width = 20
                ' Column 1 takes whatever width is left. The fixed columns add up to 130 + 136 +
                ' 136 + 82 + 230 + 20 = 734, so a 1000-wide list gives column 1 a width of 266.
                .Columns(1).Width = .Width - .Columns(6).Width - .Columns(5).Width - .Columns(4).Width - .Columns(3).Width - .Columns(2).Width - .Columns(0).Width
            End With

            thGridLoader.Start()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region ""

    ''' <summary>
    ''' Only the left button starts a drag. The mouse position is taken in screen coordinates
    ''' because the label moves with the form, which would make client coordinates shift during the
    ''' drag.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The form's new position is its start position plus how far the mouse has moved on screen
    ''' since MouseDown, with X and Y handled separately.
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pntM As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim iDelta As Integer = pntM.X - pntMStart.X

                Me.Left = pntFStart.X + iDelta

                iDelta = pntM.Y - pntMStart.Y

                Me.Top = pntFStart.Y + iDelta
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ends the drag and brings the form back to full opacity. If anything fails, opacity is set to
    ''' 1 directly.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Lowers opacity by 0.001 per pass in a tight loop on the UI thread; going from 1 to 0.5 takes
    ''' 500 passes. After 600 ms it jumps straight to the target. On a 32-bit OS no fade happens,
    ''' and the form is simply left fully opaque.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim dtTime As DateTime = Now

            If Not Environment.Is64BitOperatingSystem Then
                Me.Opacity = 1
                Exit Sub
            End If

            Do Until Me.Opacity <= sngOpacity
                Me.Opacity = Me.Opacity - 0.001
                If Now.Subtract(dtTime).TotalMilliseconds > 600 Then Me.Opacity = sngOpacity
            Loop

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises opacity by 0.002 per pass until it reaches 0.99, or jumps to 1 after 600 ms. On a
    ''' 32-bit OS opacity is set to 1 first, so the loop ends at once. TopMost is cleared once the
    ''' fade is done.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim dtTime As DateTime = Now

            If Not Environment.Is64BitOperatingSystem Then
                Me.Opacity = 1
            End If

            Do Until Me.Opacity >= 0.99
                Me.Opacity = Me.Opacity + 0.002
                If Now.Subtract(dtTime).TotalMilliseconds > 600 Then Me.Opacity = 1
            Loop

            If Me.TopMost Then Me.TopMost = False

        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub photoManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.Cursor = Cursors.WaitCursor
            ' CancelSearch is set first because both update callbacks check it before looking at
            ' the queues. Running workers are then told CANCELED instead of WAIT or FINISHED when
            ' the queues are emptied.
            CancelSearch = True

            If Not IsNothing(qBInfoQueue) Then While qBInfoQueue.Count > 0 : qBInfoQueue.Dequeue() : End While

            If Not IsNothing(qGridView) Then While qGridView.Count > 0 : qGridView.Dequeue() : End While

            ' The in-memory lookup is written back to the index file that StartBInfoLoad reads on
            ' the next run.
            If Not IsNothing(cBInfoLookUp) Then EXIF_Helper.exifBasicInfo.SerializeBInfo(sBInfoPath, cBInfoLookUp)

            clsDeletedPic.SerializeDeletes(DeletedPhotos, sDeletesPath)

            CleanTempFolder()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes this program's "~PHM*" files from the user's temp folder. The read-only bit is
    ''' cleared first because File.Delete fails on read-only files. Xor removes the bit here because
    ''' the bit is known to be set.
    ''' </summary>
    Private Sub CleanTempFolder()
        Try
            Dim sTmpFiles() As String = Directory.GetFiles(Path.GetTempPath, "~PHM*.*")

            For i As Integer = 0 To sTmpFiles.Length - 1
                ' Each file has its own try, so one locked file doesn't stop the others from being
                ' deleted.
                Try
                    Dim dAttributes = File.GetAttributes(sTmpFiles(i))

                    If (dAttributes And IO.FileAttributes.ReadOnly) <> 0 Then
                        File.SetAttributes(sTmpFiles(i), dAttributes Xor FileAttributes.ReadOnly)
                    End If

                    File.Delete(sTmpFiles(i))
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub

    Private Sub photoManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Places the form in the top-right corner of the primary screen's working area, 5
            ' pixels in from the edges.
            With Screen.PrimaryScreen.WorkingArea
                Me.Left = .Right - Me.Width - 5
                Me.Top = .Top + 5
            End With

            ' Each arc's bounding box is 40 square, so the top corners round with a radius of 20
            ' and the bottom corners stay square. For example, on an 800-wide form the top edge
            ' runs from x 20 to 760, and the right arc fills x 760 to 800.
            Dim iCornerRadius As Integer = 40
            Dim rgnCorner As New Drawing2D.GraphicsPath

            With rgnCorner
                .StartFigure()
                .AddArc(New Rectangle(0, 0, iCornerRadius, iCornerRadius), 180, 90)
                .AddLine(iCornerRadius \ 2, 0, Me.Width - iCornerRadius, 0)
                .AddArc(New Rectangle(Me.Width - iCornerRadius, 0, iCornerRadius, iCornerRadius), -90, 90)
                .AddLine(Me.Width, iCornerRadius \ 2, Me.Width, Me.Height)
                .AddLine(Me.Width, Me.Height, 0, Me.Height)
                .CloseFigure()
            End With

            ' The path is no longer needed once the Region has been built from it, so it is
            ' disposed.
            Me.Region = New Region(rgnCorner)
            rgnCorner.Dispose()
            AdjustFonts(Me)
            ' Under Mono the drag bar's window ends above the menu icon, and a text box shows its own
            ' edit menu unless its ContextMenu is set.
            picMenu.BringToFront()
            txStartDate.ContextMenu = Nothing : txEndDate.ContextMenu = Nothing

            StartOver()

        Catch ex As Exception

            ' An exception whose message is exactly "225" gets the screen-resolution dialog, and
            ' any other exception shows its own message. The form closes either way.
            If ex.Message = "225" Then
                Dim sMsg As String = "Screen Resolution Not Supported" & vbNewLine & vbNewLine
                sMsg &= "Your current screen resolution (size) is to small to work properly with Photo Helper." & vbNewLine
                sMsg &= "If you are using 'Custom Text Size', your screen is being resized to accomodate larger fonts, in that case "
                sMsg &= "you can change your 'Custom Text Size' settings to 100% and try to run Photo Helper again."

                MsgBox(sMsg, MsgBoxStyle.Critical, "SCREEN RESOLUTION ERROR")

                Me.Close()
            Else
                MsgBox(ex.Message)
                Me.Close()
            End If
        End Try
    End Sub

#End Region

End Class
