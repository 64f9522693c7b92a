' Drives the photo manager's source-file tree and the preview beside it: folder selection,
' checkbox propagation through the tree, counting the checked files that would be processed, and
' showing the selected file with its details and action buttons. Selecting a node runs
' trvSourceFiles_AfterSelect, then ShowPhoto, then SynchDisplay, which either reads metadata only
' or calls LoadPic, and both paths end in SetPicInfo. picPhoto.Tag always holds the
' clsExtendedInfo of the photo on display, and ClearPhoto resets it to an empty instance. Check
' handling relies on iCheckRecursiveLevel to tell the outermost AfterCheck from the nested ones
' that its own Checked changes raise. SynchDisplay copies its button states onto fGrid whenever
' that form exists.
Imports System.Globalization
Imports System.IO
Imports System.Xml.Serialization
Imports EXIF_Helper.clsExtendedInfo.exifValue
Imports helperClasses.clsFileOperations
Imports photoBranding.clsBranding

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a status message and returns the current CancelSearch flag, including when writing
    ''' fails, for example when sMessage is Nothing.
    ''' </summary>
    Public Function SBarUpdate_Local(ByVal sMessage As String) As Boolean
        Try
            ' Messages of 81 to 83 characters are shown whole. Longer ones are cut to 80
            ' characters plus "...", so a 90-character message is shown as 83 characters.
            If sMessage.Length > 83 Then
                sbarStatus.Text = sMessage.Substring(0, 80) & "..."
            Else
                sbarStatus.Text = sMessage
            End If
            Return CancelSearch
        Catch ex As Exception
            Return CancelSearch
        End Try
    End Function


#Region " Source Browsing Code "

    ''' <summary>
    ''' Stores the chosen folder in txSourcePath. If the user cancels, an ApplicationException is
    ''' raised and passed up, so the caller has to catch it to tell a cancel from a choice.
    ''' </summary>
    Private Sub SelectSource()
        Try
            Dim fbdBrowse As New FolderBrowserDialog
            fbdBrowse.Description = "Locate The Source Folder With Your Pictures"

            ' The dialog starts at the current path only when that path names an existing folder.
            ' Otherwise it opens at its default location.
            If txSourcePath.Text.Length > 0 AndAlso Directory.Exists(txSourcePath.Text) Then
                fbdBrowse.SelectedPath = txSourcePath.Text
            End If

            If fbdBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txSourcePath.Text = fbdBrowse.SelectedPath
            Else
                Throw New ApplicationException("Operation Canceled By User")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Check Marks Sub Routines "

    ''' <summary>
    ''' Setting a child's Checked property inside this handler raises AfterCheck again for that
    ''' child, so the handler runs nested. Each nested call copies the state down to its own
    ''' children before it returns.
    ''' </summary>
    Private Sub trvSourceFiles_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvSourceFiles.AfterCheck
        Try
            sbarExMsg.Text = ""
            ' Counts nesting depth. Checking a folder with three files takes the level to 1, each
            ' child call takes it to 2 and back to 1, and only the outermost call brings it to 0.
            iCheckRecursiveLevel += 1
            If e.Node.Nodes.Count > 0 Then
                For Each ndFile As TreeNode In e.Node.Nodes
                    If Not ndFile.Checked = e.Node.Checked Then ndFile.Checked = e.Node.Checked
                Next
            End If

            If Not e.Node.Level = 0 Then
                ' A parent with exactly one child always takes that child's checked state, because
                ' the parent has no other children to disagree with it.
                If e.Node.Parent.Nodes.Count = 1 AndAlso Not e.Node.Parent.Checked = e.Node.Checked Then
                    e.Node.Parent.Checked = e.Node.Checked
                End If
            End If


            ' The partial value is a placeholder only, since the If below always replaces it with
            ' checked or unchecked. The partial state is set later, in SetParentCheckedState.
            Dim iState As Integer = clsTrvTag.STATE_INTERMEDIATE  'assume partial state

            If e.Node.Checked Then                          'If node checked
                iState = clsTrvTag.STATE_CHECKED            '     assume checked state
            Else                                            'if node not checked
                iState = clsTrvTag.STATE_UNCHECKED          '     assume unchecked state
            End If
            CType(e.Node.Tag, clsTrvTag).NodeState = iState

            iCheckRecursiveLevel -= 1

            ' The parent walk, the repaint and the recount run once per user click, in the
            ' outermost call, and not once per child.
            If iCheckRecursiveLevel = 0 Then
                SetParentCheckedState(e.Node)
                e.Node.TreeView.Invalidate()

                UpdateCheckedCount()

            End If

            bSuspendDraw = False
        Catch ex As Exception
            bSuspendDraw = False
            sbarExMsg.Text = ex.Message
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Shows how many checked files pass the processing filters and enables the Process and Share
    ''' buttons only when that number is above zero. Any exception leaves the label and the buttons
    ''' as they were.
    ''' </summary>
    Private Sub UpdateCheckedCount()
        Try
            Dim iCount = 0

            If trvSourceFiles.Nodes.Count > 0 Then
                Dim sChecked As List(Of String) = getCheckedNodes()
                Dim sExtension As String = ""

                For Each f As String In sChecked
                    sExtension = Path.GetExtension(f)
                    ' GetBasicInfo is read for every checked file before the extension test,
                    ' because the date filter below needs its dates.
                    Dim exifBasic As EXIF_Helper.exifBasicInfo = GetBasicInfo(f, False)

                    ' A file counts only if its extension is a key in ProcessingExtensionList and
                    ' that entry is Selected.
                    If ProcessingOptions.ProcessingExtensionList.ContainsKey(sExtension) AndAlso _
                      ProcessingOptions.ProcessingExtensionList(sExtension).Selected Then
                        If ProcessingOptions.FilterFilesByDate Then
                            Dim dt As DateTime
                            ' The EXIF date taken is used only when the file's EXIF is supported
                            ' and UseDateType asks for it. Otherwise the file date is used.
                            If Not exifBasic.SupportType = EXIF_Helper.clsExifTools.EXIFSupport.NotSupported AndAlso ProcessingOptions.UseDateType = UseType.DateTaken Then
                                dt = exifBasic.PhotoDate
                            Else
                                dt = exifBasic.FileDate
                            End If

                            ' The same comparison as the processing queue (one day wider at
                            ' each end), so the count is the number of files Process queues.
                            If dt > ProcessingOptions.FilterStartDate.AddDays(-1) AndAlso _
                                dt <= ProcessingOptions.FilterEndDate.AddDays(+1) Then
                                ' With the start and end at midnight on days S and E, a file
                                ' counts from just after midnight of S-1 up to and including
                                ' midnight of E+1.
                                iCount += 1
                            End If
                        Else

                            iCount += 1
                        End If
                    End If
                Next
            End If

            lbCheckedCount.Text = "Selected File Count: " & iCount.ToString

            ' The enabled state and the button image change together, so a disabled button always
            ' shows its greyed image.
            picProcessChecked.Enabled = iCount > 0
            picShare.Enabled = iCount > 0

            If iCount > 0 Then
                picProcessChecked.Image = My.Resources.processButton
                picShare.Image = My.Resources.btnShare30
            Else
                picProcessChecked.Image = My.Resources.processButton_Disabled
                picShare.Image = My.Resources.btnShare30_Disabled
            End If
        Catch ex As Exception
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Works out the parent's tri-state NodeState from the current node and its siblings, then
    ''' repeats one level up until it reaches a root node. An exception, such as a missing tag, ends
    ''' the walk without a message.
    ''' </summary>
    Private Sub SetParentCheckedState(ByVal ndCurrent As TreeNode)
        Try
            If ndCurrent.Level = 0 Then Exit Sub


            Dim ndCurrentState As Integer = CType(ndCurrent.Tag, clsTrvTag).NodeState
            Dim iState As Integer = clsTrvTag.STATE_INTERMEDIATE
            Dim iParentState As Integer = CType(ndCurrent.Parent.Tag, clsTrvTag).NodeState

            ' A single child passes its state straight up, partial state included.
            If ndCurrent.Parent.Nodes.Count = 1 Then
                iState = ndCurrentState
            Else
                ' A partial child always makes its parent partial, so no sibling scan is needed.
                If ndCurrentState = clsTrvTag.STATE_INTERMEDIATE Then
                    iState = clsTrvTag.STATE_INTERMEDIATE
                Else
                    ' The parent takes the current node's state only if every sibling matches both
                    ' its Checked flag and its NodeState. For example, two checked siblings and
                    ' one unchecked sibling give partial.
                    For iCount As Integer = 0 To ndCurrent.Parent.Nodes.Count - 1
                        iState = ndCurrentState

                        If Not ndCurrent.Parent.Nodes(iCount).Checked = ndCurrent.Checked OrElse _
                        CType(ndCurrent.Parent.Nodes(iCount).Tag, clsTrvTag).NodeState <> ndCurrentState Then
                            iState = clsTrvTag.STATE_INTERMEDIATE
                            ' Setting the counter past the last index ends the loop at the first
                            ' mismatch, so the partial value set just before is kept.
                            iCount = ndCurrent.Parent.Nodes.Count
                        End If

                    Next

                End If
            End If

            CType(ndCurrent.Parent.Tag, clsTrvTag).NodeState = iState

            ' The recursion ends at level 0, where the first line returns.
            SetParentCheckedState(ndCurrent.Parent)
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub trvSourceFiles_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvSourceFiles.AfterExpand
        Try

            bSuspendDraw = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the preview for the newly selected node while the tree is disabled, so no further
    ''' selection can start during the synchronous load.
    ''' </summary>
    Private Sub trvSourceFiles_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvSourceFiles.AfterSelect
        Try
            bSuspendDraw = True

            trvSourceFiles.Enabled = False
            ShowPhoto()
            trvSourceFiles.Enabled = True
            trvSourceFiles.Focus()

            ' bSuspendDraw is cleared before the Invalidate, so the repaint it causes runs with
            ' drawing no longer suspended.
            bSuspendDraw = False
            trvSourceFiles.Invalidate()

        Catch ex As Exception
            trvSourceFiles.Enabled = True
            Me.Cursor = Cursors.Default

            bSuspendDraw = False
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Finds the selected file and its support level, then passes them to SynchDisplay.
    ''' SynchDisplay runs even when the selection is not a file, with 0, 0 and an empty path, so the
    ''' buttons and the preview are always reset.
    ''' </summary>
    Friend Sub ShowPhoto()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim iSupport As Integer = 0
            Dim iImageType As Integer = 0
            Dim sPath As String = ""

            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso _
                    Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                Select Case CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType
                    ' Only nodes whose tag type is 102 and whose Name is the path of an existing
                    ' file are previewed. Name holds the full path.
                    Case 102

                        If trvSourceFiles.SelectedNode.Name.Length > 0 AndAlso File.Exists(trvSourceFiles.SelectedNode.Name) Then
                            sPath = trvSourceFiles.SelectedNode.Name
                            iImageType = EXIF_Helper.exifBasicInfo.GetImageType(sPath)

                            iSupport = GetBasicInfo(sPath, False).SupportType
                        End If

                End Select
            End If

            SynchDisplay(iSupport, sPath, iImageType)


            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            sbarExMsg.Text = ex.Message
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Sets every action button for the current file, here and on fGrid, and fills the preview, in
    ''' one of three ways chosen by the support level. Any exception is swallowed, which can leave
    ''' the buttons partly updated.
    ''' </summary>
    Friend Sub SynchDisplay(ByVal iSupport As Integer, ByVal sPath As String, ByVal iImageType As Integer)
        Try
            ' When browsed photos are not to be shown, a support value of 2 is treated as 1 and
            ' takes that branch instead.
            If Not ConfigOptions.ShowBorwsedPhoto AndAlso iSupport = 2 Then iSupport = 1

            ' In the EXIF branch no picture is drawn: full screen and rotation are disabled, and
            ' only the metadata is read into picPhoto.Tag and the labels. Each Select below turns
            ' one button on only for the image types in its list.
            Select Case iSupport
                Case EXIF_Helper.clsExifTools.EXIFSupport.EXIF
                    ClearPhoto()

                    picExifInfo.Enabled = True

                    picFullScreen.Enabled = False
                    picGeoLocation.Enabled = True

                    picRotateLeft.Enabled = False
                    picRotateRight.Enabled = False

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB
                            picDateTaken.Enabled = True
                        Case Else
                            picDateTaken.Enabled = False
                    End Select

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.PNG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.CSHarpen
                            picAuthor.Enabled = True
                            picAuthor.Image = My.Resources.btnAuthor30
                        Case Else
                            picAuthor.Enabled = False
                            picAuthor.Image = My.Resources.btnAuthor30_Disabled
                    End Select

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB
                            picTitle.Enabled = True
                            picTitle.Image = My.Resources.btnTitle30
                        Case Else
                            picTitle.Enabled = False
                            picTitle.Image = My.Resources.btnTitle30_Disabled
                    End Select

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.PNG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB
                            picWatermark.Enabled = True
                        Case Else
                            picWatermark.Enabled = False
                    End Select

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB
                            picMoreInfo.Enabled = True
                            picMoreInfo.Image = My.Resources.moreInfo28
                        Case Else
                            picMoreInfo.Enabled = False
                            picMoreInfo.Image = My.Resources.moreInfo28_Disabled
                    End Select


                    picDelete.Enabled = True
                    picDelete.Image = My.Resources.btnTrash30

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB
                            picExifScrub.Enabled = True
                            picExifScrub.Image = My.Resources.btnClearEXIF30
                        Case Else
                            picExifScrub.Enabled = False
                            picExifScrub.Image = My.Resources.btnClearEXIF30_Disabled
                    End Select


                    picExifScrub.Enabled = False
                    picExifScrub.Image = My.Resources.btnClearEXIF30_Disabled

                    picTweet.Enabled = True
                    picTweet.Image = My.Resources.btnTweet30

                    ' fGrid follows this form's date and title buttons. Its author button is
                    ' enabled for every type except CSHarpen, which is a wider set than this form
                    ' uses.
                    If Not IsNothing(fGrid) Then
                        With fGrid
                            .picFullScreen.Enabled = False
                            .picExifInfo.Enabled = True

                            .picRotateLeft.Enabled = False
                            .picRotateRight.Enabled = False
                            .picFixExifMismatch.Enabled = False


                            If Not Me.picDateTaken.Enabled Then
                                .picDateTaken.Enabled = False
                            Else
                                .picDateTaken.Enabled = True
                            End If

                            If iImageType = EXIF_Helper.clsExtendedInfo.ImageTypes.CSHarpen Then
                                .picAuthor.Enabled = False
                                .picAuthor.Image = My.Resources.btnAuthor30_Disabled
                            Else
                                .picAuthor.Enabled = True
                                .picAuthor.Image = My.Resources.btnAuthor30
                            End If

                            If Not Me.picTitle.Enabled Then
                                .picTitle.Enabled = False
                                .picTitle.Image = My.Resources.btnTitle30_Disabled
                            Else
                                .picTitle.Enabled = True
                                .picTitle.Image = My.Resources.btnTitle30
                            End If


                            .picGeoLocation.Enabled = True
                            .picSlideshow.Enabled = True
                        End With
                    End If

                    ' Tag is set before SetPicInfo, so other handlers that read picPhoto.Tag see
                    ' the same info that the labels show.
                    Dim tExtInfo As New EXIF_Helper.clsExtendedInfo(sPath, True, cJQualityTable)
                    picPhoto.Tag = tExtInfo

                    SetPicInfo(tExtInfo)

                    ttipPhManager.SetToolTip(picPhoto, "")

                ' In the ImageMagick branch the picture itself can be shown. Full screen and
                ' rotation are on, and PNG alone turns off the date, author and title buttons.
                Case EXIF_Helper.clsExifTools.EXIFSupport.ImageMagick
                    ClearPhoto()

                    picExifInfo.Enabled = True
                    picFullScreen.Enabled = True

                    picGeoLocation.Enabled = True
                    picRotateLeft.Enabled = True
                    picRotateRight.Enabled = True

                    If iImageType = EXIF_Helper.clsExtendedInfo.ImageTypes.PNG Then
                        picDateTaken.Enabled = False
                    Else
                        picDateTaken.Enabled = True
                    End If

                    If iImageType = EXIF_Helper.clsExtendedInfo.ImageTypes.PNG Then
                        picAuthor.Enabled = False
                        picAuthor.Image = My.Resources.btnAuthor30_Disabled
                    Else
                        picAuthor.Enabled = True
                        picAuthor.Image = My.Resources.btnAuthor30
                    End If


                    If iImageType = EXIF_Helper.clsExtendedInfo.ImageTypes.PNG Then
                        picTitle.Enabled = False
                        picTitle.Image = My.Resources.btnTitle30_Disabled
                    Else
                        picTitle.Enabled = True
                        picTitle.Image = My.Resources.btnTitle30
                    End If


                    picWatermark.Enabled = True
                    picMoreInfo.Enabled = True
                    picDelete.Enabled = True
                    picDelete.Image = My.Resources.btnTrash30

                    Select Case iImageType
                        Case EXIF_Helper.clsExtendedInfo.ImageTypes.JPEG, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.GIF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.TIFF, _
                             EXIF_Helper.clsExtendedInfo.ImageTypes.HPanoramaB
                            picExifScrub.Enabled = True
                            picExifScrub.Image = My.Resources.btnClearEXIF30
                        Case Else
                            picExifScrub.Enabled = False
                            picExifScrub.Image = My.Resources.btnClearEXIF30_Disabled
                    End Select

                    picTweet.Enabled = True
                    picTweet.Image = My.Resources.btnTweet30


                    If Not IsNothing(fGrid) Then
                        With fGrid
                            .picFullScreen.Enabled = True
                            .picExifInfo.Enabled = True

                            .picRotateLeft.Enabled = True
                            .picRotateRight.Enabled = True
                            .picFixExifMismatch.Enabled = True

                            .picDateTaken.Enabled = Me.picDateTaken.Enabled
                            .picAuthor.Enabled = Me.picAuthor.Enabled
                            If .picAuthor.Enabled Then
                                .picAuthor.Image = My.Resources.btnAuthor30
                            Else
                                .picAuthor.Image = My.Resources.btnAuthor30_Disabled
                            End If


                            .picTitle.Enabled = Me.picTitle.Enabled
                            If .picTitle.Enabled Then
                                .picTitle.Image = My.Resources.btnTitle30
                            Else
                                .picTitle.Image = My.Resources.btnTitle30_Disabled
                            End If

                            .picGeoLocation.Enabled = True

                            .picSlideshow.Enabled = True

                        End With
                    End If

                    ttipPhManager.SetToolTip(picPhoto, "Click Photo To View In Full Screen" & vbCrLf & vbCrLf & sPath)

                    ' With ShowBorwsedPhoto on, LoadPic draws the picture and fills the info.
                    ' Otherwise only the metadata is read, as in the EXIF branch.
                    If ConfigOptions.ShowBorwsedPhoto Then
                        LoadPic(sPath)
                    Else
                        Dim tExtInfo As New EXIF_Helper.clsExtendedInfo(sPath, True, cJQualityTable)
                        picPhoto.Tag = tExtInfo

                        SetPicInfo(tExtInfo)
                    End If

                ' Any other support value disables every button on both forms and blanks both
                ' labels.
                Case Else
                    ClearPhoto()

                    picExifInfo.Enabled = False
                    picFullScreen.Enabled = False

                    picGeoLocation.Enabled = False
                    picRotateLeft.Enabled = False
                    picRotateRight.Enabled = False

                    picDateTaken.Enabled = False

                    picAuthor.Enabled = False
                    picAuthor.Image = My.Resources.btnAuthor30_Disabled

                    picTitle.Enabled = False
                    picTitle.Image = My.Resources.btnTitle30_Disabled

                    picWatermark.Enabled = False
                    picMoreInfo.Enabled = False
                    picDelete.Enabled = False
                    picDelete.Image = My.Resources.btnTrash30_Disabled

                    picExifScrub.Enabled = False
                    picExifScrub.Image = My.Resources.btnClearEXIF30_Disabled

                    picTweet.Enabled = False
                    picTweet.Image = My.Resources.btnTweet30_Disabled


                    If Not IsNothing(fGrid) Then
                        With fGrid
                            .picFullScreen.Enabled = False
                            .picExifInfo.Enabled = False

                            .picRotateLeft.Enabled = False
                            .picRotateRight.Enabled = False
                            .picFixExifMismatch.Enabled = False

                            .picDateTaken.Enabled = False

                            .picAuthor.Enabled = False
                            .picAuthor.Image = My.Resources.btnAuthor30_Disabled

                            .picTitle.Enabled = False
                            .picTitle.Image = My.Resources.btnTitle30_Disabled

                            .picGeoLocation.Enabled = False
                            .picSlideshow.Enabled = False
                        End With
                    End If

                    lbPicInfo.Text = ""
                    lbPicTitle.Text = ""
            End Select
        Catch ex As Exception
        Finally
        End Try
    End Sub

#Region " Display Methods "

    ''' <summary>
    ''' Removes the current preview and resets picPhoto.Tag to an empty info object, so no reader of
    ''' the Tag sees data from the previous photo.
    ''' </summary>
    Friend Sub ClearPhoto()
        Try
            picPhoto.Tag = New EXIF_Helper.clsExtendedInfo

            ' The old image is disposed before its reference is dropped, to release its resources.
            ' The NoImage background is set only when a picture had been shown.
            If Not IsNothing(picPhoto.Image) Then
                picPhoto.Image.Dispose()
                picPhoto.Image = Nothing

                picPhoto.BackgroundImage = My.Resources.NoImage
            End If

            ' Pending window messages are processed so the cleared box repaints before
            ' CleanTempFolder runs.
            Application.DoEvents()
            CleanTempFolder()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a file in picPhoto by reading a temporary copy, fills the info labels, and sets the
    ''' geo button from any GPS data. On failure the NoImage background is shown, and errors outside
    ''' the inner block also go to sbarExMsg.
    ''' </summary>
    Friend Sub LoadPic(ByVal sPath As String)
        Try
            If Not IsNothing(picPhoto.Image) Then
                picPhoto.Image.Dispose()
                picPhoto.Image = Nothing
            End If

            ' The Refresh forces the wait background to paint at once, because the load below runs
            ' on the UI thread.
            picPhoto.BackgroundImage = My.Resources.WaitBack
            picPhoto.Refresh()

            Dim sExtension As String = Path.GetExtension(sPath)

            ' The copy gets a fresh "~PHM" name in the temp folder with the source extension, so
            ' the stream below never holds the source file itself open.
            Dim sTempFile As String = helperClasses.commLib.NextFileName(Path.GetTempPath, "~PHM", sExtension, 0).Replace("\\", "\")
            File.Copy(sPath, sTempFile)

            Dim tFileStream As FileStream
            Dim bmpPhoto As Bitmap
            Try

                tFileStream = File.Open(sTempFile, IO.FileMode.Open, IO.FileAccess.Read)

                ' Embedded colour management and image-data validation are both turned off for
                ' this load.
                bmpPhoto = Image.FromStream(tFileStream, False, False)


                ' A photo counts as vertical only when its height is more than 10% above its
                ' width. At a width of 1000, a height of 1101 is vertical and a height of 1100 is
                ' not.
                Dim bVerticalPhoto As Boolean = bmpPhoto.Height > CInt(bmpPhoto.Width + (bmpPhoto.Width * 0.1))

                ' This runs before SetPicInfo, so any layout change it makes is in place when
                ' SetPicInfo measures lbPicInfo's width.
                SetupPicPanel(bVerticalPhoto)

                Dim tExtInfo As New EXIF_Helper.clsExtendedInfo(sPath, True, cJQualityTable)
                picPhoto.Tag = tExtInfo

                If Not IsNothing(picPhoto.Tag) Then SetPicInfo(picPhoto.Tag)

                picPhoto.BackgroundImage = Nothing
                ' The box gets a clone, so bmpPhoto can be disposed and the stream closed at the
                ' end of this block.
                picPhoto.Image = bmpPhoto.Clone

                Try
                    ' GPS lookup works on a clone, or on the temp file when the stream gave no
                    ' EXIF properties (Mono). A failure here is swallowed so the preview
                    ' still shows, and the geo button then keeps its previous image.
                    Dim sGeoData As String = GetGPSLocation(If(bmpPhoto.PropertyItems.Length > 0, bmpPhoto.Clone, Image.FromFile(sTempFile)))
                    picGeoLocation.Tag = sGeoData

                    If sGeoData.Length > 0 Then
                        picGeoLocation.Image = My.Resources.brnGeoHasData30
                    Else
                        picGeoLocation.Image = My.Resources.brnGeoNoData30
                    End If
                Catch exGeo As Exception

                End Try


                bmpPhoto.Dispose()

                tFileStream.Close()
                tFileStream.Dispose()
            Catch ex As Exception
                picPhoto.BackgroundImage = My.Resources.NoImage

                ' bmpPhoto is still Nothing if Image.FromStream failed, so it is disposed only
                ' when it was created.
                If Not IsNothing(bmpPhoto) Then bmpPhoto.Dispose()

                If Not IsNothing(tFileStream) Then
                    Try
                        tFileStream.Close()
                    Catch exstream As Exception

                    End Try
                    tFileStream.Dispose()
                End If
            End Try
        Catch ex As Exception
            picPhoto.BackgroundImage = My.Resources.NoImage

            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Fills lbPicTitle and lbPicInfo from tExtInfo. A narrow label (under 300 pixels) gets one
    ''' item per line, and a wider one gets items joined by " | ". An exception, for example a
    ''' Nothing string, leaves the labels partly filled.
    ''' </summary>
    Friend Sub SetPicInfo(ByVal tExtInfo As EXIF_Helper.clsExtendedInfo)
        Try
            Dim bVerticalPhoto As Boolean = lbPicInfo.Width < 300

            lbPicInfo.Text = ""
            lbPicTitle.Text = ""

            If bVerticalPhoto Then
                If tExtInfo.Author.Length > 0 Then lbPicInfo.Text = "Author: " & tExtInfo.Author & vbCrLf & vbCrLf

                If tExtInfo.Camera.Length > 0 Then lbPicInfo.Text &= "Camera:" & vbCrLf & tExtInfo.Camera & vbCrLf & vbCrLf
                ' The lens line depends on Camera and not on Lens, so a lens is shown only
                ' together with a camera.
                If tExtInfo.Camera.Length > 0 Then lbPicInfo.Text &= "Lens:" & vbCrLf & tExtInfo.Lens & vbCrLf & vbCrLf


                ' The date line is always written in this layout, with an empty value unless the
                ' year is above 1766.
                lbPicInfo.Text &= "Date Taken: " & IIf(tExtInfo.TakenDate.Year > 1766, tExtInfo.TakenDate.ToShortDateString, "").ToString & vbCrLf
                lbPicInfo.Text &= "Dimensions: " & tExtInfo.ImageWidth.ToString & " x " & tExtInfo.ImageHeight.ToString & vbCrLf


                If tExtInfo.ShutterSpeed.Length > 0 Then lbPicInfo.Text &= "Shutter Speed: " & tExtInfo.ShutterSpeed & vbCrLf
                If tExtInfo.Aperture.Length > 0 Then lbPicInfo.Text &= "Aperture: " & tExtInfo.Aperture & vbCrLf
                If tExtInfo.ISO.Length > 0 Then lbPicInfo.Text &= "ISO: " & tExtInfo.ISO & vbCrLf & vbCrLf & vbCrLf


                ' The quality figure appears only in the narrow layout.
                lbPicInfo.Text &= "LU Table Quality: " & tExtInfo.ImageQuality.ToString & "%"

                lbPicTitle.Text = tExtInfo.Title
            Else

                lbPicTitle.Text = tExtInfo.Title


                ' In the wide layout a non-empty camera gives "Camera/Lens: C/L" followed by a
                ' line break. The date, dimensions and exposure items follow on the next line,
                ' each ending in " | " except ISO.
                If tExtInfo.Author.Length > 0 Then lbPicInfo.Text = "Author: " & tExtInfo.Author & " | "

                If tExtInfo.Camera.Length > 0 Then lbPicInfo.Text &= "Camera/Lens: " & tExtInfo.Camera & "/" & tExtInfo.Lens & vbCrLf


                If tExtInfo.TakenDate.Year > 1766 Then lbPicInfo.Text &= "Date Taken: " & tExtInfo.TakenDate.ToShortDateString & " | "


                ' Dimensions are left out when both are zero. The narrow layout, by contrast,
                ' always prints them.
                If tExtInfo.ImageWidth + tExtInfo.ImageHeight > 0 Then lbPicInfo.Text &= "Dimensions: " & tExtInfo.ImageWidth.ToString & " x " & tExtInfo.ImageHeight.ToString & " | "


                If tExtInfo.ShutterSpeed.Length > 0 Then lbPicInfo.Text &= "Shutter Speed: " & tExtInfo.ShutterSpeed & " | "
                If tExtInfo.Aperture.Length > 0 Then lbPicInfo.Text &= "Aperture: " & tExtInfo.Aperture & " | "
                If tExtInfo.ISO.Length > 0 Then lbPicInfo.Text &= "ISO: " & tExtInfo.ISO

            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
