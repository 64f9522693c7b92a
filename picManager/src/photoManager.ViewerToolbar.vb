' Paints the source-file tree by hand, lays out the photo panel for portrait or landscape
' pictures, and runs the toolbar's picture-box buttons: full screen, grid view, slideshow, map
' location, defaults, include-subfolders, refresh search and rotate left. Each button swaps its
' image on MouseEnter, MouseDown and MouseLeave to show hover and pressed states, and its Click
' handler does the work. The handlers share form-level flags. bSuspendDraw, set by BeforeCheck and
' BeforeExpand, makes DrawNode paint nothing. bRunningFolderSearch and bRunningFileSearch,
' together with CancelSearch and StartNewSearch, let a running search be stopped and restarted.
' sCurrentSearchHash is compared with the options' CompareHash to tell whether the search settings
' changed. Most handlers swallow their exceptions.
Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region "Form Level Vars"
#End Region

#Region "Controls"
#End Region

    ''' <summary>
    ''' Handles the DrawNode event of the trvSourceFiles control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="DrawTreeNodeEventArgs"/> instance containing the event data.</param>
    Private Sub trvSourceFiles_DrawNode(sender As Object, e As System.Windows.Forms.DrawTreeNodeEventArgs) Handles trvSourceFiles.DrawNode
        ' The node is painted only while bSuspendDraw is False. Otherwise the handler draws
        ' nothing and leaves DrawDefault unset. Any exception on either path falls to the Catch,
        ' which hands the node back to default drawing.
        Try
            If bSuspendDraw = False Then
                ' NodeBounds supplies the rectangle used only to place the node text, which is
                ' drawn 7 px right of its left edge and 1 px below its top.
                Dim nodeBound As Rectangle = NodeBounds(e.Node)
                Dim tagNode As clsTrvTag = CType(e.Node.Tag, clsTrvTag)
                ' State is a flag set, so the Selected bit is tested with a bitwise And rather
                ' than an equality check.
                If (e.State And TreeNodeStates.Selected) <> 0 Then
                    Dim HighColor As Color = Color.FromArgb(255, 153, 175, 176)
                    Dim LowColor As Color = Color.FromArgb(255, 104, 135, 146)
                    ' The gradient rectangle extends 2 px above and 2 px below the row, but only
                    ' e.Bounds is filled. The visible band is therefore the middle part of the
                    ' blend between the two colours, not its exact end colours.
                    Dim rect As New Rectangle(e.Bounds.X, e.Bounds.Y - 2, e.Bounds.Width, e.Bounds.Height + 4)
                    Dim selectedBrush As Brush = New Drawing2D.LinearGradientBrush(rect, HighColor, LowColor, Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(selectedBrush, e.Bounds)
                    ' The gradient brush is created on every paint, so it is disposed right away
                    ' to release its GDI handle.
                    selectedBrush.Dispose()
                    ' Both offsets grow 16 px per tree level. The expander or photo icon starts at
                    ' 16 × level, and the check box sits 16 px after it. For example, a node at
                    ' level 2 gets its icon at x = 32 and its check box at x = 48.
                    Dim NodechkBoxStart As Integer = 16 + (16 * e.Node.Level)
                    Dim iIconStart As Integer = 0 + (16 * e.Node.Level)
                    ' A node with no tag is treated as a folder here. It still reaches
                    ' tagNode.NodeState below, which throws, and that sends it to default drawing.
                    If IsNothing(e.Node.Tag) OrElse CType(e.Node.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then
                        'it's a Folder
                        If e.Node.Nodes.Count <> 0 Then 'node has Children 
                            ' Only folders that have children get an expander. It shows a minus
                            ' when the node is expanded and a plus when it is collapsed, and the
                            ' glyph sits 1 px lower than a photo icon.
                            If e.Node.IsExpanded Then
                                'draw a minus
                                e.Graphics.DrawImage(My.Resources.trvMinus, New Rectangle(iIconStart, e.Bounds.Y + 1, 16, 16))
                            Else
                                'draw a plus
                                e.Graphics.DrawImage(My.Resources.trvPlus, New Rectangle(iIconStart, e.Bounds.Y + 1, 16, 16))
                            End If
                        End If
                    Else
                        'it's a PHOTO node
                        e.Graphics.DrawImage(My.Resources.trvPicSelect, New Rectangle(iIconStart, e.Bounds.Y, 16, 16))
                    End If
                    'draw active chek box
                    Select Case tagNode.NodeState
                        ' NodeState chooses one of three check-box images. Any other value leaves
                        ' the check-box slot empty.
                        Case clsTrvTag.STATE_CHECKED
                            e.Graphics.DrawImage(My.Resources.che18_60_Checked, New Rectangle(NodechkBoxStart, e.Bounds.Y + 1, 16, 16))
                        Case clsTrvTag.STATE_UNCHECKED
                            e.Graphics.DrawImage(My.Resources.chkBox18UnCheck, New Rectangle(NodechkBoxStart, e.Bounds.Y + 1, 16, 16))
                        Case clsTrvTag.STATE_INTERMEDIATE
                            e.Graphics.DrawImage(My.Resources.chkBox18NotSure, New Rectangle(NodechkBoxStart, e.Bounds.Y + 1, 16, 16))
                    End Select

                    ' An 8 pt font in tagFont's family is created for each selected node and
                    ' disposed after the text is drawn, so the selected row does not use the
                    ' tree's own font.
                    Dim fnt As Font = New Font(tagFont.Name, 8, FontStyle.Regular)
                    e.Graphics.DrawString(e.Node.Text, fnt, Brushes.PaleTurquoise, nodeBound.Left + 7, nodeBound.Top + 1)
                    fnt.Dispose()

                Else
                    ' The unselected path repeats the selected layout on a white background. It
                    ' reads tagNode.NodeType directly, so a node without a tag throws and is drawn
                    ' by default. Files are written in teal and folders in light slate grey, both
                    ' in the tree's font.
                    e.Graphics.FillRectangle(Brushes.White, e.Bounds)
                    Dim NodechkBoxStart As Integer = 16 + (16 * e.Node.Level)
                    Dim iIconStart As Integer = 0 + (16 * e.Node.Level)
                    If tagNode.NodeType <> clsTrvTag.TYPE_FILE Then
                        If e.Node.Nodes.Count <> 0 Then 'node has Children 
                            If e.Node.IsExpanded Then
                                'draw a minus
                                e.Graphics.DrawImage(My.Resources.trvMinus, New Rectangle(iIconStart, e.Bounds.Y + 1, 16, 16))
                            Else
                                'draw a plus
                                e.Graphics.DrawImage(My.Resources.trvPlus, New Rectangle(iIconStart, e.Bounds.Y + 1, 16, 16))
                            End If
                        End If
                    Else
                        'it's a PHOTO node
                        e.Graphics.DrawImage(My.Resources.trvPicNoSelect, New Rectangle(iIconStart, e.Bounds.Y, 16, 16))
                    End If
                    Select Case tagNode.NodeState
                        Case clsTrvTag.STATE_CHECKED
                            e.Graphics.DrawImage(My.Resources.che18_60_Checked, New Rectangle(NodechkBoxStart, e.Bounds.Y + 1, 16, 16))
                        Case clsTrvTag.STATE_UNCHECKED
                            e.Graphics.DrawImage(My.Resources.chkBox18UnCheck, New Rectangle(NodechkBoxStart, e.Bounds.Y + 1, 16, 16))
                        Case clsTrvTag.STATE_INTERMEDIATE
                            e.Graphics.DrawImage(My.Resources.chkBox18NotSure, New Rectangle(NodechkBoxStart, e.Bounds.Y + 1, 16, 16))
                    End Select
                    If tagNode.NodeType = clsTrvTag.TYPE_FILE Then
                        e.Graphics.DrawString(e.Node.Text, e.Node.TreeView.Font, Brushes.Teal, nodeBound.Left + 7, nodeBound.Top + 1)
                    Else
                        e.Graphics.DrawString(e.Node.Text, e.Node.TreeView.Font, Brushes.LightSlateGray, nodeBound.Left + 7, nodeBound.Top + 1)
                    End If
                End If
            End If

        Catch Ex As Exception
            ' Falling back to the control's own drawing keeps a node visible when custom painting
            ' fails.
            e.DrawDefault = True
        End Try
    End Sub

    ''' <summary>
    ''' Selects the node under the pointer when the click lands anywhere across the full width of
    ''' its row. The hit rectangle spans from x = 0 to the tree's width at the node's Y and height,
    ''' so clicks on the owner-drawn icon or check box, left of the text, still select it.
    ''' </summary>
    Private Sub trvSourceFiles_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles trvSourceFiles.MouseDown
        Dim oNode As TreeNode
        oNode = trvSourceFiles.GetNodeAt(e.X, e.Y)

        ' GetNodeAt returns Nothing for clicks below the last node, and those clicks are ignored.
        If IsNothing(oNode) Then
            Exit Sub
        End If
        Dim bounds As New Rectangle(0, oNode.Bounds.Y, oNode.TreeView.Width, oNode.Bounds.Height)
        If bounds.Contains(e.X, e.Y) Then
            trvSourceFiles.SelectedNode = oNode
        End If
    End Sub
    ''' <summary>
    ''' picPhoto's width serves as the marker for the current layout: 187 means portrait and 354
    ''' means landscape. A call with the orientation already in place only clears the labels.
    ''' Controls are hidden and Application.DoEvents lets pending messages run before the sizes
    ''' change, and the controls are shown again once everything is placed.
    ''' </summary>
    Private Sub SetupPicPanel(isPortrait As Boolean)
        Try
            ' Both labels are emptied on every call, even when the layout stays the same, so the
            ' caller must fill them afterwards.
            lbPicInfo.Text = ""
            lbPicTitle.Text = ""
            If isPortrait Then
                'Set up For Portrait Photo
                If picPhoto.Width <> 187 Then
                    lbPicInfo.Visible = False
                    lbPicTitle.Visible = False
                    panPhotoArea.Visible = False
                    Application.DoEvents()
                    picPhoto.Width = 187
                    picPhoto.Height = 288
                    panPhotoArea.BackgroundImage = My.Resources.picPanel_P
                    ' In portrait mode the tool strip sits just right of the 187 px photo. The
                    ' info label goes right of the tool strip, and the title label goes beneath it
                    ' at Top 260.
                    panImageToolsVertical.Left = 202
                    panImageToolsVertical.Top = 0
                    panImageToolsVertical.BackgroundImage = My.Resources.toolsPortrait
                    panPhotoArea.Visible = True
                    'info Panel
                    lbPicInfo.Top = 4
                    lbPicInfo.Left = 246
                    lbPicInfo.Width = 165
                    lbPicInfo.Height = 253
                    ' title panel
                    lbPicTitle.Top = 260
                    lbPicTitle.Left = 202
                    lbPicTitle.Width = 180
                    lbPicTitle.Height = 32
                    lbPicInfo.Visible = True
                    lbPicTitle.Visible = True
                    panPhotoArea.Visible = True
                End If
            Else
                'Set up For Landscape Photo
                If picPhoto.Width <> 354 Then
                    lbPicInfo.Visible = False
                    lbPicTitle.Visible = False
                    panPhotoArea.Visible = False
                    Application.DoEvents()
                    picPhoto.Width = 354
                    picPhoto.Height = 220
                    panPhotoArea.BackgroundImage = My.Resources.picPanel_L

                    ' In landscape mode the tool strip moves to Left 370 and loses its background
                    ' image. Its Top is not reset here. Title and info labels are stacked under
                    ' the photo at Top 238 and Top 260.
                    panImageToolsVertical.Left = 370
                    panImageToolsVertical.BackgroundImage = Nothing
                    'info Panel
                    lbPicInfo.Top = 260
                    lbPicInfo.Left = 1
                    lbPicInfo.Width = 372
                    lbPicInfo.Height = 30
                    ' title panel
                    lbPicTitle.Top = 238
                    lbPicTitle.Left = 1
                    lbPicTitle.Width = 366
                    lbPicTitle.Height = 15
                    lbPicInfo.Visible = True
                    lbPicTitle.Visible = True
                    panPhotoArea.Visible = True
                End If
            End If
            Application.DoEvents()

        Catch ex As Exception
            ' After a layout failure the photo area is shown again so it does not stay hidden from
            ' the hide-then-resize step.
            panPhotoArea.Visible = True
        End Try
    End Sub

    Private Sub trvSourceFiles_BeforeCheck(sender As Object, e As TreeViewCancelEventArgs) Handles trvSourceFiles.BeforeCheck
        Try
            ' Setting bSuspendDraw before a check change makes DrawNode skip painting while this
            ' flag stays True.
            bSuspendDraw = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub trvSourceFiles_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles trvSourceFiles.BeforeExpand
        Try
            ' The same suspension is applied before a node expands. If the assignment fails, the
            ' flag is cleared so painting is not left switched off.
            bSuspendDraw = True
        Catch ex As Exception
            bSuspendDraw = False
        End Try
    End Sub

    Private Sub picCancel_Click(sender As Object, e As EventArgs) Handles picCancel.Click
        Try
            ' A click only records a request in CancelSearch, and only while a search is running.
            ' Nothing is stopped directly here.
            If bRunningFolderSearch OrElse bRunningFileSearch Then
                CancelSearch = True
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub picFullScreen_Click(sender As Object, e As EventArgs) Handles picFullScreen.Click
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) Then
                ' The node's Name is used as the file's path, here and in the rotate handler.
                ' Folders are ignored, and the button image is restored to its normal state after
                ' the viewer closes.
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    ShowFullScreen(trvSourceFiles.SelectedNode.Name, True)
                End If
            End If
            picFullScreen.Image = My.Resources.bntFullScreen30
        Catch ex As Exception

        End Try

    End Sub
    Friend Sub ShowFullScreen(ByVal sPath As String, Optional ByVal bUsePicPhoto As Boolean = True)
        Try
            ' An empty path or a missing file does nothing. A Nothing path throws on .Length, and
            ' the empty Catch swallows it.
            If sPath.Length > 0 AndAlso IO.File.Exists(sPath) Then
                Dim scr As Screen = Screen.FromControl(Me)
                Dim fs As New fFullScreen
                ' The viewer is placed at the top-left of the working area of the screen that
                ' holds this form, with opacity 0.005 when it loads.
                fs.Location = scr.WorkingArea.Location
                fs.Opacity = 0.005
                ' When asked, and when a picture is already showing, the viewer gets a clone of
                ' the displayed image so it owns a separate Bitmap. Otherwise it loads the picture
                ' from the path.
                If bUsePicPhoto AndAlso Not IsNothing(picPhoto.Image) Then
                    fs.LoadPic(CType(picPhoto.Image.Clone, Bitmap))
                Else
                    fs.LoadPic(sPath)
                End If
                ' ShowDialog blocks until the viewer closes, and the viewer is disposed right
                ' after that.
                fs.ShowDialog()
                fs.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFullScreen_MouseDown(sender As Object, e As MouseEventArgs) Handles picFullScreen.MouseDown
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    ' Pressed, hover and normal images are swapped only while a file node is
                    ' selected. With a folder or no selection the button keeps its current image.
                    picFullScreen.Image = My.Resources.bntFullScreen30MClick
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFullScreen_MouseEnter(sender As Object, e As EventArgs) Handles picFullScreen.MouseEnter
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    picFullScreen.Image = My.Resources.bntFullScreen30MOver
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFullScreen_MouseLeave(sender As Object, e As EventArgs) Handles picFullScreen.MouseLeave
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    picFullScreen.Image = My.Resources.bntFullScreen30
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picGridView_Click(sender As Object, e As EventArgs) Handles picGridView.Click
        Try
            'clear Photo Stuff
            Dim bpicVis As Boolean
            ' The grid opens only when fGrid exists and is not being loaded. Before it opens, the
            ' tree selection, the shown photo and the grid's selection are all cleared.
            If Not IsNothing(fGrid) AndAlso bLoadingGrid = False Then
                Me.Cursor = Cursors.WaitCursor
                sbarWait.Visible = True
                sbarStats.Text = "Loading Grid View - Please Wait ..."
                trvSourceFiles.SelectedNode = Nothing
                ClearPhoto()
                fGrid.lstPicList.SelectedItems.Clear()
                If Not IsNothing(trvSourceFiles.SelectedNode) Then
                    trvSourceFiles.SelectedNode = Nothing
                End If
                picGridView.Image = My.Resources.btnGrid30MOver
                ' The grid is placed half its own width left of this form, clamped at the screen
                ' edge, and 288 px below this form's top. For example, Left 300 and width 800 give
                ' 300 − 400 = −100, which is clamped to 0.
                fGrid.Left = Me.Left - (fGrid.Width \ 2)
                If fGrid.Left < 0 Then fGrid.Left = 0
                fGrid.Top = Me.Top + 288
                ' The grid's show-photo check box mirrors ShowBorwsedPhoto, both in its bShowImage
                ' flag and in its check-box image.
                bpicVis = ConfigOptions.ShowBorwsedPhoto
                If bpicVis Then
                    fGrid.bShowImage = True
                    fGrid.picShowPhoto.Image = My.Resources.che18_60_Checked
                Else
                    fGrid.bShowImage = False
                    fGrid.picShowPhoto.Image = My.Resources.chkBox18UnCheck
                End If
                ' bSuspendCheckSynch is set just before the modal grid opens.
                fGrid.bSuspendCheckSynch = True
                fGrid.ShowDialog()
                ' ShowDialog is modal, so the cursor and status bar are reset only after the grid
                ' closes. The Catch resets them too and shows the error message.
                Me.Cursor = Cursors.Default
                sbarWait.Visible = False
                sbarStats.Text = "Ready"
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            sbarWait.Visible = False
            sbarStats.Text = "Ready"
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picGridView_MouseDown(sender As Object, e As MouseEventArgs) Handles picGridView.MouseDown
        If Not IsNothing(fGrid) AndAlso bLoadingGrid = False Then
            picGridView.Image = My.Resources.btnGrid30MClick
        End If
    End Sub

    Private Sub picGridView_MouseEnter(sender As Object, e As EventArgs) Handles picGridView.MouseEnter
        If Not IsNothing(fGrid) AndAlso bLoadingGrid = False Then
            ' While the grid is loading, the button keeps its image and bUpdateGLTTip is raised
            ' instead. MouseLeave always clears that flag.
            picGridView.Image = My.Resources.btnGrid30MOver
        ElseIf bLoadingGrid Then
            'tool tip label text should reflect this
            bUpdateGLTTip = True
        End If
    End Sub

    Private Sub picGridView_MouseLeave(sender As Object, e As EventArgs) Handles picGridView.MouseLeave
        If Not IsNothing(fGrid) AndAlso bLoadingGrid = False Then
            picGridView.Image = My.Resources.btnGrid30
        End If
        bUpdateGLTTip = False
    End Sub

    Private Sub picSlideshow_Click(sender As Object, e As EventArgs) Handles picSlideshow.Click
    End Sub

    Private Sub picSlideshow_MouseDown(sender As Object, e As MouseEventArgs) Handles picSlideshow.MouseDown
        ' The slideshow button changes its image on pointer events but has no action on click.
        picSlideshow.Image = My.Resources.btnSlideshow30MClick
    End Sub

    Private Sub picSlideshow_MouseEnter(sender As Object, e As EventArgs) Handles picSlideshow.MouseEnter
        picSlideshow.Image = My.Resources.btnSlideshow30MOver
    End Sub

    Private Sub picSlideshow_MouseLeave(sender As Object, e As EventArgs) Handles picSlideshow.MouseLeave
        picSlideshow.Image = My.Resources.btnSlideshow30
    End Sub

    Private Sub picGeoLocation_Click(sender As Object, e As EventArgs) Handles picGeoLocation.Click
        Try
            ' The clicked box's Tag holds the location text, which is appended to a Google Maps
            ' query URL and opened through commLib.ShellOpen. An empty or missing Tag only shows
            ' the no-data image.
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Tag) AndAlso pic.Tag.ToString.Length > 0 Then
                picGeoLocation.Image = My.Resources.brnGeoHasData30MOver
                Dim sURL As String = "https://maps.google.com/maps?q=" & pic.Tag.ToString()
                commLib.ShellOpen(sURL)
            Else
                picGeoLocation.Image = My.Resources.brnGeoNoData30
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picGeoLocation_MouseDown(sender As Object, e As MouseEventArgs) Handles picGeoLocation.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Pressed, hover and normal images are chosen by whether the Tag has text, so the
            ' button always reflects whether location data exists.
            If Not IsNothing(pic.Tag) AndAlso pic.Tag.ToString.Length > 0 Then
                picGeoLocation.Image = My.Resources.brnGeoHasData30MClick
            Else
                picGeoLocation.Image = My.Resources.brnGeoNoData30
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picGeoLocation_MouseEnter(sender As Object, e As EventArgs) Handles picGeoLocation.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Tag) AndAlso pic.Tag.ToString.Length > 0 Then
                picGeoLocation.Image = My.Resources.brnGeoHasData30MOver
            Else
                picGeoLocation.Image = My.Resources.brnGeoNoData30
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGeoLocation_MouseLeave(sender As Object, e As EventArgs) Handles picGeoLocation.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Tag) AndAlso pic.Tag.ToString.Length > 0 Then
                picGeoLocation.Image = My.Resources.brnGeoHasData30
            Else
                picGeoLocation.Image = My.Resources.brnGeoNoData30
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picDefaults_Click(sender As Object, e As EventArgs) Handles picDefaults.Click
        Try
            picDefaults.Image = My.Resources.btnDefaults30MOver
            ' The defaults dialog edits a clone of DefaultOptions, so a cancelled dialog leaves
            ' the in-memory object untouched. On OK, only the settings file at sDefaultsPath is
            ' written here.
            Dim df As New fDefaults
            df.oDefaults = DefaultOptions.Clone
            ' The dialog's bottom edge lines up with this form's bottom. It is shifted left by
            ' half its width when there is room, and otherwise placed at 0. For example, Left 500
            ' with width 600 gives 500 > 300, so Left becomes 200.
            df.Top = Me.Top + Me.Height - df.Height
            If Me.Left > df.Width \ 2 Then
                df.Left = Me.Left - (df.Width \ 2)
            Else
                df.Left = 0
            End If
            ' The main form is hidden while the dialog is open. It is shown again on both the
            ' normal path and the error path.
            Me.Hide()
            If df.ShowDialog() = Windows.Forms.DialogResult.OK Then
                clsConfigOptions.SerializeOptions(df.oDefaults, Me.sDefaultsPath)
            End If
            df.Dispose()
            Me.Show()
        Catch ex As Exception
            Me.Show()

        End Try
    End Sub

    Private Sub picDefaults_MouseDown(sender As Object, e As MouseEventArgs) Handles picDefaults.MouseDown
        picDefaults.Image = My.Resources.btnDefaultsMClick
    End Sub

    Private Sub picDefaults_MouseEnter(sender As Object, e As EventArgs) Handles picDefaults.MouseEnter
        picDefaults.Image = My.Resources.btnDefaults30MOver
    End Sub

    Private Sub picDefaults_MouseLeave(sender As Object, e As EventArgs) Handles picDefaults.MouseLeave
        picDefaults.Image = My.Resources.btnDefaults30
    End Sub
    Private Sub lbSubFoldersInclude_Click(sender As Object, e As EventArgs) Handles lbSubFoldersInclude.Click, picSubFoldersCheck.Click
        'Toggle value
        Try
            ' The label and the check box share this handler, so clicking either one flips
            ' IncludeSubFolders and updates the check-box image.
            ConfigOptions.FileSearchOptions.IncludeSubFolders = Not ConfigOptions.FileSearchOptions.IncludeSubFolders
            Select Case ConfigOptions.FileSearchOptions.IncludeSubFolders
                Case True
                    picSubFoldersCheck.Image = My.Resources.che18_60_Checked
                Case Else
                    picSubFoldersCheck.Image = My.Resources.chkBox18UnCheck
            End Select
            ' A search starts only if the settings hash differs from the last search. A running
            ' search is flagged to cancel and restart rather than being replaced directly.
            If Not SearchChanged() Then Return
            If bRunningFileSearch Or bRunningFolderSearch Then
                CancelSearch = True
                StartNewSearch = True
            Else
                StartFolderSearch()
            End If
        Catch ex As Exception

        End Try


    End Sub


    Private Sub picRefreshSearch_Click(sender As Object, e As EventArgs) Handles picRefreshSearch.Click
        picRefreshSearch.Image = My.Resources.btnRefreshGrey30MOver
        ' If a search not running then do search
        If bRunningFileSearch OrElse bRunningFolderSearch Then
            ' While a search runs, Refresh restarts it only if the settings changed. When no
            ' search is running, it always starts a new folder search, even if nothing changed.
            If sCurrentSearchHash <> ConfigOptions.FileSearchOptions.CompareHash Then
                'search running cancel search and then start search again
                CancelSearch = True
                StartNewSearch = True
            End If
        Else
            StartFolderSearch()
        End If
    End Sub

    Private Sub picRefreshSearch_MouseDown(sender As Object, e As MouseEventArgs) Handles picRefreshSearch.MouseDown
        picRefreshSearch.Image = My.Resources.btnRefreshGrey30MClick
    End Sub

    Private Sub picRefreshSearch_MouseEnter(sender As Object, e As EventArgs) Handles picRefreshSearch.MouseEnter
        picRefreshSearch.Image = My.Resources.btnRefreshGrey30MOver
    End Sub

    Private Sub picRefreshSearch_MouseLeave(sender As Object, e As EventArgs) Handles picRefreshSearch.MouseLeave
        picRefreshSearch.Image = My.Resources.btnRefreshGrey30
    End Sub

    Private Function SearchChanged() As Boolean
        Try
            ' An empty sCurrentSearchHash means no search has run yet, so any settings count as
            ' changed. Any exception, such as a Nothing hash, returns False, and the caller then
            ' skips starting a search.
            If sCurrentSearchHash.Length = 0 Then Return True
            Return sCurrentSearchHash <> ConfigOptions.FileSearchOptions.CompareHash
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub picRotateLeft_Click(sender As Object, e As EventArgs) Handles picRotateLeft.Click
        'Rotate the Image Left 90 degrees
        Try
            ' Rotation is allowed only while browsed photos are shown and a file node with a tag
            ' is selected. The node's Name is passed as the file path.
            If ConfigOptions.ShowBorwsedPhoto AndAlso Not IsNothing(trvSourceFiles.SelectedNode) _
                                AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) _
                                AndAlso CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                pic.Image = My.Resources.bntRotateLeft30
                Dim sFilePath As String = trvSourceFiles.SelectedNode.Name
                ' Rotating 270° clockwise is the same as turning the picture 90° left.
                Rotate270AndSynch(sFilePath)
            End If

        Catch ex As Exception

        End Try

    End Sub
End Class
