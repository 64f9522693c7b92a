' Runs a two-pass photo source search for the form and handles the EXIF icon and the source path
' box. In the first pass a clsDirScanner on its own thread walks the chosen folder. It reports the
' first-level subfolders, each folder's subtree and completion through *_Remote wrappers, and
' these Invoke the matching *_Local method so the shared collections and controls are changed on
' the UI thread. Each first-level subfolder becomes a hive, keyed by its lowercased path, with its
' own stack of folders still to scan and a detached tree node. In the second pass a clsFileScanner
' repeatedly hands over the files of the folder it just scanned and gets back the next folder: the
' root first, then hive stacks once the folder pass has ended. Cancellation is cooperative:
' callbacks return CancelSearch, and StartNewSearch makes a completion handler launch a fresh
' search after the running one stops.
#Region " Imports "
Imports System.Math
Imports System.IO
Imports System.IO.Directory
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports EXIF_Helper
#End Region

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region " Variables: Declarations "
#End Region

#Region " Variables: TRV and Photo Navigation "

#End Region

#Region " Variables: Timers "


#End Region

#Region " Variables: Keys: Control Keys and Key Timers "

#End Region

#Region " Searching: Configure Source Path and FolderSearch Management "

#End Region

#Region " Searching: Pass 01 ... Multi-Thread Search Processing Methods "

#End Region

#Region " Searching: Pass 02 ... File Scan Methods "
#End Region


#Region " Searching: Pass 02 ... File Scan Method "


#End Region

#Region " Searching: Background File Info Reading "
#End Region

#Region " Methods: Treeview: ... Populating "
#End Region


#Region " Searching: Pass 02 ... File Selection Changed Event"

    ''' <summary>
    ''' Opens the EXIF dialog modally for the given path and dims the form to 40% opacity while it
    ''' is open. After the dialog closes the form is restored, the dialog disposed and the photo
    ''' redrawn. On any exception opacity is reset so the form is not left dimmed.
    ''' </summary>
    Friend Sub ShowExif(ByVal sPath As String)
        Try
            Dim fExif As New fExifInfo
            fExif.sImgPath = sPath
            Me.Opacity = 0.4
            fExif.ShowDialog()
            Me.Opacity = 1
            fExif.Dispose()
            ShowPhoto()
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

#End Region

#Region " EXIF Icon Events "

    Private Sub picExifInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles picExifInfo.Click
        Try
            ' Acts only for a selected file node. The node's Name holds the file's full path
            ' because LoadRootFiles and LoadHive set Name to the path. A node whose Tag is not a
            ' clsTrvTag makes DirectCast throw, which the Catch absorbs.
            If IsNothing(trvSourceFiles.SelectedNode) Then Exit Sub
            If DirectCast(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            Dim sPath As String = trvSourceFiles.SelectedNode.Name
            ' Resets the icon before the dialog opens, since MouseDown left the pressed image in
            ' place.
            picExifInfo.Image = My.Resources.btnExif30
            ShowExif(sPath)
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub picExifInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picExifInfo.MouseDown
        Try
            ' The MouseDown, MouseEnter and MouseLeave handlers share this guard, so the icon
            ' changes its look only while a file node is selected.
            If IsNothing(trvSourceFiles.SelectedNode) Then Exit Sub
            If DirectCast(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            picExifInfo.Image = My.Resources.btnExif30MClick
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picExifInfo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles picExifInfo.MouseEnter
        Try
            If IsNothing(trvSourceFiles.SelectedNode) Then Exit Sub
            If DirectCast(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            picExifInfo.Image = My.Resources.btnExif30MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picExifInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles picExifInfo.MouseLeave
        Try
            If IsNothing(trvSourceFiles.SelectedNode) Then Exit Sub
            If DirectCast(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            picExifInfo.Image = My.Resources.btnExif30
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Properties: Controls:  Textboxes and Dropdown Lists "

#End Region

#Region " Properties: Controls: Path Directory - GotFocus "

    Private Sub txPath_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles txSourcePath.GotFocus
        Try
            ' Puts the caret after the last character when the box gets focus, so the end of a
            ' long path stays visible.
            txSourcePath.SelectionStart = txSourcePath.Text.Length
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Properties: Controls: Path Directory - MouseClick "

    Private Sub txPath_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
      Handles txSourcePath.MouseClick
        Try
            SelectSource()
        Catch ex As Exception
            ' Shows the error text followed by a fixed code in the status bar instead of letting
            ' the click fail.
            sbarExMsg.Text = ex.Message & " (483)"
        End Try
    End Sub

#End Region

#Region " Path TextChanged Event "

    Private Sub txPath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles txSourcePath.TextChanged
        Try
            ' Recounts checked items on every change, before the placeholder test, so the count
            ' also updates when the box is reset.
            UpdateCheckedCount()
            If txSourcePath.Text = "[ Please make a folder selection ]" Then
                ' A new Font is built only when size or style differ, so repeated changes do not
                ' keep creating Font objects.
                If txSourcePath.Font.Size <> 8.25F OrElse txSourcePath.Font.Style <> FontStyle.Italic Then
                    txSourcePath.Font = New Font("Segoe UI", 8.25, FontStyle.Italic)
                End If
                txSourcePath.ForeColor = Color.SlateGray
            Else
                If txSourcePath.Font.Size <> 8.25F OrElse txSourcePath.Font.Style <> FontStyle.Regular Then
                    txSourcePath.Font = New Font("Segoe UI", 8.25, FontStyle.Regular)
                End If
                txSourcePath.ForeColor = Color.Navy
                ' Any edit that yields an existing directory starts a folder search, straight away
                ' when idle, or through the completion handlers once a running search has stopped.
                If txSourcePath.Text.Trim.Length > 0 AndAlso Directory.Exists(txSourcePath.Text.Trim) Then
                    If bRunningFileSearch OrElse bRunningFolderSearch Then
                        CancelSearch = True
                        StartNewSearch = True
                    Else
                        StartFolderSearch()
                    End If
                Else
                    If bRunningFileSearch OrElse bRunningFolderSearch Then
                        ' A running search restarts only when the search options differ from those
                        ' recorded in sCurrentSearchHash when it began. Text that is not an
                        ' existing folder with unchanged options leaves the running search alone.
                        If sCurrentSearchHash <> ConfigOptions.FileSearchOptions.CompareHash Then
                            CancelSearch = True
                            StartNewSearch = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region " Methods: Search: New Technique - Search For Folders "

    Private Sub StartFolderSearch()
        Try
            ' With a zero license level nothing is reset or started; the Catch shows the message
            ' in sbarExMsg.
            If iLicLevel = 0 Then Throw New ApplicationException("Invalid License Level (1671)")
            iFolders = 0
            iFiles = 0
            lbTrvFolderFile01.Text = ""
            ' Every search collection is replaced with a new empty instance. The callbacks of the
            ' new scanner therefore start from clean hives, root stack, pending nodes and queues.
            cQImgSearch = New SortedDictionary(Of String, Stack(Of String))
            cQRootSearch = New Stack(Of String)
            cFirstLevelSubNDs = New SortedDictionary(Of String, TreeNode)
            qBInfoQueue = New Queue(Of String)
            qGridView = New Queue(Of String)
            ' Clearing the flag before the thread starts keeps a cancel request from the previous
            ' search from stopping the new one at its first callback.
            Me.CancelSearch = False

            If txSourcePath.Text.Trim.Length > 0 Then
                If Directory.Exists(txSourcePath.Text.Trim) Then
                    sFolderSearchRoot = txSourcePath.Text.Trim
                    ' The scanner gets four callbacks: subtree updates, the root and its
                    ' first-level subfolders, completion, and status-bar messages.
                    Dim oFolderSearcher As New clsDirScanner(sFolderSearchRoot,
                                                             ConfigOptions.FileSearchOptions,
                                                             AddressOf SearchUpdate_Remote,
                                                             AddressOf SetRootFld_Remote,
                                                             AddressOf SearchCompleted_Remote,
                                                             AddressOf SBarUpdate_Remote)
                    thFolderSearch = New Threading.Thread(AddressOf oFolderSearcher.GetFolders)
                    thFolderSearch.Name = "folderSearch"
                    bRunningFolderSearch = True
                    sbarWait.Visible = True
                    sbarStatus.Text = "Scanning Folders . . ."
                    lbTrvTitle.Text = "SCANNING PLEASE WAIT ..."
                    lbTrvFolderFile01.ForeColor = Color.WhiteSmoke
                    lbTrvFolderFile01.Text = Me.iFiles.ToString("#,##0") & " FILES IN " &
                                               Me.iFolders.ToString("#,##0") & " FOLDERS"
                    trvSourceFiles.Cursor = Cursors.AppStarting
                    picCancel.Image = My.Resources.StopHandRed50
                    ' Records the options in force for this search, for comparison by
                    ' txPath_TextChanged.
                    sCurrentSearchHash = ConfigOptions.FileSearchOptions.CompareHash
                    ' Cleared before Start so that neither completion handler launches another
                    ' search unless a new request arrives.
                    StartNewSearch = False
                    thFolderSearch.Start()
                End If
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

#End Region

#Region " Methods: Search: New Technique - File Scanning Search Completed Event   "
#End Region

#Region " Pass 01 Search: Set Root and 1st Level SubFolders to TRV and Common vars"
    ''' <summary>
    ''' This method accepts AddressOf and causes the intermediate method 
    ''' [SetRootFld_Local( ... )] to be invoked. 
    ''' </summary>
    Public Function SetRootFld_Remote(ByVal sRootName As String,
                                      ByVal cFirstSubs As SortedSet(Of String)) As Boolean
        Try
            ' Invoke blocks the scanner thread until SetRootFld_Local has run on the UI thread.
            ' Its result, CancelSearch, is then passed back to the scanner.
            If Me.InvokeRequired Then
                Dim d As New clsDirScanner._FldRootUpdate(AddressOf SetRootFld_Local)
                Return Me.Invoke(d, New Object() {sRootName, cFirstSubs})
            Else
                Return SetRootFld_Local(sRootName, cFirstSubs)
            End If
        Catch ex As Exception
            ' Any failure is reported to the scanner as True, the same value a pending cancel
            ' would return.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' This local method sets up shared resources on the main FORM thread. Problem in Windows FORMS, only 
    ''' the main UI thread has direct access to the conrols. Must invoke to read and write to controls on the
    ''' main thread via this intermediate method. Intermediate method bypasses NEED for another empty thread. 
    ''' Directly invoke this local method in those cases where thread-safe status is already implemented. All
    ''' callers of this method do so via a delegate from another thread. This means that contolled access occurs 
    ''' ONLY on this main thread via this method.
    ''' </summary>
    Private Function SetRootFld_Local(ByVal sRootName As String,
                                      ByVal cFirstSubs As SortedSet(Of String)) As Boolean
        Try
            Dim ndLoop As TreeNode
            ' For each first-level subfolder, creates an empty scan stack and a detached folder
            ' node, both keyed by the lowercased path. For example, root C:\Pics with subfolders A
            ' and B gives keys "c:\pics\a" and "c:\pics\b". A duplicate key makes Add throw, which
            ' the Catch below rethrows.
            For Each sFolder As String In cFirstSubs
                cQImgSearch.Add(sFolder.ToLower, New Stack(Of String))
                ndLoop = New TreeNode
                ndLoop.Tag = New clsTrvTag(clsTrvTag.TYPE_FOLDER, clsTrvTag.STATE_UNCHECKED)
                ndLoop.Name = sFolder.ToLower
                ndLoop.Text = Path.GetFileName(sFolder)
                ndLoop.ImageIndex = 0
                ndLoop.SelectedImageIndex = 0
                cFirstLevelSubNDs.Add(sFolder.ToLower, ndLoop)
            Next

            'Place folder in stack in order to start image scanning.
            cQRootSearch.Push(sRootName)

            'Clear any previous data from any previous searches.
            trvSourceFiles.Nodes.Clear()
            ' Clears the viewer and grid list as well as the tree, so nothing from an earlier
            ' search remains.
            Me.ClearPhoto()
            fGridView.lstPicList.Items.Clear()

            SetRootNode(sRootName)

            'Start file search if not running a file search.
            If Not bRunningFileSearch Then StartFileSearch()

            Return Me.CancelSearch
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
            ' The error is shown in the status bar and then rethrown. SetRootFld_Remote catches it
            ' and answers True.
            Throw ex
        End Try
    End Function

    Private Sub SetRootNode(ByVal sNRoot As String)
        Try
            Dim ndRoot As New TreeNode
            ' The lowercased Name matches the key style of the hives, while Text keeps the path as
            ' typed. The root counts as one folder.
            ndRoot.Name = sNRoot.ToLower
            ndRoot.Tag = New clsTrvTag(clsTrvTag.TYPE_ROOT, clsTrvTag.STATE_UNCHECKED)
            ndRoot.Text = sNRoot
            ndRoot.ImageIndex = 0
            ndRoot.SelectedImageIndex = 0
            trvSourceFiles.Nodes.Add(ndRoot)
            iFolders += 1
            lbTrvFolderFile01.Text = iFiles.ToString("#,##0") & " FILES IN " & iFolders.ToString("#,##0") & " FOLDERS"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This method accepts AddressOf and causes the intermediate method 
    ''' [SearchUpdate_Local( ... )] to be invoked. 
    ''' </summary>
    Public Function SearchUpdate_Remote(ByVal oParentFolder As FileFolder) As Boolean
        Try
            ' Same marshalling as SetRootFld_Remote. Invoke blocks the scanner until the subtree
            ' is queued, and the cancel flag is returned to it.
            If Me.InvokeRequired Then
                Dim d As New clsDirScanner._SearchUpdate(AddressOf SearchUpdate_Local)
                Return Me.Invoke(d, New Object() {oParentFolder})
            Else
                Return SearchUpdate_Local(oParentFolder)
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' This local method accessess thread-safe shared resources on the main FORM thread and adds new folders
    ''' to the stack for image scanning.
    ''' </summary>
    Private Function SearchUpdate_Local(ByVal oParentFolder As FileFolder) As Boolean
        Try
            Dim ndCurrent As TreeNode
            Dim sImgCurrentFolder As String
            Dim qImgSearch As Stack(Of String)

            ' Only folders whose lowercased path is a hive key, that is first-level subfolders,
            ' are acted on; reports for any other folder are ignored.
            sImgCurrentFolder = oParentFolder.FolderPath.ToLower
            If cQImgSearch.ContainsKey(oParentFolder.FolderPath.ToLower) Then
                'file search affirmative - Add to current search q stack
                If Not (oParentFolder.HasFiles OrElse clsDirScanner.SubsHaveFiles(oParentFolder)) Then
                    'no image files in folder or sub folders
                    cQImgSearch.Remove(oParentFolder.FolderPath.ToLower)
                    If cFirstLevelSubNDs.ContainsKey(oParentFolder.FolderPath.ToLower) Then
                        cFirstLevelSubNDs.Remove(oParentFolder.FolderPath.ToLower)
                    End If
                Else
                    'image scan = true, image files exist in folder or at least 1 sub

                    'add current level to stack
                    qImgSearch = cQImgSearch.Item(sImgCurrentFolder)
                    ' The hive folder is pushed first and its descendants after it by GetSubList.
                    ' Because the stack is last-in-first-out, the hive folder is scanned last and
                    ' its stack then empties. For example, pushes a, a\x, a\x\y give pops a\x\y,
                    ' a\x, a.
                    qImgSearch.Push(oParentFolder.FolderPath)
                    iFolders += 1

                    ' Normally the node prepared in SetRootFld_Local receives the subtree;
                    ' otherwise a new node is created for it.
                    If cFirstLevelSubNDs.Count = 0 OrElse Not cFirstLevelSubNDs.ContainsKey(sImgCurrentFolder) Then
                        ndCurrent = New TreeNode
                    Else
                        'all top level folder nodes were created during pass 01 folder search, 
                        'top level subs exist in cFirstLevelSubNDs
                        ndCurrent = cFirstLevelSubNDs.Item(sImgCurrentFolder)
                    End If

                    GetSubList(oParentFolder, qImgSearch, ndCurrent)
                End If
            End If

            ' Returning the cancel flag lets the folder scanner stop after this update.
            Return Me.CancelSearch

        Catch ex As Exception
            Return True
        End Try
    End Function

    Private Sub GetSubList(ByVal oFolder As FileFolder, ByVal oPathStack As Stack(Of String), ByVal oRootNode As TreeNode)
        Try
            Dim ofSub As FileFolder
            Dim ndNew As TreeNode

            ' Depth-first recursion: each subfolder path is pushed onto the hive stack, keeping
            ' its original case, whether or not it has files. A matching folder node is added
            ' under its parent.
            For Each ofSub In oFolder.SubFolders.Values
                oPathStack.Push(ofSub.FolderPath)
                ndNew = New TreeNode
                ' Node names are the lowercased full path, which is the key GetFileSubNode
                ' composes when it walks down to a folder's node.
                ndNew.Name = ofSub.FolderPath.ToLower
                ndNew.Tag = New clsTrvTag(clsTrvTag.TYPE_FOLDER, clsTrvTag.STATE_UNCHECKED)
                ndNew.Text = ofSub.Name
                ndNew.ImageIndex = 0
                ndNew.SelectedImageIndex = 0
                oRootNode.Nodes.Add(ndNew)
                iFolders += 1
                lbTrvFolderFile01.Text = Me.iFiles.ToString("#,##0") & " FILES IN " & Me.iFolders.ToString("#,##0") & " FOLDERS"
                GetSubList(ofSub, oPathStack, ndNew)
            Next

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region " Pass 01 Search: Search Update Process "

    Public Sub SearchCompleted_Remote(ByVal iResult As Integer, ByVal cExMsgs As List(Of String))
        Try
            If Me.InvokeRequired Then
                Dim d As New clsDirScanner._SearchCompleted(AddressOf SearchCompleted_Local)
                ' The folder scanner waits here until the UI thread has processed completion;
                ' exceptions are swallowed so the scanner thread is not broken.
                Me.Invoke(d, New Object() {iResult, cExMsgs})
            Else
                SearchCompleted_Local(iResult, cExMsgs)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SearchCompleted_Local(ByVal iResult As Integer, ByVal cExMsgs As List(Of String))
        Try
            ' Clearing this flag lets fleSrchUpdate_Local start handing out hive folders; until
            ' then it returns only the root.
            Me.bRunningFolderSearch = False
            If iResult = clsFileScanner.RESULT_CANCELED Then
                lbTrvFolderFile01.ForeColor = Color.FromArgb(252, 46, 46)
                lbTrvFolderFile01.Text = "Search Canceled"
                sbarStatus.Text = "Ready"
            Else
                sbarStatus.Text = "Searching For Files ..."
            End If

            If Not bRunningFileSearch Then
                trvSourceFiles.Cursor = Cursors.Default
            Else
                'this is post cancel scan by file scan thread, restart with new parameters,
                'continue spinning icon. The file scan has already stopped and finished
                'most likely with a zero scan status. Start new folder and file scan here.
                If StartNewSearch Then StartFolderSearch()
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Searching: Configure File Search Options and File Btary/ Bitmap creation "

    Private Sub StartFileSearch()
        Try

            'Assign needed static collections.
            qBInfoQueue = New Queue(Of String)
            qGridView = New Queue(Of String)
            If IsNothing(cBInfoLookUp) Then cBInfoLookUp = New Dictionary(Of String, exifBasicInfo)

            Dim oFleScanner As New clsFileScanner(ConfigOptions.FileSearchOptions,
                                                 AddressOf fleSrchUpdate_Remote,
                                                 AddressOf fleSrchCompleted_Remote)
            ' The file scanner runs FetchFiles on its own thread. The running flag is set before
            ' Start so a concurrent SetRootFld_Local does not start a second scan.
            thFileSearch = New Threading.Thread(AddressOf oFleScanner.FetchFiles)
            thFileSearch.Name = "fileSearch"
            bRunningFileSearch = True
            thFileSearch.Start()

        Catch ex As Exception

        End Try

    End Sub

    Public Function fleSrchUpdate_Remote(ByVal oScanFolder As clsScanFolder,
                                         ByVal cFiles As SortedSet(Of String)) As clsNextFolder
        Try
            If Me.InvokeRequired Then
                Dim d As New clsFileScanner._SearchUpdate(AddressOf fleSrchUpdate_Local)
                ' Invoke blocks the file scanner until the next folder is chosen on the UI thread.
                ' On failure a fresh clsNextFolder is returned.
                Return Me.Invoke(d, New Object() {oScanFolder, cFiles})
            Else
                Return fleSrchUpdate_Local(oScanFolder, cFiles)
            End If
        Catch ex As Exception
            Return New clsNextFolder
        End Try
    End Function

    Private Function fleSrchUpdate_Local(ByVal oScanFolder As clsScanFolder,
                                         ByVal cFiles As SortedSet(Of String)) As clsNextFolder
        Try
            Dim cNxtFolder As New clsNextFolder
            ' Each file found goes to the info queue, gets a basic-info entry and is queued for
            ' the grid view.
            For Each sFle As String In cFiles
                'Add current file to the bitmap creation queue. Sync lock is inherent.
                qBInfoQueue.Enqueue(sFle)
                AddBasicInfo(sFle, False)
                qGridView.Enqueue(sFle)
            Next

            ' The background info reader starts once more than 900 files are waiting and it is not
            ' already running. fleSrchCompleted_Local starts it for any smaller remainder.
            If Not bReadingBInfo AndAlso qBInfoQueue.Count > 900 Then StartBInfoReader()

            Dim tND As TreeNode
            ' A call with an empty FolderPath carries no results and only asks for the next
            ' folder.
            If oScanFolder.FolderPath.Length > 0 Then
                If oScanFolder.HiveKey = "root" Then
                    ' Root files are attached directly under the root node; LoadRootFiles skips
                    ' names already present.
                    LoadRootFiles(cFiles)
                Else
                    If cFiles.Count > 0 Then
                        ' Files are attached to the node of the folder inside the hive, found by
                        ' walking the lowercased path.
                        tND = GetFileSubNode(oScanFolder.FolderPath, oScanFolder.HiveKey)
                        LoadHive(tND, cFiles)
                    End If
                    ' An empty stack means the hive's top folder, pushed first, has just been
                    ' scanned, so the whole subtree is loaded and the hive node can join the tree.
                    ' For example, root children [f1.jpg, f2.jpg] give LastFolderIDX -1, so the
                    ' node is inserted at 0. Children [a, f1.jpg] give 0, so it is inserted at 1,
                    ' after the folders and before the files.
                    If cQImgSearch(oScanFolder.HiveKey).Count = 0 Then
                        'no more folders, turn this top level off.
                        Dim iIDX As Integer = LastFolderIDX(trvSourceFiles.Nodes(0))
                        iIDX += 1
                        ' bSuspendDraw is raised only around the insert and is reset by the Catch
                        ' if the insert fails.
                        bSuspendDraw = True
                        If trvSourceFiles.Nodes(0).Nodes.Count = 0 Then
                            trvSourceFiles.Nodes(0).Nodes.Add(cFirstLevelSubNDs(oScanFolder.HiveKey))
                        Else
                            trvSourceFiles.Nodes(0).Nodes.Insert(iIDX, cFirstLevelSubNDs(oScanFolder.HiveKey))
                        End If
                        lbTrvFolderFile01.Text = iFiles.ToString("#,##0") & " FILES IN " & iFolders.ToString("#,##0") & " FOLDERS"
                        bSuspendDraw = False
                    End If
                End If
            End If

            ' Choice of the next folder: the root while it is queued. Hives are used only after
            ' the folder pass has ended, because until then they may still be growing.
            If cQRootSearch.Count > 0 Then
                cNxtFolder.FolderPath = cQRootSearch.Pop
                cNxtFolder.HiveKey = "root"
                cNxtFolder.ScanStatus = Me.CancelSearch
            ElseIf Not bRunningFolderSearch Then
                Dim sHiveKey As String
                ' Hives are taken in sorted key order. Empty ones are removed until a folder is
                ' popped or no hives remain; the hive key travels with the folder so the next call
                ' can locate its node.
                Do While cNxtFolder.FolderPath = "" And cQImgSearch.Count > 0
                    sHiveKey = cQImgSearch.Keys(0)
                    If cQImgSearch(sHiveKey).Count = 0 Then
                        'No Folders left in hive, move on to the next hive.
                        cQImgSearch.Remove(cQImgSearch.Keys(0))
                    Else
                        cNxtFolder.FolderPath = cQImgSearch(sHiveKey).Pop
                        cNxtFolder.HiveKey = sHiveKey
                    End If
                Loop
            End If

            ' With nothing to return, status 3 is sent while the folder pass is still running and
            ' 1 once it has finished. The cancel check below then overrides either with 2.
            If cNxtFolder.FolderPath.Length = 0 Then
                If bRunningFolderSearch Then
                    cNxtFolder.ScanStatus = 3
                Else
                    cNxtFolder.ScanStatus = 1
                End If
            End If
            If Me.CancelSearch Then cNxtFolder.ScanStatus = 2

            Return cNxtFolder

        Catch ex As Exception
            Me.bSuspendDraw = False
            Return New clsNextFolder
        End Try
    End Function

    ''' <summary>
    ''' Returns the first hive key, in sorted order, that is a prefix of the lowercased folder path,
    ''' or an empty string when none matches.
    ''' </summary>
    Private Function GetCurrentSrchHiveKey(ByVal sFolder As String) As String
        Try
            Dim sCurSrchHiveKey As String = ""
            For Each sSrchRoot As String In cQImgSearch.Keys
                If sFolder.ToLower.StartsWith(sSrchRoot) Then
                    sCurSrchHiveKey = sSrchRoot
                    Exit For
                End If
            Next
            Return sCurSrchHiveKey
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function GetFileSubNode(ByVal sFolder As String, ByVal sSrchHiveKey As String) As TreeNode
        Try
            Dim sRelPath() As String
            Dim ndCurr As TreeNode = Me.cFirstLevelSubNDs(sSrchHiveKey)
            Dim ndTarget As TreeNode
            Dim sSubKey As String
            Dim sSub As String

            ' Removes the hive key prefix and walks down one path segment at a time. For example,
            ' hive "c:\pics\a" and folder C:\Pics\A\x\y leave "\x\y". The empty first segment is
            ' skipped, then "c:\pics\a\x" and "c:\pics\a\x\y" are looked up. A missing segment
            ' leaves the walk at the deepest node found.
            sSubKey = sFolder.ToLower.Substring(sSrchHiveKey.Length)
            sRelPath = sSubKey.Split(Path.DirectorySeparatorChar)
            ndTarget = ndCurr
            For n As Integer = 0 To sRelPath.Length - 1
                If sRelPath(n).Length > 0 Then
                    sSub = ndTarget.Name & Path.DirectorySeparatorChar & sRelPath(n)
                    sSub = sSub.ToLower
                    If ndTarget.Nodes.ContainsKey(sSub) Then ndTarget = ndTarget.Nodes(sSub)
                End If
            Next
            Return ndTarget
        Catch ex As Exception
            ' A hive key missing from cFirstLevelSubNDs throws here; fleSrchUpdate_Local catches
            ' it and returns a new clsNextFolder.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Relies on folder nodes preceding file nodes. It scans from the start, stops at the first
    ''' child that is not a folder and returns the index of the last folder before it. It returns -1
    ''' for no children or when the first child is a file.
    ''' </summary>
    Private Function LastFolderIDX(ByVal ndParent As TreeNode) As Integer
        Try
            If ndParent.Nodes.Count = 0 Then Return -1
            'find last folder node index (not a file)
            Dim iFldIDX As Integer = -1
            For n As Integer = 0 To ndParent.Nodes.Count - 1
                If DirectCast(ndParent.Nodes(n).Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FOLDER Then
                    ' Setting the loop variable past the last index ends the For loop early.
                    n = ndParent.Nodes.Count    'end for prematurely, file node exists
                Else
                    iFldIDX = n
                End If
            Next
            Return iFldIDX
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Sub LoadRootFiles(ByVal tLFiles As SortedSet(Of String))
        Try
            Dim ndNewFle As TreeNode
            For Each sFle As String In tLFiles
                ' Files already under the root are skipped, so a repeated report of the root adds
                ' no duplicates.
                If Not trvSourceFiles.Nodes(0).Nodes.ContainsKey(sFle.ToLower) Then
                    ndNewFle = New TreeNode
                    ndNewFle.Name = sFle
                    ndNewFle.Tag = New clsTrvTag(clsTrvTag.TYPE_FILE, clsTrvTag.STATE_UNCHECKED)
                    ndNewFle.Text = Path.GetFileName(sFle)
                    ' Image 2 is shown for a file node and 3 when it is selected; folders and the
                    ' root use 0.
                    ndNewFle.ImageIndex = 2
                    ndNewFle.SelectedImageIndex = 3
                    trvSourceFiles.Nodes(0).Nodes.Add(ndNewFle)
                    iFiles += 1
                    lbTrvFolderFile01.Text = Me.iFiles.ToString("#,##0") & " FILES IN " & Me.iFolders.ToString("#,##0") & " FOLDERS"
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadHive(ByVal tRNode As TreeNode, ByVal tLFiles As SortedSet(Of String))
        Try
            Dim ndNewFle As TreeNode
            ' No duplicate check is made here, unlike LoadRootFiles; each call adds every file it
            ' is given and raises the file count.
            For Each sFle As String In tLFiles
                ndNewFle = New TreeNode
                ndNewFle.Tag = New clsTrvTag(clsTrvTag.TYPE_FILE, clsTrvTag.STATE_UNCHECKED)
                ndNewFle.Name = sFle
                ndNewFle.Text = Path.GetFileName(sFle)
                ndNewFle.ImageIndex = 2
                ndNewFle.SelectedImageIndex = 3
                tRNode.Nodes.Add(ndNewFle)
                iFiles += 1
                lbTrvFolderFile01.Text = Me.iFiles.ToString("#,##0") & " FILES IN " & Me.iFolders.ToString("#,##0") & " FOLDERS"
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Public Sub fleSrchCompleted_Remote(ByVal iResult As Integer, ByVal cExMsgs As List(Of String))
        Try
            If Me.InvokeRequired Then
                Dim d As New clsFileScanner._SearchCompleted(AddressOf fleSrchCompleted_Local)
                ' The file scanner waits here until completion has run on the UI thread;
                ' exceptions are swallowed.
                Me.Invoke(d, New Object() {iResult, cExMsgs})
            Else
                fleSrchCompleted_Local(iResult, cExMsgs)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub fleSrchCompleted_Local(ByVal iResult As Integer, ByVal cExMsgs As List(Of String))
        Try
            bRunningFileSearch = False
            ' Lets pending window messages run before the status controls are reset.
            Application.DoEvents()
            picCancel.Image = My.Resources.StopHand_INACTIVE
            sbarWait.Visible = False
            sbarStatus.Text = "Ready"
            If iResult = clsFileScanner.RESULT_CANCELED Then
                lbTrvFolderFile01.ForeColor = Color.FromArgb(252, 46, 46)
                lbTrvFolderFile01.Text = "Search Canceled"
            Else
                lbTrvTitle.Text = "FOLDER / FILE COUNT:"
            End If
            trvSourceFiles.Cursor = Cursors.Default
            ' Launches the search requested while this scan was running. Because StartFolderSearch
            ' replaces qBInfoQueue, the count check below then sees the new, empty queue.
            If StartNewSearch Then StartFolderSearch()
            'Finish reading info for the remaining files once the file scan is done.
            If qBInfoQueue.Count > 0 Then StartBInfoReader()
        Catch ex As Exception
            sbarWait.Visible = False
            sbarStats.Text = "Ready"
            trvSourceFiles.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' This method accepts AddressOf and causes the intermediate method 
    ''' [SBarUpdate_Local( ... )] to be invoked. 
    ''' </summary>
    ''' <param name="sMessage">Message String</param>
    Public Function SBarUpdate_Remote(ByVal sMessage As String) As Boolean
        Try
            ' Same marshalling pattern for status messages. Unlike the other wrappers, a failure
            ' returns the current cancel flag rather than True.
            If Me.InvokeRequired Then
                Dim d As New clsDirScanner._StatBarMessage(AddressOf SBarUpdate_Local)
                Return Me.Invoke(d, New Object() {sMessage})
            Else
                Return SBarUpdate_Local(sMessage)
            End If
        Catch ex As Exception
            Return Me.CancelSearch
        End Try
    End Function

End Class
