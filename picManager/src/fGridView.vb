' Shows photo files as an owner-drawn grid whose rows are matched by name to nodes of
' photoManager's trvSourceFiles tree, and lets the user check rows, sort columns and edit each
' file's EXIF taken date, title and author. Rows are keyed by the lower-cased full path and are
' added or refreshed by UpdateItem_Local, which other threads reach through the delegate handed
' out by GetUpdateCallBack and marshalled by UpdateItem_Remote. Check state flows both ways:
' SynchChecked copies the tree's checked list into the grid while bSuspendCheckSynch mutes
' ItemChecked, and ItemChecked pushes each later change back to the matching tree node. Selection
' drives photoManager's tree selection, the info labels and the geo button, and the toolbar
' picture boxes act on the single selected file and then reload it through photoManager. The form
' is clipped to a shape with rounded top corners and is moved by dragging lbDragBar.
#Region "Using Statments"
Imports EXIF_Helper
Imports System.Drawing.Drawing2D
#End Region
Public Class fGridView

#Region "Global Declarations"
    ''' <summary>
    ''' Signature shared by the in-thread and marshalled update paths: it takes one file's basic
    ''' EXIF info and returns an integer that is either a row count or -1.
    ''' </summary>
    Delegate Function _UpdateItem(oBInfo As EXIF_Helper.exifBasicInfo) As Integer
    ''' <summary>
    ''' Holds the delegate most recently built by GetUpdateCallBack, so the instance handed to a
    ''' caller also stays referenced by this form.
    ''' </summary>
    Dim UpdateItem As _UpdateItem

    ''' <summary>
    ''' Number of leading characters cut from each file's directory when the folder column is
    ''' filled. If it is larger than a directory's length, Substring throws and that file's row is
    ''' not added.
    ''' </summary>
    Friend iRootLength As Integer = 0
    ''' <summary>
    ''' Mirrors photoManager.ConfigOptions.ShowBorwsedPhoto. It is toggled by picShowPhoto_Click and
    ''' read by SelectedIndexChanged to decide whether a selection should drive the tree and the
    ''' preview.
    ''' </summary>
    Friend bShowImage As Boolean = False
    ''' <summary>
    ''' While True, lstPicList_ItemChecked does not push check changes to the tree, so SynchChecked
    ''' can rewrite every check without echoing each one back.
    ''' </summary>
    Friend bSuspendCheckSynch As Boolean = False

    ''' <summary>
    ''' Top and bottom colours of the vertical gradient painted behind selected rows in
    ''' lstPicList_DrawSubItem.
    ''' </summary>
    Dim oLstSelectStartColor As System.Drawing.Color = Color.LightSlateGray
    Dim oLstSelectEndColor As System.Drawing.Color = Color.DarkSlateGray
    ''' <summary>
    ''' Gradient brush of the most recently drawn selected cell. DrawSubItem disposes it before
    ''' creating the next one, so at most one such brush exists at a time.
    ''' </summary>
    Dim tSTBrush As Brush
    ''' <summary>
    ''' Header font and text brush used by lstPicList_DrawColumnHeader.
    ''' </summary>
    Dim fntColHeader As New Font("Segoe UI Semibold", 8.25!, FontStyle.Regular), _
        brColHeadBrush As Brush = Brushes.Teal
    Dim fntLItem As New Font("Segoe UI", 8.25!, FontStyle.Regular)

    ''' <summary>
    ''' Stays False until the first header click. DrawColumnHeader draws sort arrows only while it
    ''' is True.
    ''' </summary>
    Dim bAllowSort As Boolean = False
    ''' <summary>
    ''' Header last sorted on and its direction. DrawColumnHeader finds the header to decorate by
    ''' comparing header text with this column's text.
    ''' </summary>
    Dim clmnItemSortColumn As ColumnHeader, iItemSortOrder As SortOrder
    Dim clmnOrderSortColumn As ColumnHeader, iOrderSortOrder As SortOrder

    ''' <summary>
    ''' Drag state for lbDragBar: pntMStart is the cursor position in screen coordinates at
    ''' mouse-down, and pntFStart is the form location at that same moment.
    ''' </summary>
    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' lbDragBar's mouse-down is wired here rather than with Handles. The move and up handlers
        ' use Handles, so without this line bDrag would never become True.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#End Region

#Region "Update Item Dlgt"
    ''' <summary>
    ''' Entry point for callers on any thread. Off the UI thread, Invoke runs UpdateItem_Local on
    ''' the thread that owns the form and blocks until it returns, passing the row count back. On
    ''' the UI thread the call is direct. Any exception, including Invoke failing because the form
    ''' has no handle or is disposed, returns -1 instead of a count.
    ''' </summary>
    Friend Function UpdateItem_Remote(ByVal oBInfo As exifBasicInfo) As Integer
        Try
            If Me.InvokeRequired Then
                Dim OnDlg As New _UpdateItem(AddressOf UpdateItem_Local)
                Return Me.Invoke(OnDlg, New Object() {oBInfo})
            Else
                Return UpdateItem_Local(oBInfo)
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Adds a row for a file or refreshes its existing row, keyed by the lower-cased full path, and
    ''' returns the list's item count. Sub-item 0 stays empty for the drawn check box; 1 holds the
    ''' file name, 2 the folder relative to the root, 3 the orientation word, 4 the taken date, 5
    ''' the file date and 6 the author. The context menu handlers rely on column 3 holding exactly
    ''' Portrait, Landscape or Mismatch.
    ''' </summary>
    Private Function UpdateItem_Local(ByVal oBInfo As exifBasicInfo) As Integer

        Dim lstItm As ListViewItem

        Try
            ' For an existing row, only the orientation, the two dates and the author are
            ' rewritten. The name and folder columns keep the values set when the row was first
            ' added.
            If lstPicList.Items.ContainsKey(oBInfo.FullPath.ToLower) Then
                lstItm = lstPicList.Items(oBInfo.FullPath.ToLower)

                ' Orientation rule: EXIF orientation 1 with physical orientation 2 gives Portrait,
                ' EXIF orientation 1 with any other physical value gives Landscape, and any EXIF
                ' value other than 1 gives Mismatch. For example, ExifOrientation 6 shows Mismatch
                ' whatever the physical value.
                Select Case oBInfo.ExifOrientation
                    Case 1
                        If oBInfo.PhysicalOrientation = 2 Then
                            lstItm.SubItems(3).Text = "Portrait"
                        Else
                            lstItm.SubItems(3).Text = "Landscape"
                        End If
                    Case Else
                        lstItm.SubItems(3).Text = "Mismatch"
                End Select
                ' A taken date in year 1700 or earlier, such as a default DateTime whose year is
                ' 1, counts as absent. On refresh that leaves the cell's previous text as it was
                ' rather than blanking it.
                If oBInfo.TakenDate.Year > 1700 Then
                    lstItm.SubItems(4).Text = oBInfo.TakenDate.ToString
                End If
                ' A file date needs a year above 1900. As with the taken date, a date that fails
                ' the check keeps the old cell text on refresh.
                If oBInfo.FileDate.Year > 1900 Then
                    lstItm.SubItems(5).Text = oBInfo.FileDate.ToString
                End If
                lstItm.SubItems(6).Text = oBInfo.Author
            Else
                ' For a new row, Name is set to the lower-cased path so that ContainsKey and the
                ' tree lookups by Name find it. Sub-items are appended in column order, so an
                ' empty string is still added for a missing date to keep the later columns
                ' aligned.
                lstItm = New ListViewItem
                lstItm.Name = oBInfo.FullPath.ToLower
                lstItm.Text = ""
                lstItm.SubItems.Add(System.IO.Path.GetFileName(oBInfo.FullPath))
                ' Worked example: with iRootLength 9 and full path C:\Photos\2020\a.jpg, the
                ' directory C:\Photos\2020 loses its first 9 characters and the column shows
                ' ..\2020.
                lstItm.SubItems.Add(".." & System.IO.Path.GetDirectoryName(oBInfo.FullPath).Substring(iRootLength))
                Select Case oBInfo.ExifOrientation
                    Case 1
                        If oBInfo.PhysicalOrientation = 2 Then
                            lstItm.SubItems.Add("Portrait")
                        Else
                            lstItm.SubItems.Add("Landscape")
                        End If
                    Case Else
                        lstItm.SubItems.Add("Mismatch")
                End Select
                If oBInfo.TakenDate.Year > 1700 Then
                    lstItm.SubItems.Add(oBInfo.TakenDate.ToString)
                Else
                    lstItm.SubItems.Add("")
                End If
                If oBInfo.FileDate.Year > 1900 Then
                    lstItm.SubItems.Add(oBInfo.FileDate.ToString)
                Else
                    lstItm.SubItems.Add("")
                End If
                lstItm.SubItems.Add(oBInfo.Author)
                lstPicList.Items.Add(lstItm)
            End If
            ' Success and failure both return the current count, so a caller cannot tell from the
            ' result alone whether this file's row was written.
            Return lstPicList.Items.Count
        Catch ex As Exception
            Return lstPicList.Items.Count
        End Try
    End Function

    ''' <summary>
    ''' Builds a delegate bound to UpdateItem_Remote, stores it in UpdateItem and returns it, so
    ''' holders of the delegate always go through the thread-marshalling path.
    ''' </summary>
    Public Function GetUpdateCallBack() As _UpdateItem
        Try
            UpdateItem = New _UpdateItem(AddressOf UpdateItem_Remote)
            Return UpdateItem
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Form Events"
    ''' <summary>
    ''' Clips the form to a region with rounded top corners, then loads check marks from the tree.
    ''' Any failure shows the message and closes the form.
    ''' </summary>
    Private Sub fGridView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Each corner arc is drawn in a 40-pixel square, so the visible curve has a 20-pixel
            ' radius. For a 600 by 400 form the steps are: an arc in (0,0)-(40,40) from 180
            ' degrees sweeping 90; the top edge from x 20 to 560; an arc in (560,0)-(600,40) from
            ' -90 sweeping 90; the right edge from y 20 down to 400; then the bottom edge.
            ' CloseFigure adds the left edge, leaving square bottom corners.
            Dim radius = 40
            Dim rPath As New Drawing2D.GraphicsPath()
            rPath.StartFigure()
            rPath.AddArc(New Rectangle(0, 0, radius, radius), 180, 90)
            rPath.AddLine(radius \ 2, 0, Me.Width - radius, 0)
            rPath.AddArc(New Rectangle(Me.Width - radius, 0, radius, radius), -90, 90)
            rPath.AddLine(Me.Width, radius \ 2, Me.Width, Me.Height)
            rPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            rPath.CloseFigure()

            ' The path is only needed to build the region, so it is disposed straight afterwards.
            Me.Region = New Region(rPath)
            rPath.Dispose()

            SynchChecked()
        Catch ex As Exception
            MsgBox(ex.Message)
            Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites every row's check state from photoManager.getCheckedNodes: it first unchecks all
    ''' checked rows, then checks each row whose key matches a returned string. bSuspendCheckSynch
    ''' is raised around both loops so that ItemChecked neither writes these changes back to the
    ''' tree nor refreshes the labels once per row.
    ''' </summary>
    Private Sub SynchChecked()
        Try
            Me.Cursor = Cursors.WaitCursor
            bSuspendCheckSynch = True
            For Each itm As ListViewItem In lstPicList.CheckedItems
                itm.Checked = False
            Next

            Dim oCheckedNodes As List(Of String) = photoManager.getCheckedNodes
            If oCheckedNodes.Count > 0 Then
                For Each cNode As String In oCheckedNodes
                    ' A string that matches no row makes this line throw. The empty catch skips
                    ' that entry and carries on with the next one.
                    Try
                        lstPicList.Items(cNode).Checked = True
                    Catch ex As Exception

                    End Try
                Next
            End If
            bSuspendCheckSynch = False
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Status Strip Events"
    ''' <summary>
    ''' Clicking the message label clears its text, and TextChanged then hides it.
    ''' </summary>
    Private Sub sbarExMsg_Click(sender As Object, e As EventArgs) Handles sbarExMsg.Click
        Try
            sbarExMsg.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The label is visible only while it holds text, so every handler that writes ex.Message here
    ''' makes it appear until it is clicked.
    ''' </summary>
    Private Sub sbarExMsg_TextChanged(sender As Object, e As EventArgs) Handles sbarExMsg.TextChanged
        Try
            sbarExMsg.Visible = (sbarExMsg.Text.Length > 0)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Picture Box Events"
    ''' <summary>
    ''' The close box switches between three images for its pressed, hover and normal states. Only a
    ''' left-button press shows the pressed image.
    ''' </summary>
    Private Sub picClose_MouseDown(sender As Object, e As MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then picClose.Image = My.Resources.ExitSquare50_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Records the drag start in screen coordinates. The label moves with the form, so its client
    ''' coordinates would shift under the cursor during the drag, while screen coordinates stay
    ''' fixed. Only the left button starts a drag.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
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
    ''' The new form position is the starting location plus the cursor's screen offset since
    ''' mouse-down. For example, pressing at (500,300) with the form at (100,50) and then moving the
    ''' cursor to (530,280) places the form at (130,30).
    ''' </summary>
    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove

        Try
            If bDrag = True Then
                Dim pntNew As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim iX As Integer = pntNew.X - pntMStart.X
                Me.Left = pntFStart.X + iX
                Dim iY As Integer = pntNew.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iY
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Ends the drag and runs FadeIn. If that throws, the catch still clears the drag flag and
    ''' forces full opacity.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try

    End Sub

    ''' <summary>
    ''' Lowers opacity by 0.001 per pass until it reaches sngOpacity, snapping to the target once
    ''' 600 ms have passed. On a 32-bit operating system it sets full opacity and returns without
    ''' fading. The loop runs on the calling thread without yielding.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim dtNow As DateTime = Now
            Dim bIs64bits As Boolean = Environment.Is64BitOperatingSystem
            If Not bIs64bits Then Me.Opacity = 1 : Exit Sub
            While Me.Opacity > sngOpacity
                Me.Opacity -= 0.001
                If Now.Subtract(dtNow).TotalMilliseconds > 600 Then Me.Opacity = sngOpacity
            End While
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises opacity by 0.002 per pass until it reaches 0.99, jumping to 1 once 600 ms have
    ''' passed. Starting from 0.5, that is 245 passes unless the time limit is hit first.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try


            Dim dtNow As DateTime = Now
            Dim bIs64bits As Boolean = Environment.Is64BitOperatingSystem

            ' On a 32-bit operating system opacity becomes 1 here, so the loop condition below
            ' fails at once and no fade is shown.
            If Not bIs64bits Then Me.Opacity = 1
            While Me.Opacity < 0.99
                Me.Opacity += 0.002

                If Now.Subtract(dtNow).TotalMilliseconds > 600 Then Me.Opacity = 1
            End While
            ' TopMost is cleared after the fade, so a form made topmost elsewhere drops back to
            ' normal z-order once a drag ends.
            If Me.TopMost Then Me.TopMost = False
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

#End Region

#Region "List View Events"

    ''' <summary>
    ''' Sorts by the clicked column, reversing the direction on repeated clicks of the same header.
    ''' Column 0, the check-box column, never sorts. The sort state lives in clmnItemSortColumn and
    ''' iItemSortOrder, which DrawColumnHeader reads to draw the arrow.
    ''' </summary>
    Private Sub lstPicList_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstPicList.ColumnClick

        Dim sortColumn As ColumnHeader
        Try
            bAllowSort = True
            ' Get the new sorting column.
            If e.Column > 0 Then
                If bAllowSort Then
                    Me.Cursor = Cursors.WaitCursor
                    ' DoEvents lets the wait cursor appear before the sort ties up the UI thread.
                    System.Windows.Forms.Application.DoEvents()
                    Dim itClicked As ListView = sender
                    sortColumn = itClicked.Columns(e.Column)
                    ' Figure out the new sorting order.
                    If clmnItemSortColumn Is Nothing OrElse clmnItemSortColumn.Text <> sortColumn.Text Then
                        ' New column. Sort ascending.
                        clmnItemSortColumn = sortColumn
                        ' Every direction change appends a space to the header text, and a switch
                        ' back to ascending trims the text first. For example, a header "Taken"
                        ' becomes "Taken " on the first click, "Taken  " on the second click
                        ' (descending) and "Taken " again on the third.
                        iItemSortOrder = SortOrder.Ascending
                        clmnItemSortColumn.Text &= " "
                    Else
                        ' See if this is the same column.
                        If sortColumn.Equals(clmnItemSortColumn) Then
                            ' Same column. Switch the sort order.
                            If iItemSortOrder = SortOrder.Ascending Then
                                ' This branch is reached only when the clicked column is the same
                                ' object as the stored one. Two different columns with equal text
                                ' fall through to the new-column branch instead.
                                iItemSortOrder = SortOrder.Descending
                                clmnItemSortColumn.Text &= " "
                            ElseIf iItemSortOrder = SortOrder.Descending Then
                                iItemSortOrder = SortOrder.Ascending
                                clmnItemSortColumn.Text = clmnItemSortColumn.Text.Trim
                                clmnItemSortColumn.Text &= " "
                            End If
                        Else
                            ' New column. Sort ascending.
                            clmnItemSortColumn = sortColumn
                            iItemSortOrder = SortOrder.Ascending
                            clmnItemSortColumn.Text &= " "
                        End If
                    End If

                    ' Apply the new sort order.
                    If iItemSortOrder <> SortOrder.None Then
                        ' ListViewComparer receives the column index and direction. It is
                        ' installed as ListViewItemSorter so that the Sort call orders the rows
                        ' through it.
                        itClicked.ListViewItemSorter = New ListViewComparer(e.Column, iItemSortOrder)
                        ' Sort.
                        itClicked.Sort()
                    Else
                        itClicked.Sorting = SortOrder.None
                        itClicked.Sort()
                    End If

                    ' Make sure the selected item is visible.
                    If itClicked.SelectedItems.Count = 1 Then _
                        itClicked.SelectedItems(0).EnsureVisible()

                    Me.Cursor = Cursors.Default
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Sorting errors are reported in the status label rather than in a dialog.
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws each header: the default background, then the text centred both ways in the
    ''' semibold font and teal brush. A sort arrow is added to the header whose text equals the
    ''' stored sort column's text. The arrow is a square of header height minus 2 at the header's
    ''' left edge, drawn only once a sort has been requested.
    ''' </summary>
    Private Sub lstPicList_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles lstPicList.DrawColumnHeader
        Try


            Dim lstView As ListView = sender
            Dim centerFT As New Drawing.StringFormat
            centerFT.Alignment = StringAlignment.Center
            centerFT.LineAlignment = StringAlignment.Center
            e.DrawBackground()
            e.Graphics.DrawString(e.Header.Text, fntColHeader, brColHeadBrush, e.Bounds, centerFT)
            centerFT.Dispose()
            If Not IsNothing(clmnItemSortColumn) Then
                If lstView.Columns(e.ColumnIndex).Text = clmnItemSortColumn.Text Then
                    Dim rctImage As New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Height - 2, e.Bounds.Height - 2)
                    If bAllowSort Then
                        If iItemSortOrder = SortOrder.Ascending Then
                            e.Graphics.DrawImage(My.Resources.SortAscend02, rctImage)
                        ElseIf iItemSortOrder = SortOrder.Descending Then
                            e.Graphics.DrawImage(My.Resources.SortDescend01, rctImage)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws each cell. Selected rows get a fresh vertical gradient with pale turquoise text;
    ''' other rows get a white fill with dark slate gray text. Column 0 also gets a check-box image
    ''' that reflects the row's Checked state.
    ''' </summary>
    Private Sub lstPicList_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles lstPicList.DrawSubItem
        Try

            If e.Item.Selected Then
                If Not IsNothing(tSTBrush) Then tSTBrush.Dispose()
                tSTBrush = New LinearGradientBrush(e.Bounds, oLstSelectStartColor, _
                        oLstSelectEndColor, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(tSTBrush, e.Bounds)
                e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.PaleTurquoise, e.Bounds)
            Else
                e.Graphics.FillRectangle(Brushes.White, e.Bounds)
                e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.DarkSlateGray, e.Bounds)

            End If
            If e.ColumnIndex = 0 Then
                If e.Item.Checked Then
                    ' The box is (height − 2) pixels square, with its left edge at (width −
                    ' height) / 2 and its top 1 pixel below the cell top. For example, a 40 by 20
                    ' cell gets an 18-pixel box at x 10.
                    e.Graphics.DrawImage(My.Resources.chkBox18Check, _
                    New Rectangle(CInt((e.Bounds.Width - e.Bounds.Height) / 2), e.Bounds.Y + 1, e.Bounds.Height - 2, e.Bounds.Height - 2))
                Else
                    e.Graphics.DrawImage(My.Resources.chkBox18UnCheck, _
                    New Rectangle(CInt((e.Bounds.Width - e.Bounds.Height) / 2), e.Bounds.Y + 1, e.Bounds.Height - 2, e.Bounds.Height - 2))

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pushes a row's new check state to the first tree node whose name matches the row key,
    ''' searching all tree levels, and changes the node only when its state differs. Nothing is
    ''' pushed while bSuspendCheckSynch is set. If no node matches, indexing the empty result
    ''' throws, so the change stays only in the grid and the label refresh is skipped as well.
    ''' </summary>
    Private Sub lstPicList_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lstPicList.ItemChecked
        Try
            Dim oFoundNdx() As TreeNode = photoManager.trvSourceFiles.Nodes.Find(e.Item.Name, True)
            If Not bSuspendCheckSynch Then
                Select Case e.Item.Checked
                    Case True
                        If Not oFoundNdx(0).Checked Then oFoundNdx(0).Checked = True
                    Case False
                        If oFoundNdx(0).Checked Then oFoundNdx(0).Checked = False
                End Select
                SynchInfoLabels()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' With preview on and exactly one row selected, selects the matching tree node in photoManager
    ''' and copies photoManager's geo tag here. Otherwise it clears photoManager's photo and info
    ''' and empties the local geo tag. The labels are refreshed in both cases.
    ''' </summary>
    Private Sub lstPicList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPicList.SelectedIndexChanged
        Try
            If bShowImage AndAlso lstPicList.SelectedItems.Count = 1 Then
                Dim oFoundNdx() As TreeNode = photoManager.trvSourceFiles.Nodes.Find(lstPicList.SelectedItems(0).Name, True)
                photoManager.trvSourceFiles.SelectedNode = oFoundNdx(0)
                ' The tag is read only after SelectedNode has been assigned. Reading it earlier
                ' would copy whatever photoManager held before the selection change.
                If Not IsNothing(photoManager.picGeoLocation.Tag) AndAlso photoManager.picGeoLocation.Tag.ToString.Length > 0 Then
                    picGeoLocation.Tag = photoManager.picGeoLocation.Tag
                Else
                    picGeoLocation.Tag = ""
                End If
            Else
                photoManager.ClearPhoto()
                photoManager.SetPicInfo(New EXIF_Helper.clsExtendedInfo)
                picGeoLocation.Tag = ""
            End If
            SynchInfoLabels()
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Picture Box Events"

    ''' <summary>
    ''' Asks photoManager to show the single selected file full screen, then restores the button's
    ''' normal image.
    ''' </summary>
    Private Sub picFullScreen_Click(sender As Object, e As EventArgs) Handles picFullScreen.Click
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                photoManager.ShowFullScreen(lstPicList.SelectedItems(0).Name, True)
            End If

            picFullScreen.Image = My.Resources.bntFullScreen30
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The pressed and hover images appear only when exactly one row is selected, which is the same
    ''' condition under which the click acts.
    ''' </summary>
    Private Sub picFullScreen_MouseDown(sender As Object, e As MouseEventArgs) Handles picFullScreen.MouseDown
        Try
            If lstPicList.SelectedItems.Count = 1 Then _
             picFullScreen.Image = My.Resources.bntFullScreen30MClick

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picFullScreen_MouseEnter(sender As Object, e As EventArgs) Handles picFullScreen.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then _
             picFullScreen.Image = My.Resources.bntFullScreen30MOver

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picFullScreen_MouseLeave(sender As Object, e As EventArgs) Handles picFullScreen.MouseLeave
        Try
            If lstPicList.SelectedItems.Count = 1 Then _
             picFullScreen.Image = My.Resources.bntFullScreen30

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Toggles preview for both this form and photoManager, keeping the flag, the stored option and
    ''' both check-box images in step. Turning preview on with rows selected selects the tree node
    ''' of the first selected row; turning it off clears photoManager's photo. A click on
    ''' lbShowPreview runs this same handler.
    ''' </summary>
    Private Sub picShowPhoto_Click(sender As Object, e As EventArgs) Handles picShowPhoto.Click, lbShowPreview.Click
        Try
            bShowImage = Not bShowImage
            photoManager.ConfigOptions.ShowBorwsedPhoto = bShowImage
            Select Case bShowImage
                Case True
                    picShowPhoto.Image = My.Resources.chkBox18Check
                    photoManager.picShowPhoto.Image = My.Resources.chkBox18Check
                    ' Here any selection of one or more rows is enough, and only the first
                    ' selected row is used. SelectedIndexChanged, by contrast, needs exactly one
                    ' selected row.
                    If lstPicList.SelectedItems.Count > 0 Then
                        Dim oFoundNdx() As TreeNode = photoManager.trvSourceFiles.Nodes.Find(lstPicList.SelectedItems(0).Name, True)
                        photoManager.trvSourceFiles.SelectedNode = oFoundNdx(0)
                    End If
                Case False
                    picShowPhoto.Image = My.Resources.chkBox18UnCheck
                    photoManager.picShowPhoto.Image = My.Resources.chkBox18UnCheck
                    photoManager.ClearPhoto()

            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the count label, for example "List Item Count: 12 / Checked: 3 / Selected: 1". With
    ''' one row selected it also shows that file's full path, byte size and geo icon; otherwise it
    ''' blanks the path and size and shows the no-data icon.
    ''' </summary>
    Friend Sub SynchInfoLabels()
        Try
            lbItemCount.Text = "List Item Count: " & lstPicList.Items.Count.ToString & " / Checked: " & lstPicList.CheckedItems.Count.ToString & " / Selected: " & lstPicList.SelectedItems.Count.ToString
            If lstPicList.SelectedItems.Count = 1 Then
                Dim oBInfo As exifBasicInfo = photoManager.GetBasicInfo(lstPicList.SelectedItems(0).Name, True)
                lbFullPath.Text = oBInfo.FullPath
                ' FileInfo.Length throws when the file no longer exists. The empty catch then
                ' leaves the size label and geo icon as they were.
                Dim oFInfo As New IO.FileInfo(oBInfo.FullPath)
                lbFileSize.Text = "File Size: " & oFInfo.Length.ToString & " Bytes"
                ' The icon is chosen from the local tag, which SelectedIndexChanged has set. Only
                ' after that choice is the tag refreshed from photoManager's copy.
                If Not IsNothing(picGeoLocation.Tag) AndAlso picGeoLocation.Tag.ToString.Length > 0 Then
                    picGeoLocation.Tag = photoManager.picGeoLocation.Tag
                    picGeoLocation.Image = My.Resources.brnGeoHasData30
                Else
                    picGeoLocation.Image = My.Resources.brnGeoNoData30
                End If

            Else
                lbFullPath.Text = ""
                lbFileSize.Text = ""
                picGeoLocation.Image = My.Resources.brnGeoNoData30
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Dims the form to 40 percent while photoManager shows the EXIF data of the single selected
    ''' file, then restores full opacity, including when an error occurs.
    ''' </summary>
    Private Sub picExifInfo_Click(sender As Object, e As EventArgs) Handles picExifInfo.Click
        Try
            picExifInfo.Image = My.Resources.btnExif30MOver
            If lstPicList.SelectedItems.Count = 1 Then
                Dim strFile As String = lstPicList.SelectedItems(0).Name
                picExifInfo.Image = My.Resources.btnExif30
                Me.Opacity = 0.4
                photoManager.ShowExif(strFile)
                Me.Opacity = 1
            End If
        Catch ex As Exception
            Me.Opacity = 1
        End Try

    End Sub

    Private Sub picExifInfo_MouseDown(sender As Object, e As MouseEventArgs) Handles picExifInfo.MouseDown
        Try
            ' The same single-selection gate as the click controls the pressed and hover images.
            If lstPicList.SelectedItems.Count = 1 Then picExifInfo.Image = My.Resources.btnExif30MClick

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picExifInfo_MouseEnter(sender As Object, e As EventArgs) Handles picExifInfo.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then picExifInfo.Image = My.Resources.btnExif30MOver

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picExifInfo_MouseLeave(sender As Object, e As EventArgs) Handles picExifInfo.MouseLeave
        Try
            If lstPicList.SelectedItems.Count = 1 Then picExifInfo.Image = My.Resources.btnExif30

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rotation needs both preview enabled and exactly one selected row.
    ''' photoManager.Rotate270AndSynch receives the row key, which is the lower-cased path.
    ''' </summary>
    Private Sub picRotateLeft_Click(sender As Object, e As EventArgs) Handles picRotateLeft.Click
        Try

            If photoManager.ConfigOptions.ShowBorwsedPhoto AndAlso lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateLeft30MOver
                Dim strFile As String = lstPicList.SelectedItems(0).Name
                photoManager.Rotate270AndSynch(strFile)
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picRotateLeft_MouseDown(sender As Object, e As MouseEventArgs) Handles picRotateLeft.MouseDown
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateLeft30MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRotateLeft_MouseEnter(sender As Object, e As EventArgs) Handles picRotateLeft.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateLeft30MOver
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other rotate-left image handlers, leaving the button always restores the normal
    ''' image, whatever the selection.
    ''' </summary>
    Private Sub picRotateLeft_MouseLeave(sender As Object, e As EventArgs) Handles picRotateLeft.MouseLeave
        Try
            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.bntRotateLeft30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as rotate-left, but calls Rotate90AndSynch.
    ''' </summary>
    Private Sub picRotateRight_Click(sender As Object, e As EventArgs) Handles picRotateRight.Click
        Try

            If photoManager.ConfigOptions.ShowBorwsedPhoto AndAlso lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateRight30MOver
                Dim strFile As String = lstPicList.SelectedItems(0).Name
                photoManager.Rotate90AndSynch(strFile)
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picRotateRight_MouseDown(sender As Object, e As MouseEventArgs) Handles picRotateRight.MouseDown
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateRight30MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRotateRight_MouseEnter(sender As Object, e As EventArgs) Handles picRotateRight.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateRight30MOver
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRotateRight_MouseLeave(sender As Object, e As EventArgs) Handles picRotateRight.MouseLeave
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntRotateRight30
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the EXIF taken date of the selected file. The tree's selected node must be a file node;
    ''' the list's first selected row is then validated through photoManager. With no list selection
    ''' that indexing throws, and the catch reports the error in a dialog and in the status label.
    ''' The dialog takes photoManager.picPhoto.Tag as the current file's extended info.
    ''' </summary>
    Private Sub picDateTaken_Click(sender As Object, e As EventArgs) Handles picDateTaken.Click
        Try

            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.bntPicDate30

            If Not IsNothing(photoManager.trvSourceFiles.SelectedNode) AndAlso _
                    Not IsNothing(photoManager.trvSourceFiles.SelectedNode.Tag) AndAlso _
                    DirectCast(photoManager.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then

                If Not photoManager.ValidateFile(lstPicList.SelectedItems(0).Name) Then Throw New ApplicationException("File selection validation failed (738)")

                Dim fSetDate As New fTakenDateSet
                ' Places the dialog 343 pixels below the form's top, with its right edge flush
                ' with this form's right edge. For example, a form at Left 100 with Width 600 and
                ' a dialog of Width 300 gives the dialog Left 400.
                fSetDate.Top = Me.Top + 343
                fSetDate.Left = Me.Left + (Me.Width - fSetDate.Width)
                fSetDate.tExifExtInfo = photoManager.picPhoto.Tag
                fSetDate.tExifOpt = photoManager.ConfigOptions.EXIFOptions
                Me.Opacity = 0.9
                If fSetDate.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Cursor = Cursors.WaitCursor
                    Me.Opacity = 0.5
                    Dim oExtInfo As clsExtendedInfo = photoManager.picPhoto.Tag
                    ' Writes the new date string under the numeric identifier 36867. Only a
                    ' successful write stores it as the last used date and reloads the picture.
                    If photoManager.SaveEXIFAsciiProperty(oExtInfo.FullPath, 36867, photoManager.ConfigOptions.EXIFOptions.NewTakenDate.ToString) Then
                        photoManager.ConfigOptions.EXIFOptions.TDateLastUsedNew = photoManager.ConfigOptions.EXIFOptions.NewTakenDate
                        photoManager.LoadPic(photoManager.trvSourceFiles.SelectedNode.Name)
                    End If
                    ' The grid row is rebuilt from a new exifBasicInfo built from the selected
                    ' node's name, whether or not the write succeeded.
                    Dim oBInfo As New exifBasicInfo(photoManager.trvSourceFiles.SelectedNode.Name, True)
                    UpdateItem_Remote(oBInfo)
                    Me.Cursor = Cursors.Default
                End If
                ' Opacity is restored and the dialog disposed after both OK and cancel.
                Me.Opacity = 1
                fSetDate.Dispose()
            End If
        Catch ex As Exception
            Me.Opacity = 1
            Me.Cursor = Cursors.Default
            sbarExMsg.Text = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET PICTURE TAKEN DATE - ERROR.")
        End Try

    End Sub


    ''' <summary>
    ''' These date-button images follow the list selection, although the click itself is gated on
    ''' the tree's selected node.
    ''' </summary>
    Private Sub picDateTaken_MouseDown(sender As Object, e As MouseEventArgs) Handles picDateTaken.MouseDown
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntPicDate30MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picDateTaken_MouseEnter(sender As Object, e As EventArgs) Handles picDateTaken.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntPicDate30MOver
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picDateTaken_MouseLeave(sender As Object, e As EventArgs) Handles picDateTaken.MouseLeave
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.bntPicDate30
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets a title for the single selected file through fNewTitleSetup, placed 50 pixels left of
    ''' this form and halfway down it. The dialog works on photoManager's current extended info and
    ''' the stored EXIF options, and is prefilled with the last title base.
    ''' </summary>
    Private Sub picAuthorTitle_Click(sender As Object, e As EventArgs) Handles picTitle.Click
        Try
            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.btnTitle30_MOver
            If lstPicList.SelectedItems.Count = 1 Then
                If Not photoManager.ValidateFile(lstPicList.SelectedItems(0).Name) Then Throw New ApplicationException("File selection validation failed (732)")
                Dim fNewTitle As New fNewTitleSetup
                fNewTitle.Left = Me.Left - 50
                fNewTitle.Top = Me.Top + (Me.Height \ 2)
                fNewTitle.picOverwriteCurrent.Visible = False
                fNewTitle.lbSetTitle.Visible = True
                fNewTitle.oExifOpt = photoManager.ConfigOptions.EXIFOptions
                Dim oExifInfo As clsExtendedInfo = photoManager.picPhoto.Tag
                fNewTitle.oFileInfo = oExifInfo
                fNewTitle.txTitleBase.Text = photoManager.ConfigOptions.EXIFOptions.LastUsedTitleBase
                Me.Opacity = 0.8
                picBox.Image = My.Resources.btnTitle30
                If fNewTitle.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Cursor = Cursors.WaitCursor
                    Me.Opacity = 0.5

                    ' On a successful write under identifier 800, the base is remembered,
                    ' TitleLastPicNumber advances by one for the next title, NewTitle is cleared
                    ' and the picture is reloaded. No grid row is refreshed, because none of the
                    ' columns holds the title.
                    If photoManager.SaveEXIFAsciiProperty(oExifInfo.FullPath, 800, photoManager.ConfigOptions.EXIFOptions.NewTitle) Then
                        photoManager.ConfigOptions.EXIFOptions.LastUsedTitleBase = fNewTitle.txTitleBase.Text
                        photoManager.ConfigOptions.EXIFOptions.TitleLastPicNumber += 1
                        photoManager.ConfigOptions.EXIFOptions.NewTitle = ""
                        photoManager.LoadPic(oExifInfo.FullPath)
                    End If
                    Me.Cursor = Cursors.Default

                End If
                Me.Opacity = 1
                fNewTitle.Dispose()
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Opacity = 1
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET PICTURE TITLE - ERROR.")
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picAuthorTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles picTitle.MouseDown
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.btnTitle30_MClick

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAuthorTitle_MouseEnter(sender As Object, e As EventArgs) Handles picTitle.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.btnTitle30_MOver

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAuthorTitle_MouseLeave(sender As Object, e As EventArgs) Handles picTitle.MouseLeave
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.btnTitle30

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSlideshow_Click(sender As Object, e As EventArgs) Handles picSlideshow.Click
        Try
        Catch ex As Exception

        End Try

    End Sub

    Private Sub picSlideshow_MouseDown(sender As Object, e As MouseEventArgs) Handles picSlideshow.MouseDown
        Try
        Catch ex As Exception

        End Try

    End Sub

    Private Sub picSlideshow_MouseEnter(sender As Object, e As EventArgs) Handles picSlideshow.MouseEnter
        Try
        Catch ex As Exception

        End Try

    End Sub

    Private Sub picSlideshow_MouseLeave(sender As Object, e As EventArgs) Handles picSlideshow.MouseLeave
        Try
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' With one row selected and a non-empty geo tag, builds a map query from the tag and passes it
    ''' to commLib.ShellOpen. Without a tag nothing is opened.
    ''' </summary>
    Private Sub picGeoLocation_Click(sender As Object, e As EventArgs) Handles picGeoLocation.Click
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                If Not IsNothing(picGeoLocation.Tag) AndAlso picGeoLocation.Tag.ToString.Length > 0 Then

                    picBox.Image = My.Resources.brnGeoHasData30
                    Dim sGeoLocationURL As String = "https://maps.google.com/maps?q=" & picBox.Tag.ToString
                    commLib.ShellOpen(sGeoLocationURL)
                Else

                    picBox.Image = My.Resources.brnGeoNoData30
                End If
                picBox.Image = My.Resources.brnGeoNoData30
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The geo button shows its pressed image only with one row selected and a non-empty tag; in
    ''' every other case it shows the no-data image.
    ''' </summary>
    Private Sub picGeoLocation_MouseDown(sender As Object, e As MouseEventArgs) Handles picGeoLocation.MouseDown
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                If Not IsNothing(picGeoLocation.Tag) AndAlso picGeoLocation.Tag.ToString.Length > 0 Then
                    picBox.Image = My.Resources.brnGeoHasData30MClick
                Else
                    picBox.Image = My.Resources.brnGeoNoData30
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGeoLocation_MouseEnter(sender As Object, e As EventArgs) Handles picGeoLocation.MouseEnter
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                If Not IsNothing(picGeoLocation.Tag) AndAlso picGeoLocation.Tag.ToString.Length > 0 Then
                    picBox.Image = My.Resources.brnGeoHasData30MOver
                Else
                    picBox.Image = My.Resources.brnGeoNoData30
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGeoLocation_MouseLeave(sender As Object, e As EventArgs) Handles picGeoLocation.MouseLeave
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                If Not IsNothing(picGeoLocation.Tag) AndAlso picGeoLocation.Tag.ToString.Length > 0 Then
                    picBox.Image = My.Resources.brnGeoHasData30
                Else
                    picBox.Image = My.Resources.brnGeoNoData30
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes the single selected row's key to photoManager.SynchEXIFRotation. Errors go to the
    ''' status label.
    ''' </summary>
    Private Sub picFixExifMismatch_Click(sender As Object, e As EventArgs) Handles picFixExifMismatch.Click
        Try
            If lstPicList.SelectedItems.Count = 1 Then
                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.btnSynchEXIF30_MOver
                Dim strFile As String = lstPicList.SelectedItems(0).Name
                photoManager.SynchEXIFRotation(strFile)
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' These handlers change the image regardless of the selection.
    ''' </summary>
    Private Sub picFixExifMismatch_MouseDown(sender As Object, e As MouseEventArgs) Handles picFixExifMismatch.MouseDown
        Try
            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.btnSynchEXIF30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFixExifMismatch_MouseEnter(sender As Object, e As EventArgs) Handles picFixExifMismatch.MouseEnter
        Try
            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.btnSynchEXIF30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFixExifMismatch_MouseLeave(sender As Object, e As EventArgs) Handles picFixExifMismatch.MouseLeave
        Try
            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.btnSynchEXIF30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the EXIF author of the tree's selected file node. The dialog shows the current author
    ''' from photoManager.picPhoto.Tag and is prefilled with the last used author when one is
    ''' stored.
    ''' </summary>
    Private Sub picAuthor_Click(sender As Object, e As EventArgs) Handles picAuthor.Click
        Try

            Dim picBox As PictureBox = sender
            picBox.Image = My.Resources.btnAuthor30

            If Not IsNothing(photoManager.trvSourceFiles.SelectedNode) AndAlso _
                    Not IsNothing(photoManager.trvSourceFiles.SelectedNode.Tag) AndAlso _
                    DirectCast(photoManager.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                If Not photoManager.ValidateFile(photoManager.trvSourceFiles.SelectedNode.Name) Then Throw New ApplicationException("File Validation Failed (952).")
                Dim fAuth As New fAuthor
                fAuth.lbCurrentAuthor.Text = DirectCast(photoManager.picPhoto.Tag, clsExtendedInfo).Author
                fAuth.Top = Me.Top + 343
                fAuth.Left = Me.Left + (Me.Width - fAuth.Width)
                fAuth.tExifOpt = photoManager.ConfigOptions.EXIFOptions
                If photoManager.ConfigOptions.EXIFOptions.LastUsedAuthor.Length > 0 Then
                    fAuth.txNewAuthor.Text = photoManager.ConfigOptions.EXIFOptions.LastUsedAuthor
                End If
                Me.Opacity = 0.8


                If fAuth.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Me.Opacity = 0.5
                    Me.Cursor = Cursors.WaitCursor
                    Dim oExtInfo As clsExtendedInfo = photoManager.picPhoto.Tag
                    ' A successful write under identifier 315 moves Author into LastUsedAuthor and
                    ' clears Author before reloading the picture. The grid row is refreshed either
                    ' way, so column 6 is rebuilt from a new read of the file.
                    If photoManager.SaveEXIFAsciiProperty(oExtInfo.FullPath, 315, photoManager.ConfigOptions.EXIFOptions.Author) Then
                        photoManager.ConfigOptions.EXIFOptions.LastUsedAuthor = photoManager.ConfigOptions.EXIFOptions.Author
                        photoManager.ConfigOptions.EXIFOptions.Author = ""
                        photoManager.LoadPic(oExtInfo.FullPath)
                    End If
                    Dim oBInfo As New exifBasicInfo(photoManager.trvSourceFiles.SelectedNode.Name, True)
                    UpdateItem_Remote(oBInfo)
                    Me.Cursor = Cursors.Default

                End If
                Me.Opacity = 1
                fAuth.Dispose()
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Me.Opacity = 1
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET PICTURE AUTHOR - ERROR.")
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    Private Sub picAuthor_MouseDown(sender As Object, e As MouseEventArgs) Handles picAuthor.MouseDown
        Try
            ' The author button images depend on the tree's selected node being a file node,
            ' matching the click's own gate, rather than on the list selection.
            If Not IsNothing(photoManager.trvSourceFiles.SelectedNode) AndAlso _
                Not IsNothing(photoManager.trvSourceFiles.SelectedNode.Tag) AndAlso _
                DirectCast(photoManager.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then

                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.btnAuthor30_MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAuthor_MouseEnter(sender As Object, e As EventArgs) Handles picAuthor.MouseEnter
        Try
            If Not IsNothing(photoManager.trvSourceFiles.SelectedNode) AndAlso _
            Not IsNothing(photoManager.trvSourceFiles.SelectedNode.Tag) AndAlso _
            DirectCast(photoManager.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then

                Dim picBox As PictureBox = sender
                picBox.Image = My.Resources.btnAuthor30_MOver
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAuthor_MouseLeave(sender As Object, e As EventArgs) Handles picAuthor.MouseLeave
        Try
            Dim picBox As PictureBox = sender
            ' Leaving the button always restores the normal image.
            picBox.Image = My.Resources.btnAuthor30
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Context Menu Strip"
    ''' <summary>
    ''' Before the menu opens, each check/uncheck pair is shown only when it would affect at least
    ''' one row, and its count is put in its text. Orientation counts come from column 3's text,
    ''' compared in lower case. For example, 5 Portrait, 0 Landscape and 2 Mismatch rows show the
    ''' Portrait and Mismatch pairs with (5) and (2), and hide the Landscape pair and its separator.
    ''' </summary>
    Private Sub ctmnuGridMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctmnuGridMenu.Opening
        Try
            mnuCheckAllSelected.Visible = lstPicList.SelectedItems.Count > 0
            mnuUnCheckAllSelected.Visible = lstPicList.SelectedItems.Count > 0
            sepCT001.Visible = lstPicList.SelectedItems.Count > 0
            mnuCheckAllSelected.Text = "Check All Selected (" & lstPicList.SelectedItems.Count.ToString & ")"
            mnuUnCheckAllSelected.Text = "Un-Check All Selected (" & lstPicList.SelectedItems.Count.ToString & ")"

            Dim iPortCount As Integer = 0, iLandCount As Integer = 0, iMismatchCount As Integer = 0
            For Each itm As ListViewItem In lstPicList.Items
                Select Case itm.SubItems(3).Text.ToLower
                    Case "portrait"
                        iPortCount += 1
                    Case "landscape"
                        iLandCount += 1
                    Case "mismatch"
                        iMismatchCount += 1
                End Select
            Next
            mnuCheckAllPortrait.Visible = iPortCount > 0
            mnuUnCheckAllPortrait.Visible = iPortCount > 0
            sepCT002.Visible = iPortCount > 0
            mnuCheckAllPortrait.Text = "Check All 'Portrait' (" & iPortCount.ToString & ")"
            mnuUnCheckAllPortrait.Text = "Un-Check All 'Portrait' (" & iPortCount.ToString & ")"
            mnuCheckAllLandscape.Visible = iLandCount > 0
            mnuUnCheckAllLandscape.Visible = iLandCount > 0
            sepCT003.Visible = iLandCount > 0
            mnuCheckAllLandscape.Text = "Check All 'Landscape' (" & iLandCount.ToString & ")"
            mnuUnCheckAllLandscape.Text = "Un-Check All 'Landscape' (" & iLandCount.ToString & ")"
            mnuCheckAllMismatch.Visible = iMismatchCount > 0
            mnuUnCheckAllMismatch.Visible = iMismatchCount > 0
            sepCT004.Visible = iMismatchCount > 0
            mnuCheckAllMismatch.Text = "Check All 'Mismatch' (" & iMismatchCount.ToString & ")"
            mnuUnCheckAllMismatch.Text = "Un-Check All 'Mismatch' (" & iMismatchCount.ToString & ")"
            mnuCheckAll.Text = "Check All (" & lstPicList.Items.Count.ToString & ")"
            mnuUnCheckAll.Text = "Un-Check All (" & lstPicList.Items.Count.ToString & ")"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each Checked change raises ItemChecked, which mirrors it to the tree and refreshes the
    ''' labels once for every row that changes.
    ''' </summary>
    Private Sub mnuCheckAllSelected_Click(sender As Object, e As EventArgs) Handles mnuCheckAllSelected.Click
        Try
            For Each itm As ListViewItem In lstPicList.SelectedItems
                itm.Checked = True
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mnuUnCheckAllSelected_Click(sender As Object, e As EventArgs) Handles mnuUnCheckAllSelected.Click
        Try
            For Each itm As ListViewItem In lstPicList.SelectedItems
                itm.Checked = False
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Matches on the orientation word written by UpdateItem_Local. Rows are checked whether or not
    ''' they are selected.
    ''' </summary>
    Private Sub mnuCheckAllPortrait_Click(sender As Object, e As EventArgs) Handles mnuCheckAllPortrait.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                If itm.SubItems(3).Text.ToLower = "portrait" Then
                    itm.Checked = True
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuUnCheckAllPortrait_Click(sender As Object, e As EventArgs) Handles mnuUnCheckAllPortrait.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                If itm.SubItems(3).Text.ToLower = "portrait" Then
                    itm.Checked = False
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same matching as the Portrait handlers, on the Landscape word.
    ''' </summary>
    Private Sub mnuCheckAllLandscape_Click(sender As Object, e As EventArgs) Handles mnuCheckAllLandscape.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                If itm.SubItems(3).Text.ToLower = "landscape" Then
                    itm.Checked = True
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuUnCheckAllLandscape_Click(sender As Object, e As EventArgs) Handles mnuUnCheckAllLandscape.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                If itm.SubItems(3).Text.ToLower = "landscape" Then
                    itm.Checked = False
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same matching on the Mismatch word, which UpdateItem_Local writes for any EXIF orientation
    ''' other than 1.
    ''' </summary>
    Private Sub mnuCheckAllMismatch_Click(sender As Object, e As EventArgs) Handles mnuCheckAllMismatch.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                If itm.SubItems(3).Text.ToLower = "mismatch" Then
                    itm.Checked = True
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuUnCheckAllMismatch_Click(sender As Object, e As EventArgs) Handles mnuUnCheckAllMismatch.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                If itm.SubItems(3).Text.ToLower = "mismatch" Then
                    itm.Checked = False
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Checks every row. As with the other menu handlers, each change flows through ItemChecked to
    ''' the tree.
    ''' </summary>
    Private Sub mnuCheckAll_Click(sender As Object, e As EventArgs) Handles mnuCheckAll.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                itm.Checked = True
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unchecks every row, and each change is likewise propagated to the tree through ItemChecked.
    ''' </summary>
    Private Sub mnuUnCheckAll_Click(sender As Object, e As EventArgs) Handles mnuUnCheckAll.Click
        Try
            For Each itm As ListViewItem In lstPicList.Items
                itm.Checked = False
            Next
        Catch ex As Exception

        End Try
    End Sub


#End Region

End Class
