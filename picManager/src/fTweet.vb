' Lets a user compose a tweet for one photo, preview it, watermark it and send it with the photo
' through the Twitterizer library. The caller sets sTwtTemp (the photo's path) and oExifExtended
' before showing the form. Load shapes the window, fills the account list from photoManager, loads
' a copy of the photo into picPhoto and syncs the option checkboxes. Each edit to the text is
' normalized, links are shortened and the character count is updated in txTwtText_TextChanged. On
' Tweet the photo is shrunk under 3,000,000 bytes, stripped of EXIF or GPS as chosen, encoded to
' bytes and posted, and the resize temp files are deleted when the form closes.
Imports System.IO
Imports Twitterizer
Imports helperClasses
Imports EXIF_Helper
Imports ExifUtils
Imports ExifUtils.Exif
Imports photoBranding

Public Class fTweet
    ''' <summary>
    ''' Extended info for the photo, set by the caller. LoadPic stores it in picPhoto.Tag for the
    ''' watermark step, and cmdTweet_Click reads its ImageQuality when encoding the upload.
    ''' </summary>
    Friend oExifExtended As clsExtendedInfo
    ''' <summary>
    ''' Path of the photo this dialog works on. LoadPic, full screen, the EXIF view, SavePhoto's
    ''' type check and the upload all start from it, so it must name an existing file before Load
    ''' runs; the resize loop in cmdTweet_Click never deletes it.
    ''' </summary>
    Friend sTwtTemp As String = ""
    ''' <summary>
    ''' Watermark options handed to the single-watermark dialog; WatermarkTweet also fills their
    ''' CustomText from the photo info before showing it.
    ''' </summary>
    Friend oWMOptions As clsWMarkOptions
    ''' <summary>
    ''' Created on first read, so cmdTweet_Click can fill its four fields without a null check.
    ''' </summary>
    Friend Property Tokens As OAuthTokens
        Get
            If IsNothing(oTk) Then
                oTk = New OAuthTokens
            End If
            Return oTk
        End Get
        Set(value As OAuthTokens)
            oTk = value
        End Set
    End Property
    ''' <summary>
    ''' Option flags drawn by SyncOptions and flipped by the checkbox and label clicks; all three
    ''' start on.
    ''' </summary>
    Friend bShortenLinks As Boolean = True
    Friend bRemExif As Boolean = True
    ''' <summary>
    ''' Only consulted while bRemExif is off, both in the send path and in the GPS toggle.
    ''' </summary>
    Friend bRemGPS As Boolean = True
    Private oTk As OAuthTokens

    'Move the form around variables
    Private bDrag As Boolean = False
    ''' <summary>
    ''' Screen position of the cursor and the form's location when a drag begins; MouseMove offsets
    ''' the form by how far the cursor has moved from pntMStart.
    ''' </summary>
    Private pntMStart, pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired here rather than with a Handles clause like the other two drag
        ' events.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#Region "Move Form By Label"
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                ' Screen coordinates are kept because the label moves with the form, so client
                ' coordinates would shift under the cursor during the drag.
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pntScreenPoint As Point
                Dim iXDiff As Integer
                Dim iYDiff As Integer

                pntScreenPoint = lbDragBar.PointToScreen(New Point(e.X, e.Y))

                ' Example: press at screen (500,300) with the form at (100,100); the cursor now at
                ' (520,310) gives a delta of (20,10) and the form moves to (120,110).
                iXDiff = pntScreenPoint.X - pntMStart.X
                Me.Left = pntFStart.X + iXDiff

                iYDiff = pntScreenPoint.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iYDiff
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        'Drag the form

        Try
            ' Ends the drag; FadeIn then leaves the form at full or near-full opacity and drops
            ' TopMost.
            bDrag = False
            FadeIn(1.0F)
        Catch x As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' On a 64-bit OS opacity drops in 0.001 steps until it reaches sngOpacity; on a 32-bit OS it
    ''' is set to 1 and the method returns. The loop runs on the UI thread without yielding, and
    ''' once 600 ms have passed it snaps straight to the target so the loop ends.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        'Purpose:   A better but more CPU intensive way of closing the form with a smooth fade

        Dim dtStart As DateTime
        Dim b64 As Boolean
        Try
            dtStart = Now
            b64 = Environment.Is64BitOperatingSystem

            If Not b64 Then
                Me.Opacity = 1
                Exit Sub
            End If

            Do Until Me.Opacity <= sngOpacity
                Me.Opacity -= 0.001

                If Now.Subtract(dtStart).TotalMilliseconds > 600 Then
                    Me.Opacity = sngOpacity
                End If
            Loop

        Catch x As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On a 32-bit OS opacity is set to 1, which already meets the loop's exit test, so no stepping
    ''' happens. Otherwise opacity rises in 0.002 steps until it reaches 0.99, and after 600 ms it
    ''' snaps to 1.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        'Purpose:   Opens the form with a smooth fade in
        Dim dtStart As DateTime
        Dim b64 As Boolean

        Try
            dtStart = Now
            b64 = Environment.Is64BitOperatingSystem

            If Not b64 Then
                Me.Opacity = 1
            End If

            Do Until Me.Opacity >= 0.99
                Me.Opacity += 0.002

                If Now.Subtract(dtStart).TotalMilliseconds > 600 Then
                    Me.Opacity = 1
                End If
            Loop

            ' Once visible, the form stops staying above other windows.
            If Me.TopMost Then Me.TopMost = False

        Catch x As Exception
            Me.Opacity = 1
        End Try
    End Sub
#End Region
#Region "Picture Box Buttons"
    ''' <summary>
    ''' One Click handler for five picture buttons, dispatched on the sender's Name; picExifInfo has
    ''' its own Click handler below.
    ''' </summary>
    Private Sub picClose_Click(sender As Object, e As System.EventArgs) Handles picClose.Click, picFullScreen.Click, picWatermark.Click, picAuthenticate.Click, picTwtUser.Click
        Dim wPic As PictureBox
        Try
            wPic = CType(sender, PictureBox)

            Select Case wPic.Name
                Case picClose.Name
                    Me.Close()
                ' This case and the watermark case put back the normal image that MouseDown
                ' swapped for the pressed one, before a modal window opens.
                Case picFullScreen.Name
                    'Show photo in full screen mode
                    wPic.Image = My.Resources.bntFullScreen30
                    ShowTwtFullScreen(sTwtTemp)
                Case picWatermark.Name

                    wPic.Image = My.Resources.bntWatermark30
                    WatermarkTweet()

                Case picTwtUser.Name
                    ' Clicking the avatar starts authentication only when no account is selected;
                    ' otherwise it does nothing.
                    If cmbTUsers.SelectedIndex = -1 Then
                        TwitterConnect()
                    End If

                Case picAuthenticate.Name
                    TwitterConnect()

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws the three checkbox images from the flags. While EXIF removal is on, the GPS box shows
    ''' the undecided image whatever bRemGPS holds, because the GPS flag is not used then.
    ''' </summary>
    Private Sub SyncOptions()
        Try

            If bShortenLinks Then
                picShortLinks.Image = My.Resources.chkBox18Check
            Else
                picShortLinks.Image = My.Resources.chkBox18UnCheck
            End If

            If bRemExif Then
                picRemoveEXIF.Image = My.Resources.chkBox18Check
                picRemoveGPS.Image = My.Resources.chkBox18NotSure
            Else
                picRemoveEXIF.Image = My.Resources.chkBox18UnCheck
                If bRemGPS Then
                    picRemoveGPS.Image = My.Resources.chkBox18Check
                Else
                    picRemoveGPS.Image = My.Resources.chkBox18UnCheck
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the watermark dialog on a copy of the shown photo and, if the user confirms, stamps
    ''' the watermark onto the file at the photo info's FullPath, saves it there through SavePhoto
    ''' and reloads the preview. Any error, including missing photo info in picPhoto.Tag, is shown
    ''' in a message box, and the cursor and opacity are restored.
    ''' </summary>
    Private Sub WatermarkTweet()
        Try
            Dim fWMark As New fSingleWatermark
            fWMark.WatermarkOptions = oWMOptions
            Dim oPhotoInfo As clsExtendedInfo

            If Not IsNothing(picPhoto.Tag) Then
                oPhotoInfo = CType(picPhoto.Tag, clsExtendedInfo)
            Else
                Throw New ApplicationException("Extended Image Info Missing (116)")
            End If

            ' Macros in the watermark text are resolved against this photo's info before the
            ' dialog shows them.
            fWMark.WatermarkOptions.CustomText = oWMOptions.MacroTranslation(oPhotoInfo)
            fWMark.oSourceExInfo = oPhotoInfo

            ' The landscape layout is used only when width exceeds 110% of height: 1200x1000 is
            ' landscape (1200 > 1100), while 1050x1000 gets the portrait layout, so near-square
            ' photos use the taller frame.
            If picPhoto.Image.Width > (picPhoto.Image.Height * 1.1) Then
                'This is a landscape oriented photo
                fWMark.panPhoto.Left = 452
                fWMark.panPhoto.Top = 115
                fWMark.panPhoto.Width = 300
                fWMark.panPhoto.Height = 200
                fWMark.picSave.Left = 679
                fWMark.picSave.Top = 349
                fWMark.picPhoto.Width = 288
                fWMark.picPhoto.Height = 188
            Else
                'This is a portrait oriented photo
                fWMark.panPhoto.Left = 482
                fWMark.panPhoto.Top = 83
                fWMark.panPhoto.Width = 200
                fWMark.panPhoto.Height = 300
                fWMark.picPhoto.Width = 188
                fWMark.picPhoto.Height = 288
                fWMark.picSave.Left = 715
                fWMark.picSave.Top = 313
            End If

            ' Dims this form while the modal watermark dialog is open; both exit paths set it back
            ' to 1.
            Me.Opacity = 0.25
            ' The dialog gets its own clone, so whatever it does with its image leaves picPhoto's
            ' bitmap alone.
            fWMark.picPhoto.Image = CType(picPhoto.Image.Clone, Bitmap)

            If fWMark.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' The watermark is stamped from the file on disk, not from the preview bitmap.
                Dim imgStamped As Image = clsWMarkHelper.StampWatermark(oPhotoInfo.FullPath, fWMark.WatermarkOptions)
                'Save Watermarked Photo to disk

                SavePhoto(imgStamped, oPhotoInfo.FullPath, oPhotoInfo)
            End If

            Me.Cursor = Cursors.Default
            Me.Opacity = 1
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "CREATE WATERMARK - ERROR")
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Shows the photo in a modal full-screen window placed at the working-area origin of the
    ''' screen holding this form. The path must name an existing file even when the preview bitmap
    ''' is used; a blank or missing path does nothing, and errors are swallowed.
    ''' </summary>
    Friend Sub ShowTwtFullScreen(sPath As String)
        'Show original image in full screen mode
        Try
            If sPath.Length > 0 AndAlso File.Exists(sPath) Then
                Dim thisScreen As Screen = Screen.FromControl(Me)
                Dim fFSW As New fFullScreen

                fFSW.Location = thisScreen.WorkingArea.Location
                fFSW.Opacity = 0.005

                If Not IsNothing(picPhoto.Image) Then
                    ' A clone of the preview is preferred, so the full-screen window gets a bitmap
                    ' of its own; the path is loaded only when no preview is shown.
                    fFSW.LoadPic(CType(picPhoto.Image.Clone, Bitmap))
                Else
                    fFSW.LoadPic(sPath)
                End If

                fFSW.ShowDialog()
                ' Disposed here because a form shown with ShowDialog is not disposed when it
                ' closes.
                fFSW.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The image type is read from sTwtTemp, not from sNPath. A save that returns a different path
    ''' raises an error. Other types than 1 and 2 are saved as JPEG at quality 100.
    ''' </summary>
    Private Sub SavePhoto(tImage As Image, sNPath As String, oExtInfo As clsExtendedInfo)
        Try
            Dim ext As String = Path.GetExtension(sNPath).ToLower
            Dim ImgType As Integer = exifBasicInfo.GetImageType(sTwtTemp)
            Dim sSavedPic As String
            Dim iQuality As Integer

            Select Case ImgType
                Case exifBasicInfo.exImageType.JPEG
                    ' JPEG output keeps the photo's own quality setting from its extended info.
                    iQuality = oExtInfo.ImageQuality
                    sSavedPic = commLib.SaveAsJPEG(CType(tImage.Clone, Image), sNPath, True, iQuality)
                    ' Each branch treats a save that reports a different path as a failure; on
                    ' success LoadPic refreshes the preview from sTwtTemp.
                    If sNPath = sSavedPic Then
                        'Reload the photo
                        LoadPic()
                    Else
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
                Case exifBasicInfo.exImageType.PNG
                    sSavedPic = commLib.SaveAsPNG(tImage, sNPath)
                    If sNPath = sSavedPic Then
                        'Reload the photo
                        LoadPic()
                    Else
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (297)")
                    End If

                Case Else
                    sSavedPic = commLib.SaveAsJPEG(tImage, sNPath, True, 100)
                    If sNPath = sSavedPic Then
                        'Reload the photo
                        LoadPic()
                    Else
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
            End Select
        Catch ex As Exception
            ' Rethrown so WatermarkTweet shows the message box.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs the authentication in photoManager, rebuilds the account list, then selects the entry
    ''' whose access-token user id matches the current user. Selecting it loads that user's details
    ''' through the combo's SelectedIndexChanged handler. Errors are swallowed.
    ''' </summary>
    Private Sub TwitterConnect()
        Try
            photoManager.TwtAuthenticate()
            UpdateUserCombo()

            If photoManager.CurrentTwitterUser.Id > 0 Then
                For i As Integer = 0 To cmbTUsers.Items.Count - 1
                    If CType(cmbTUsers.Items(i), twtUserAuthInfo).UserAccessToken.UserId = photoManager.CurrentTwitterUser.Id Then
                        cmbTUsers.SelectedIndex = i
                        ' Setting i to the item count ends the loop after the first match.
                        i = cmbTUsers.Items.Count
                    End If
                Next
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Swaps in the pressed image for the five buttons that have hover images.
    ''' </summary>
    Private Sub picClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown, picFullScreen.MouseDown, picWatermark.MouseDown, picAuthenticate.MouseDown, picExifInfo.MouseDown
        Dim wPic As PictureBox

        Try
            wPic = CType(sender, PictureBox)

            Select Case wPic.Name
                Case picClose.Name
                    wPic.Image = My.Resources.ExitSquare50_MClick
                Case picFullScreen.Name
                    wPic.Image = My.Resources.bntFullScreen30MClick
                Case picWatermark.Name
                    wPic.Image = My.Resources.bntWatermark30MClick
                Case picAuthenticate.Name
                    wPic.Image = My.Resources.btnTwtUnlock30_MClick
                Case picExifInfo.Name
                    wPic.Image = My.Resources.btnExif30MClick
            End Select


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover images for the same five buttons; MouseLeave below restores the normal ones.
    ''' </summary>
    Private Sub picClose_MouseEnter(sender As Object, e As System.EventArgs) Handles picClose.MouseEnter, picFullScreen.MouseEnter, picWatermark.MouseEnter, picAuthenticate.MouseEnter, picExifInfo.MouseEnter
        Dim wPic As PictureBox

        Try
            wPic = CType(sender, PictureBox)

            Select Case wPic.Name
                Case picClose.Name
                    wPic.Image = My.Resources.ExitSquare50_MOver
                Case picFullScreen.Name
                    wPic.Image = My.Resources.bntFullScreen30MOver
                Case picWatermark.Name
                    wPic.Image = My.Resources.bntWatermark30MOver
                Case picAuthenticate.Name
                    wPic.Image = My.Resources.btnTwtUnlock30_MOver
                Case picExifInfo.Name
                    wPic.Image = My.Resources.btnExif30MOver
            End Select


        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As System.EventArgs) Handles picClose.MouseLeave, picFullScreen.MouseLeave, picWatermark.MouseLeave, picAuthenticate.MouseLeave, picExifInfo.MouseLeave
        Dim wPic As PictureBox

        Try
            wPic = CType(sender, PictureBox)

            Select Case wPic.Name
                Case picClose.Name
                    wPic.Image = My.Resources.ExitSquare50
                Case picFullScreen.Name
                    wPic.Image = My.Resources.bntFullScreen30
                Case picWatermark.Name
                    wPic.Image = My.Resources.bntWatermark30
                Case picAuthenticate.Name
                    wPic.Image = My.Resources.btnTwtUnlock30
                Case picExifInfo.Name
                    wPic.Image = My.Resources.btnExif30
            End Select

        Catch ex As Exception

        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Deletes the resize temp files whenever the form closes, whether or not a tweet was sent.
    ''' </summary>
    Private Sub fTweet_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            CleanUpTemp()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clips the window to a shape with rounded top corners and a square bottom, then fills the
    ''' account list, loads the preview and syncs the option boxes, in that order. Any failure shows
    ''' the message and closes the form.
    ''' </summary>
    Private Sub fTweet_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Const RADIUS As Integer = 40
            Dim Path As New Drawing2D.GraphicsPath()
            Path.StartFigure()
            ' Each corner arc is a quarter of a 40x40 ellipse, so the corners round with a radius
            ' of 20 and the straight top edge starts at RADIUS \ 2.
            Path.AddArc(New Rectangle(0, 0, RADIUS, RADIUS), 180, 90)
            Path.AddLine(RADIUS \ 2, 0, Width - RADIUS, 0)
            Path.AddArc(New Rectangle(Width - RADIUS, 0, RADIUS, RADIUS), -90, 90)
            Path.AddLine(Width, RADIUS \ 2, Width, Height)
            Path.AddLine(Width, Height, 0, Height)
            Path.CloseFigure()
            ' The region hides everything outside the path, including the form's square top
            ' corners.
            Region = New Region(Path)
            Path.Dispose()

            UpdateUserCombo()
            LoadPic()
            SyncOptions()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the preview with the photo at sTwtTemp. The photo is first copied to a new ~PHM
    ''' temp file and read from there, the stream is closed once the bitmap is cloned, and
    ''' picPhoto.Tag is set to oExifExtended, which WatermarkTweet needs. A decode failure shows the
    ''' no-image background; a failure in the copy step also writes the message to the status bar.
    ''' </summary>
    Friend Sub LoadPic()
        Try
            If Not IsNothing(picPhoto.Image) Then
                ' The old image is disposed first, so reloading after a save does not keep the
                ' previous bitmap alive.
                picPhoto.Image.Dispose()
                picPhoto.Image = Nothing
            End If

            picPhoto.BackgroundImage = My.Resources.WaitBack
            ' Refresh paints the wait background now, before the slower copy and decode.
            picPhoto.Refresh()

            Dim sExt As String = Path.GetExtension(sTwtTemp)
            Dim sSourcePath As String = commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", sExt, 0)
            ' Collapses any doubled backslash in the built temp path before the copy.
            sSourcePath = sSourcePath.Replace("\\", "\")

            File.Copy(sTwtTemp, sSourcePath)

            Dim oFs As System.IO.FileStream
            Dim MyImage As Bitmap

            Try
                oFs = System.IO.File.Open(sSourcePath, FileMode.Open, FileAccess.Read)
                MyImage = CType(Bitmap.FromStream(oFs, False, False), Bitmap)
                picPhoto.Tag = oExifExtended
                picPhoto.BackgroundImage = Nothing
                ' A clone is shown so MyImage and its stream can be released straight away.
                picPhoto.Image = CType(MyImage.Clone, Bitmap)

                MyImage.Dispose()
                oFs.Close()
                oFs.Dispose()
            Catch ex As Exception
                ' Only the decode step fails here, so the status bar is left unchanged.
                picPhoto.BackgroundImage = My.Resources.NoImage

                If Not IsNothing(MyImage) Then
                    MyImage.Dispose()
                End If

                If Not IsNothing(oFs) Then
                    Try
                        oFs.Close()
                    Catch ex1 As Exception
                        'Supress it
                    End Try

                    oFs.Dispose()
                End If
            End Try
        Catch ex As Exception
            picPhoto.BackgroundImage = My.Resources.NoImage
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the account list from photoManager.AuthorizedUsers and picks one: the only entry if
    ''' there is just one, otherwise the entry matching the stored UserAuthInfo's user id, otherwise
    ''' the one matching the current user's id. Each selection runs cmbTUsers_SelectedIndexChanged;
    ''' with several accounts and no match, nothing is selected.
    ''' </summary>
    Private Sub UpdateUserCombo()
        Try
            cmbTUsers.Items.Clear()

            For Each oUserAuth As twtUserAuthInfo In photoManager.AuthorizedUsers.Values
                cmbTUsers.Items.Add(oUserAuth)
            Next

            If cmbTUsers.Items.Count = 1 Then
                cmbTUsers.SelectedIndex = 0
            Else
                If photoManager.UserAuthInfo.UserAccessToken.UserId > 0 Then
                    For i As Integer = 0 To cmbTUsers.Items.Count - 1
                        If CType(cmbTUsers.Items(i), twtUserAuthInfo).UserAccessToken.UserId = photoManager.UserAuthInfo.UserAccessToken.UserId Then
                            cmbTUsers.SelectedIndex = i
                            i = cmbTUsers.Items.Count
                        End If
                    Next
                Else
                    If photoManager.CurrentTwitterUser.Id > 0 Then
                        For i As Integer = 0 To cmbTUsers.Items.Count - 1
                            If CType(cmbTUsers.Items(i), twtUserAuthInfo).UserAccessToken.UserId = photoManager.CurrentTwitterUser.Id Then
                                cmbTUsers.SelectedIndex = i
                                i = cmbTUsers.Items.Count
                            End If
                        Next
                    End If
                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking the status message clears it, and the TextChanged handler then hides the bar.
    ''' </summary>
    Private Sub sbarExMsg_Click(sender As Object, e As System.EventArgs) Handles sbarExMsg.Click
        Try
            sbarExMsg.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub sbarExMsg_TextChanged(sender As Object, e As System.EventArgs) Handles sbarExMsg.TextChanged
        Try
            ' The bar is visible only while it holds text.
            sbarExMsg.Visible = (sbarExMsg.Text.Length > 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selecting an account makes it photoManager's active credentials, fetches its details and
    ''' shows them; clearing the selection blanks the avatar, label and tooltip. Errors go to the
    ''' status bar.
    ''' </summary>
    Private Sub cmbTUsers_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbTUsers.SelectedIndexChanged
        Try
            If cmbTUsers.SelectedIndex > -1 Then
                photoManager.UserAuthInfo = CType(cmbTUsers.SelectedItem, twtUserAuthInfo)
                photoManager.GetTwtUserDetails()
                ShowUserInfo()
            Else
                picTwtUser.Image = Nothing
                cmbTUsers.Text = ""
                lbUserInfo.Text = ""
                ToolTip1.SetToolTip(picTwtUser, "")
            End If

        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Shows the current user's avatar, handle, name and location, with the description as the
    ''' avatar's tooltip; with no current user the same controls are blanked. Focus then moves to
    ''' the tweet text, and errors are rethrown to the caller.
    ''' </summary>
    Private Sub ShowUserInfo()
        Try
            If IsNothing(photoManager.CurrentTwitterUser) Then
                picTwtUser.Image = Nothing
                cmbTUsers.Text = ""
                lbUserInfo.Text = ""
                ToolTip1.SetToolTip(picTwtUser, "")
            Else
                picTwtUser.Load(photoManager.CurrentTwitterUser.ProfileImageLocation)
                cmbTUsers.Text = "@" & photoManager.CurrentTwitterUser.ScreenName
                lbUserInfo.Text = photoManager.CurrentTwitterUser.Name & vbCrLf & photoManager.CurrentTwitterUser.Location

                Dim sDesc As String = photoManager.CurrentTwitterUser.Description

                ' A long one-line description is broken once at the first space at or after its
                ' midpoint: for 50 characters the search starts at index 25. Descriptions that
                ' already hold a carriage return, or have no space past the midpoint, are left as
                ' they are.
                If sDesc.Length > 40 Then
                    If sDesc.IndexOf(Chr(13)) = -1 Then
                        Dim iPos As Integer = sDesc.IndexOf(" "c, sDesc.Length \ 2)

                        If iPos > 0 Then
                            sDesc = sDesc.Substring(0, iPos) & vbCrLf & sDesc.Substring(iPos + 1)
                        End If
                    End If
                End If

                ToolTip1.SetToolTip(picTwtUser, sDesc)
            End If

            txTwtText.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every ~twtTemp file in the temp folder, the prefix ResizeTweetPhoto writes under.
    ''' Read-only files have that attribute cleared first; a file that cannot be deleted is skipped
    ''' and the rest are still tried.
    ''' </summary>
    Private Sub CleanUpTemp()
        Dim sTempFiles() As String
        Dim i As Integer
        Dim d As FileAttributes

        Try
            sTempFiles = Directory.GetFiles(Path.GetTempPath, "~twtTemp*.*")

            For i = 0 To sTempFiles.Length - 1
                Try
                    d = System.IO.File.GetAttributes(sTempFiles(i))

                    If CBool(d And FileAttributes.ReadOnly = FileAttributes.ReadOnly) Then
                        d = d And Not FileAttributes.ReadOnly
                        System.IO.File.SetAttributes(sTempFiles(i), d)
                    End If

                    System.IO.File.Delete(sTempFiles(i))
                Catch ex As Exception
                    'Suppress this exception silently. Keep going anyway
                End Try
            Next
        Catch ex As Exception
            'Suppress exception silently. If we need to remove empty directories for temporary data files - this is the best time to that operation
        End Try
    End Sub

    Private Sub picExifInfo_Click(sender As Object, e As System.EventArgs) Handles picExifInfo.Click
        Try
            ShowExif(sTwtTemp)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the EXIF window in view-only mode for the given path, dims this form while it is open
    ''' and disposes the window afterwards.
    ''' </summary>
    Friend Sub ShowExif(sPath As String)
        'Purpose:   Redisplay the Exif Info for this photo

        Try
            Dim fExif As New fExifInfo
            fExif.sImgPath = sPath
            fExif.bViewOnly = True
            Me.Opacity = 0.4
            fExif.ShowDialog()
            Me.Opacity = 1
            fExif.Dispose()
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub picPhoto_Click(sender As Object, e As System.EventArgs) Handles picPhoto.Click
        Try
            ShowTwtFullScreen(sTwtTemp)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every edit. Setting txTwtText.Text inside this handler raises TextChanged again, so
    ''' each rewrite below is reprocessed by a nested call before the outer call goes on.
    ''' </summary>
    Private Sub txTwtText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txTwtText.TextChanged
        Try

            Dim iChars As Integer
            Dim bAtEnd As Boolean
            Dim iCursorPos As Integer = txTwtText.SelectionStart
            ' Caret position and whether it sat at the end are captured before any rewrite, since
            ' setting Text resets the caret.
            bAtEnd = (txTwtText.SelectionStart = txTwtText.Text.Length)

            'Correct unwanted spacing right away
            While txTwtText.Text.Length > 0 AndAlso txTwtText.Text(0) = " "c
                ' Leading spaces are removed one at a time, and the caret moves back one place per
                ' removed space.
                txTwtText.Text = txTwtText.Text.Substring(1)
                If iCursorPos > 0 Then iCursorPos -= 1
                txTwtText.SelectionStart = iCursorPos
            End While

            ' Line feeds, tabs and carriage returns are each turned into spaces by one Replace, so
            ' each loop runs once; the caret moves back only one place per kind of character,
            ' however many were replaced.
            While txTwtText.Text.IndexOf(Chr(10)) > -1
                If iCursorPos > 0 Then iCursorPos -= 1
                txTwtText.Text = txTwtText.Text.Replace(Chr(10), " ")
                txTwtText.SelectionStart = iCursorPos
            End While

            While txTwtText.Text.IndexOf(Chr(9)) > -1
                If iCursorPos > 0 Then iCursorPos -= 1
                txTwtText.Text = txTwtText.Text.Replace(Chr(9), " ")
                txTwtText.SelectionStart = iCursorPos
            End While


            While txTwtText.Text.IndexOf(Chr(13)) > -1
                If iCursorPos > 0 Then iCursorPos -= 1
                txTwtText.Text = txTwtText.Text.Replace(Chr(13), " ")
                txTwtText.SelectionStart = iCursorPos
            End While

            'Correct unwanted spacing right away
            If txTwtText.Text.EndsWith("  ") Then
                ' A trailing double space turns every double space in the text into one and forces
                ' the caret to the end: "a  b  " becomes "a b ".
                txTwtText.Text = txTwtText.Text.Replace("  ", " ")
                bAtEnd = True
            End If

            ' Link shortening only looks at words the user has finished, that is, words followed
            ' by a space.
            If bShortenLinks Then
                Dim sWords() As String = txTwtText.Text.Split(" "c)

                For i As Integer = 0 To sWords.Length - 1
                    ' Adding one space to each word makes the running total of lengths equal each
                    ' word's start index: "ab cd " splits into "ab", "cd" and "", which start at
                    ' 0, 3 and 6.
                    sWords(i) &= " "
                Next

                Dim iPos As Integer = 0
                Dim lstTweetWords As New List(Of twtTweetWord)

                For i As Integer = 0 To sWords.Length - 1
                    lstTweetWords.Add(New twtTweetWord(sWords(i).Trim, iPos, iPos + sWords(i).Length))
                    iPos += sWords(i).Length
                Next

                Dim sLnk As String

                For Each oTwtWord In lstTweetWords
                    ' Only a word whose next character in the text is a space is considered, so a
                    ' link still being typed is left alone.
                    If txTwtText.Text.Length > oTwtWord.StartIDX + oTwtWord.Word.Trim.Length AndAlso txTwtText.Text(oTwtWord.StartIDX + oTwtWord.Word.Trim.Length) = " "c Then
                        ' Words already carrying one of the two shortener prefixes are skipped, so
                        ' a short link is not shortened again.
                        If Not oTwtWord.Word.StartsWith("http://bit.ly") AndAlso Not oTwtWord.Word.StartsWith("http://t.co/") AndAlso twtTweetWord.IsLink(oTwtWord.Word) Then
                            sLnk = twtTweetWord.getShortURL(twtTweetWord.GetLongURL(oTwtWord.Word))
                            If sLnk.Length > 0 Then
                                ' The text is rebuilt around the short link with single spaces and
                                ' a trailing space. Only one link is replaced per pass; setting
                                ' Text reruns this handler, which then finds the next one. An
                                ' empty result from the shortener leaves the text unchanged.
                                txTwtText.Text = txTwtText.Text.Substring(0, oTwtWord.StartIDX).Trim & " " & sLnk.Trim & " " & txTwtText.Text.Substring(oTwtWord.StartIDX + oTwtWord.Word.Trim.Length).Trim & " "
                                Exit For
                            End If
                        End If
                    End If
                Next
            Else
                'Do nothing - don't shorten links
            End If

            ' The count left is 117 minus the text length, the media limit named in the warning
            ' below: a 120-character text gives -3 and shows the warning.
            iChars = 117 - CalcTweetLength()
            lbCharsLeft.Text = "Characters Left: " & iChars.ToString

            If iChars < 0 Then
                lbCharsLeft.ForeColor = Color.FromArgb(253, 187, 187)
                sbarExMsg.Text = "Your tweet is too long, it will be truncated !!!   (When you attach media, you have only 117 characters left)"
            Else
                lbCharsLeft.ForeColor = Color.Silver
                ' Clearing the status bar here also clears any other message shown there, such as
                ' an account error.
                sbarExMsg.Text = ""
            End If

            If bAtEnd Then
                ' The caret goes to the end when the user was typing at the end or a double space
                ' was collapsed.
                txTwtText.SelectionStart = txTwtText.Text.Length
            End If

            ' Tweet is enabled only while the text holds something other than spaces.
            cmdTweet.Enabled = (txTwtText.Text.Trim.Length > 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flipping EXIF removal also changes how the GPS box is drawn and whether it responds.
    ''' </summary>
    Private Sub picRemoveEXIF_Click(sender As Object, e As System.EventArgs) Handles lbRemoveEXIF.Click, picRemoveEXIF.Click
        Try
            bRemExif = Not (bRemExif)
            SyncOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicks are ignored while EXIF removal is on, matching the undecided image SyncOptions shows
    ''' then.
    ''' </summary>
    Private Sub picRemoveGPS_Click(sender As Object, e As System.EventArgs) Handles lbRemoveGPS.Click, picRemoveGPS.Click
        Try
            If Not bRemExif Then
                'GPS will be removed by default with EXIF
                bRemGPS = Not (bRemGPS)
                SyncOptions()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picShortLinks_Click(sender As Object, e As System.EventArgs) Handles picShortLinks.Click, lbShortLinks.Click
        Try
            bShortenLinks = Not bShortenLinks
            SyncOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Counts characters by splitting on spaces and adding a space back to every word but the last,
    ''' which sums to the text's full length: "ab cd" gives "ab " plus "cd", 5. Text that is blank
    ''' or all spaces counts as 0, and any error also returns 0.
    ''' </summary>
    Private Function CalcTweetLength() As Integer
        Try
            Dim sWords() As String
            Dim iChars As Integer = 0
            Dim sTxt As String = txTwtText.Text

            If sTxt.Trim.Length = 0 Then Return 0

            sWords = txTwtText.Text.Split(" "c)

            For i As Integer = 0 To sWords.Length - 1
                If i < sWords.Length - 1 Then
                    sWords(i) &= " "
                End If
                iChars += sWords(i).Length
            Next

            Return iChars
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Shrinks the photo until it is at most 3,000,000 bytes, removes EXIF or GPS as chosen,
    ''' encodes the result to bytes, fills Tokens from the active account and posts the text with
    ''' the image. On success the form closes with OK; any error is shown in a message box and the
    ''' form stays open.
    ''' </summary>
    Private Sub cmdTweet_Click(sender As Object, e As System.EventArgs) Handles cmdTweet.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            sbarExMsg.Text = ""
            sbarStatus.Text = "Sending Twee - Please Wait . . ."

            Dim sPhotoToUpload As String = sTwtTemp, sFinalPhoto As String = ""
            Dim fPhotoToUpload As FileInfo = New FileInfo(sPhotoToUpload)
            Dim iMaxSize As Integer = 0

            If (IsNothing(picPhoto.Image)) Then _
                Throw New ArgumentException("Invalid Image Exception (753)")

            If (picPhoto.Image.Width > picPhoto.Image.Height) Then
                iMaxSize = picPhoto.Image.Width
            Else
                iMaxSize = picPhoto.Image.Height
            End If

            ' Each pass scales the longer side by the limit divided by the current file size: a
            ' 6,000,000-byte 4000x3000 photo gets ratio 0.5 and becomes 2000x1500. The loop
            ' repeats until the new file is small enough.
            While fPhotoToUpload.Length > 3000000
                sFinalPhoto = ResizeTweetPhoto(sPhotoToUpload, 3000000 / fPhotoToUpload.Length)
                ' ResizeTweetPhoto returns its source path on failure, so an unchanged path means
                ' the resize failed; throwing here stops the loop from running forever.
                If sPhotoToUpload.ToLower = sFinalPhoto.ToLower Then Throw New ApplicationException("Photo Resize - Failure (754)")
                ' When a new file was written, the file it was made from is deleted, unless it is
                ' the dialog's own copy sTwtTemp, which a second Tweet and the other buttons read.
                If sPhotoToUpload.ToLower <> sTwtTemp.ToLower Then File.Delete(sPhotoToUpload)
                sPhotoToUpload = sFinalPhoto
                fPhotoToUpload = New FileInfo(sPhotoToUpload)
            End While

            ' EXIF removal takes precedence, and GPS wiping is only tried when EXIF is kept. A
            ' failed EXIF scrub or GPS wipe aborts the send.
            If bRemExif Then
                ' The scrubbed copy goes to a new ~PHM temp file; the file chosen so far stays on
                ' disk.
                Dim sPathNoEXIF As String = EXIF_Scrubber.JPEG_ExifScrub(sPhotoToUpload, commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", System.IO.Path.GetExtension(sPhotoToUpload), 0))
                If sPathNoEXIF.Length > 0 AndAlso File.Exists(sPathNoEXIF) Then
                    sPhotoToUpload = sPathNoEXIF
                Else
                    Throw New ApplicationException("EXIF Removal Failed (677)")
                End If
            ElseIf bRemGPS Then
                'Read EXIF data
                Dim oProps As ExifPropertyCollection = ExifUtils.Exif.IO.ExifReader.GetExifData(sPhotoToUpload)
                'Remove GPS info but leave the rest of the EXIF intact
                Dim sGPSWiped As String = WipeTweetGPS(sPhotoToUpload, oProps)
                If sGPSWiped.Length > 0 AndAlso File.Exists(sGPSWiped) Then
                    sPhotoToUpload = sGPSWiped
                End If
            End If

            ' The upload is re-read from the chosen file and encoded from the bitmap: JPEG at the
            ' photo's quality less 10, any other type as PNG.
            Dim iImgType As Integer = exifBasicInfo.GetImageType(sPhotoToUpload)
            Dim fs As FileStream = File.Open(sPhotoToUpload, FileMode.Open, System.IO.FileAccess.Read)
            Dim photoToUplBMP As Bitmap = CType(Bitmap.FromStream(fs, False, False), Bitmap)

            Dim imageData() As Byte = BitmapToBytes(photoToUplBMP, iImgType, oExifExtended.ImageQuality)
            photoToUplBMP.Dispose()
            fs.Close()

            'tweet!
            Dim uAuthInfo As twtUserAuthInfo = photoManager.UserAuthInfo

            ' A blank token secret stops the send before Tokens are filled.
            If uAuthInfo.UserAccessToken.TokenSecret.Trim.Length = 0 Then
                Throw New ApplicationException("Invalid User Credentials (761)")
            End If

            Tokens.AccessToken = uAuthInfo.UserAccessToken.Token
            Tokens.AccessTokenSecret = uAuthInfo.UserAccessToken.TokenSecret
            Tokens.ConsumerKey = uAuthInfo.AppAccessKey
            Tokens.ConsumerSecret = uAuthInfo.AppAccessSecret
            uAuthInfo = Nothing

            Dim twtOptions As New StatusUpdateOptions()
            Dim TweetText As String = txTwtText.Text

            ' Text is cut to 140 characters before sending; the 117 count shown while typing only
            ' warns.
            If TweetText.Length > 140 Then TweetText = TweetText.Substring(0, 140)

            Dim statusUpdate As TwitterResponse(Of TwitterStatus) = TwitterStatus.UpdateWithMedia(Tokens, TweetText, imageData, twtOptions)

            If statusUpdate.Result = RequestResult.Success Then
                PlayTweetOK()
                Me.Cursor = Cursors.Default
                ' Setting DialogResult closes the form when it was shown modally; the Close below
                ' covers the other case.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                PlayTweetFail()
                ' The service's error message reaches the user through the message box in the
                ' catch below.
                Throw New ApplicationException(statusUpdate.ErrorMessage)
            End If


            Me.Cursor = Cursors.Default
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Plays the success sound from resources; any error in loading or playing is swallowed.
    ''' </summary>
    Friend Sub PlayTweetOK()
        Try
            Dim sndTwtOK As New Media.SoundPlayer

            sndTwtOK.Stream = My.Resources.tweet
            sndTwtOK.Load()
            ' Mono's player spins without end when there is no sound device, so it plays only with one.
            If IsNothing(Type.GetType("Mono.Runtime")) OrElse Directory.Exists("/dev/snd") Then sndTwtOK.Play()
            sndTwtOK.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub PlayTweetFail()
        Try
            Dim sndTwtOK As New Media.SoundPlayer

            sndTwtOK.Stream = My.Resources._error
            sndTwtOK.Load()
            If IsNothing(Type.GetType("Mono.Runtime")) OrElse Directory.Exists("/dev/snd") Then sndTwtOK.Play()
            sndTwtOK.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes a scaled copy of the photo to a new ~twtTemp file in the temp folder and returns its
    ''' path; on any failure it returns sSource, which the caller treats as failure. BMP, GIF, JPEG,
    ''' TIFF and PNG are handled, each saved as the type it was read as.
    ''' </summary>
    Private Function ResizeTweetPhoto(ByVal sSource As String, ByVal sngRatio As Single) As String
        Dim oFs As System.IO.FileStream
        Dim bmpOriginal As Bitmap
        Dim sTargetPath As String = ""

        Try
            Dim sExt As String = "", iNewSize As Integer
            Dim iWidth As Integer, iHeight As Integer, iImgType As Integer
            Dim oGr As Graphics
            Dim oEncoder As Imaging.ImageCodecInfo
            Dim bmpResized As Bitmap

            'Let's make sure we have something to resize
            If sSource.Length = 0 OrElse Not File.Exists(sSource) Then _
                        Throw New ApplicationException("Photo Resize - Failure (Invalid Source File - 738)")

            iImgType = exifBasicInfo.GetImageType(sSource)

            Dim oImagingEncoders() As System.Drawing.Imaging.ImageCodecInfo = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()

            Select Case iImgType
                Case exifBasicInfo.exImageType.BMP
                    ' The encoder is taken by a fixed position in the array GetImageEncoders
                    ' returns, one position per image type.
                    oEncoder = oImagingEncoders(0)
                Case exifBasicInfo.exImageType.GIF
                    oEncoder = oImagingEncoders(2)
                Case exifBasicInfo.exImageType.JPEG
                    oEncoder = oImagingEncoders(1)
                Case exifBasicInfo.exImageType.TIFF
                    oEncoder = oImagingEncoders(3)
                Case exifBasicInfo.exImageType.PNG
                    oEncoder = oImagingEncoders(4)
                Case Else
                    Throw New ApplicationException("Image sizing not supported for this image format (760)")
            End Select

            sTargetPath = commLib.NextFileName(Path.GetTempPath, "~twtTemp", Path.GetExtension(sSource), 0).Replace("\\", "\")

            oFs = System.IO.File.Open(sSource, Mode:=FileMode.Open, Access:=FileAccess.Read)
            bmpOriginal = CType(Bitmap.FromStream(oFs, False, False), Bitmap)

            iWidth = bmpOriginal.Width
            iHeight = bmpOriginal.Height

            iNewSize = 0

            If bmpOriginal.Width >= bmpOriginal.Height Then
                ' The longer side is scaled by the ratio and rounded to an Integer, and the other
                ' side keeps the aspect ratio by integer division: 3000x4000 at 0.5 gives a height
                ' of 2000 and a width of 3000*2000\4000 = 1500.
                iNewSize = bmpOriginal.Width * sngRatio
                iHeight = (bmpOriginal.Height * iNewSize) \ bmpOriginal.Width
                iWidth = iNewSize
            Else
                iNewSize = bmpOriginal.Height * sngRatio
                iWidth = (bmpOriginal.Width * iNewSize) \ bmpOriginal.Height
                iHeight = iNewSize
            End If

            ' An indexed photo (an 8-bit grey JPEG) is drawn into a 24-bit one: Graphics cannot draw
            ' into an indexed bitmap. A photo with no resolution unit reads 0, which SetResolution refuses.
            bmpResized = New Bitmap(iWidth, iHeight, If((bmpOriginal.PixelFormat And Imaging.PixelFormat.Indexed) <> 0, Imaging.PixelFormat.Format24bppRgb, bmpOriginal.PixelFormat))
            If bmpOriginal.HorizontalResolution > 0 AndAlso bmpOriginal.VerticalResolution > 0 Then bmpResized.SetResolution(bmpOriginal.HorizontalResolution, bmpOriginal.VerticalResolution)
            oGr = Graphics.FromImage(bmpResized)
            ' Bicubic interpolation keeps detail when the photo is scaled down.
            oGr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            Dim srcRge As Rectangle
            Dim trgRge As Rectangle

            srcRge = New Rectangle(0, 0, bmpOriginal.Width, bmpOriginal.Height)
            trgRge = New Rectangle(0, 0, iWidth, iHeight)


            oGr.DrawImage(bmpOriginal, trgRge, srcRge, System.Drawing.GraphicsUnit.Pixel)
            'Copy rotation and photo information to new image

            Dim tPrp As Imaging.PropertyItem

            ' Copying the property items carries orientation and camera data over; the two
            ' pixel-dimension tags are then rewritten with the new size.
            For Each tPrp In bmpOriginal.PropertyItems()
                ' Mono's libgdiplus refuses property items on a new bitmap: the photo is then sent without them.
                Try
                    bmpResized.SetPropertyItem(tPrp)
                Catch exPrp As Exception
                    Continue For
                End Try
                If tPrp.Id = &HA002 Then
                    'PHOTO_DIMENSION_X
                    'Update photo's dimensions
                    clsEXIFHelper.SetPropValue(bmpResized, &HA002, 3, bmpResized.Width, "")
                ElseIf tPrp.Id = &HA003 Then
                    'PHOTO_DIMENSION_Y
                    clsEXIFHelper.SetPropValue(bmpResized, &HA003, 3, bmpResized.Height, "")
                End If
            Next

            bmpOriginal.Dispose()
            oFs.Close()
            oFs.Dispose()

            If sTargetPath.Length = 0 Then _
                            Throw New ApplicationException("Invalid target path (811)")

            ' A leftover file with the same name is deleted first so Save writes a fresh file.
            If System.IO.File.Exists(sTargetPath) Then
                System.IO.File.Delete(sTargetPath)
            End If

            ' The quality parameter of 100 is passed to whichever encoder was chosen, not only to
            ' JPEG.
            Dim jEncoderParams As System.Drawing.Imaging.EncoderParameters = New Imaging.EncoderParameters(1)

            ' Set the quality.
            jEncoderParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, 100)
            ' Save the resized photo and clean up.
            bmpResized.Save(sTargetPath, oEncoder, jEncoderParams)

            bmpResized.Dispose()

            Return sTargetPath

        Catch ex As Exception
            If Not IsNothing(bmpOriginal) Then bmpOriginal.Dispose()
            If Not IsNothing(oFs) Then oFs.Dispose()
            ' Only the source bitmap and stream are released here; returning sSource signals
            ' failure to cmdTweet_Click.
            Return sSource
        End Try
    End Function

    ''' <summary>
    ''' GPS values are overwritten with blanks or zero rationals rather than removed. Only the GPS
    ''' tags present in the source are written. With no GPS tags the source path is returned; an
    ''' error goes to the caller.
    ''' </summary>
    Private Function WipeTweetGPS(ByVal sSourcePath As String, cRProps As ExifPropertyCollection) As String
        Dim sTempPath As String = ""
        Dim oGPSItemsOnly As New ExifPropertyCollection()

        Try

            'Lets create a list of the GPS EXIF items
            Dim sGPSProps() As ExifTag = {ExifTag.GPSLatitudeRef, ExifTag.GPSLatitude, ExifTag.GPSLongitudeRef,
                                          ExifTag.GPSLongitude, ExifTag.GPSAltitudeRef, ExifTag.GPSAltitude,
                                          ExifTag.GPSDateStamp, ExifTag.GPSTimeStamp, ExifTag.GPSSatellites,
                                          ExifTag.GPSMapDatum}

            ' Tag values are changed in place on the caller's collection, and only the changed GPS
            ' items are gathered for writing. Latitude, longitude and time stamp become three zero
            ' rationals, altitude one zero rational, the altitude reference 0, and the text tags
            ' empty strings.
            For Each eProp In cRProps
                Select Case eProp.Tag
                    Case ExifTag.GPSLatitudeRef
                        eProp.Value = ""
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSLatitude
                        Dim rLatitude() As Rational(Of UInteger) = {New Rational(Of UInteger), New Rational(Of UInteger), New Rational(Of UInteger)}
                        eProp.Value = rLatitude
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSLongitudeRef
                        eProp.Value = ""
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSLongitude
                        Dim rLongitude() As Rational(Of UInteger) = {New Rational(Of UInteger), New Rational(Of UInteger), New Rational(Of UInteger)}
                        eProp.Value = rLongitude
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSAltitudeRef
                        eProp.Value = 0
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSAltitude
                        eProp.Value = New Rational(Of UInteger)
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSDateStamp
                        eProp.Value = ""
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSTimeStamp
                        Dim rTimeStamp() As Rational(Of UInteger) = {New Rational(Of UInteger), New Rational(Of UInteger), New Rational(Of UInteger)}
                        eProp.Value = rTimeStamp
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSSatellites
                        eProp.Value = ""
                        oGPSItemsOnly.Add(eProp)

                    Case ExifTag.GPSMapDatum
                        eProp.Value = ""
                        oGPSItemsOnly.Add(eProp)

                End Select
            Next

            ' The wiped copy goes to a new ~PHM temp file, written from the source with just the
            ' gathered GPS items.
            sTempPath = commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", System.IO.Path.GetExtension(sSourcePath), 0).Replace("\\", "\")

            If oGPSItemsOnly.Count > 0 Then
                ExifUtils.Exif.IO.ExifWriter.AddExifData(sSourcePath, sTempPath, oGPSItemsOnly)
                WipeTweetGPS = sTempPath
            Else
                WipeTweetGPS = sSourcePath
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Encodes the bitmap into a byte array for the upload: JPEG at quality iQuality less 10 (the
    ''' default 100 gives 90), every other type as PNG. The bitmap passed in is disposed here.
    ''' </summary>
    Private Function BitmapToBytes(bmpSource As Bitmap, iImgType As Integer, Optional iQuality As Integer = 100) As Byte()
        Try
            Dim byteArray() As Byte
            Dim stream As New MemoryStream

            Select Case iImgType
                Case exifBasicInfo.exImageType.JPEG
                    Dim iEncoders() As Imaging.ImageCodecInfo
                    Dim jpgEncoder As Imaging.ImageCodecInfo
                    Dim EncoderParams As Imaging.EncoderParameters

                    iEncoders = Imaging.ImageCodecInfo.GetImageEncoders()

                    ' Figure out the ImageCodecInfo object that describes JPEG encoding.
                    jpgEncoder = iEncoders(1)

                    ' Set the quality.
                    EncoderParams = New Imaging.EncoderParameters(1)
                    ' Ten points below the given quality, so an ImageQuality of 90 is uploaded at
                    ' 80.
                    EncoderParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, iQuality - 10)
                    ' Save the thumbnail and clean up.
                    bmpSource.Save(stream, jpgEncoder, EncoderParams)
                Case Else
                    bmpSource.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
            End Select


            byteArray = stream.ToArray()
            bmpSource.Dispose()
            stream.Close()

            Return byteArray
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
