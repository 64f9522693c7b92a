' A borderless dialog for composing and posting a short status update to Twitter through the
' Twitterizer library, on behalf of an account picked from a combo box. On load it gives the form
' rounded top corners and fills the combo from photoManager.AuthorizedUsers. Selecting an entry
' stores it as photoManager.UserAuthInfo and shows that user's details, and cmdTweet_Click later
' reads the same UserAuthInfo to fill Tokens before calling TwitterStatus.Update. While the user
' types, txTwtText_TextChanged normalizes whitespace, can swap finished links for short URLs, and
' updates the character counter and the Tweet button. The form is moved by dragging the lbDragBar
' label, with the start points kept in fields between the mouse events.
Imports Twitterizer

Public Class fTweetCylaZa
    ''' <summary>
    ''' When True, txTwtText_TextChanged replaces each finished link with a short URL; clicking
    ''' picShortLinks or lbShortLinks toggles it, and SyncOptions mirrors it as a checkbox image.
    ''' </summary>
    Friend bShortenLinks As Boolean = True
    Private oTk As OAuthTokens
    Private bDrag As Boolean = False 'Are we in drag mode?
    ''' <summary>
    ''' pntMStart holds the cursor's screen position at the press and pntFStart the form's location
    ''' then; MouseMove adds the cursor's offset from pntMStart to pntFStart.
    ''' </summary>
    Private pntMStart As Point
    Private pntFStart As Point


    ''' <summary>
    ''' Never returns Nothing: an empty OAuthTokens is created on first read, and cmdTweet_Click
    ''' overwrites all four credential fields before each post.
    ''' </summary>
    Friend Property Tokens() As OAuthTokens
        Get
            If IsNothing(oTk) Then oTk = New OAuthTokens
            Return oTk
        End Get
        Set(ByVal value As OAuthTokens)
            oTk = value
        End Set
    End Property



    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                ' Screen coordinates stay valid while the form, and the label with it, moves under
                ' the cursor; label-relative coordinates would shift with every move.
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pt1 As Point 'Current mouse position
                Dim i1 As Integer
                Dim i2 As Integer

                'Regardless of where the control is clicked on the label, we want the left
                'click to be at the same relative location once the label is moved.
                'Therefore, the X and Y co-ordinates within the label must be subtracted
                'from the final location calculation.
                pt1 = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                ' Example: pressed at screen (500,300) with the form at (400,250); cursor now at
                ' (520,310) gives Left 420 and Top 260.
                i1 = pt1.X - pntMStart.X
                Me.Left = pntFStart.X + i1
                i2 = pt1.Y - pntMStart.Y
                Me.Top = pntFStart.Y + i2
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' Releasing the mouse raises opacity back to at least 0.99 through FadeIn.
            FadeIn(1)
        Catch ex As Exception
            ' Clears drag mode and forces full opacity so a failure can't leave the form half
            ' transparent or following the cursor.
            bDrag = False
            Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Lowers opacity in steps of 0.001 until it reaches sngOpacity; after 600 ms it snaps to the
    ''' target so the loop ends. On a non-64-bit OS it sets full opacity and returns. The loop runs
    ''' on the calling thread, so the form handles no other messages until it ends.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim dtStart As DateTime = Now
            If Environment.Is64BitOperatingSystem = False Then
                Opacity = 1.0
                Exit Sub
            End If
            Do Until Opacity <= sngOpacity
                Opacity -= 0.001
                If Now.Subtract(dtStart).TotalMilliseconds > 600 Then Opacity = sngOpacity
            Loop
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Raises opacity by 0.002 per step until it reaches 0.99, snapping to 1 after 600 ms; starting
    ''' from 0.5 that takes 245 steps. On a non-64-bit OS opacity is set to 1.0 first, so the loop
    ''' exits at once. Afterwards TopMost is cleared.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim dtStart As DateTime = Now
            If Environment.Is64BitOperatingSystem = False Then
                Opacity = 1.0
            End If
            Do Until Opacity >= 0.99
                Opacity += 0.002
                If Now.Subtract(dtStart).TotalMilliseconds > 600 Then Opacity = 1
            Loop
            If Me.TopMost = True Then Me.TopMost = False
        Catch ex As Exception
            Opacity = 1.0
        End Try
    End Sub
    ''' <summary>
    ''' One handler for three pictures, dispatched on the sender's Name. picTwtUser only starts a
    ''' connection while no account is selected, and picAuthenticate always does.
    ''' </summary>
    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click, picTwtUser.Click, picAuthenticate.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case (pic.Name)
                Case picClose.Name
                    Me.Close()
                Case picTwtUser.Name
                    If (cmbTUsers.SelectedIndex = -1) Then
                        TwitterConnect()
                    End If
                Case picAuthenticate.Name
                    TwitterConnect()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SyncOptions()
        Try
            If bShortenLinks Then
                picShortLinks.Image = My.Resources.chkBox18Check
            Else
                picShortLinks.Image = My.Resources.chkBox18UnCheck
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs photoManager's authentication, rebuilds the combo, then selects the entry whose
    ''' access-token user id equals CurrentTwitterUser.Id, if that id is positive.
    ''' </summary>
    Private Sub TwitterConnect()
        Try
            photoManager.TwtAuthenticate()
            UpdateUserCombo()
            If photoManager.CurrentTwitterUser.Id > 0 Then
                For i As Integer = 0 To cmbTUsers.Items.Count - 1
                    If CType(cmbTUsers.Items(i), twtUserAuthInfo).UserAccessToken.UserId = photoManager.CurrentTwitterUser.Id Then
                        ' Setting SelectedIndex raises cmbTUsers_SelectedIndexChanged, which loads
                        ' and shows the user's details.
                        cmbTUsers.SelectedIndex = i
                        ' Setting i to Count ends the For once Next increments it, so the first
                        ' match wins.
                        i = cmbTUsers.Items.Count
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Together with the MouseEnter and MouseLeave handlers below, swaps each button's image
    ''' between its pressed, hover and normal resources.
    ''' </summary>
    Private Sub picClose_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown, picAuthenticate.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case (pic.Name)
                Case picClose.Name
                    pic.Image = My.Resources.ExitSquare50_MClick
                Case picAuthenticate.Name
                    pic.Image = My.Resources.btnTwtUnlock30_MClick
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter, picAuthenticate.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case (pic.Name)
                Case picClose.Name
                    pic.Image = My.Resources.ExitSquare50_MOver
                Case picAuthenticate.Name
                    pic.Image = My.Resources.btnTwtUnlock30_MOver
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave, picAuthenticate.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case (pic.Name)
                Case picClose.Name
                    pic.Image = My.Resources.ExitSquare50
                Case picAuthenticate.Name
                    pic.Image = My.Resources.btnTwtUnlock30
            End Select
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Clips the form to a path with rounded top corners and square bottom ones, then fills the
    ''' combo and the option image. Any failure shows its message and closes the form.
    ''' </summary>
    Private Sub fTweet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim iCorner As Integer = 40 'radius, so the size is actually doubled. as this is a circle with a 20px radius
            Dim p As New Drawing2D.GraphicsPath
            p.StartFigure()
            ' The arc from 180 to 270 degrees draws the top-left corner inside a 40×40 box.
            p.AddArc(New Rectangle(0, 0, iCorner, iCorner), 180, 90)
            ' With Width 400 the top edge runs from x 20 to x 360, where the top-right arc's 40×40
            ' box begins.
            p.AddLine(iCorner \ 2, 0, Me.Width - iCorner, 0)
            p.AddArc(New Rectangle(Me.Width - iCorner, 0, iCorner, iCorner), -90, 90)
            p.AddLine(Me.Width, iCorner \ 2, Me.Width, Me.Height)
            p.AddLine(Me.Width, Me.Height, 0, Me.Height)
            p.CloseFigure()
            Me.Region = New Region(p)
            p.Dispose()
            ' May set SelectedIndex, which raises SelectedIndexChanged and shows the user's
            ' details during load.
            UpdateUserCombo()
            SyncOptions()
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from photoManager.AuthorizedUsers.Values. Selection order: a single entry
    ''' is chosen; otherwise the entry matching UserAuthInfo's user id; otherwise the one matching
    ''' CurrentTwitterUser.Id; otherwise nothing stays selected.
    ''' </summary>
    Private Sub UpdateUserCombo()
        Try
            cmbTUsers.Items.Clear()
            For Each usr As twtUserAuthInfo In photoManager.AuthorizedUsers.Values
                cmbTUsers.Items.Add(usr)
            Next

            If cmbTUsers.Items.Count = 1 Then
                cmbTUsers.SelectedIndex = 0
            ElseIf photoManager.UserAuthInfo.UserAccessToken.UserId > 0 Then
                For i As Integer = 0 To cmbTUsers.Items.Count - 1
                    If CType(cmbTUsers.Items(i), twtUserAuthInfo).UserAccessToken.UserId = photoManager.UserAuthInfo.UserAccessToken.UserId Then
                        cmbTUsers.SelectedIndex = i
                        i = cmbTUsers.Items.Count
                    End If
                Next
            ElseIf photoManager.CurrentTwitterUser.Id > 0 Then
                For i As Integer = 0 To cmbTUsers.Items.Count - 1
                    If CType(cmbTUsers.Items(i), twtUserAuthInfo).UserAccessToken.UserId = photoManager.CurrentTwitterUser.Id Then
                        cmbTUsers.SelectedIndex = i
                        i = cmbTUsers.Items.Count
                    End If
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the message clears it, and the TextChanged handler then hides the bar.
    ''' </summary>
    Private Sub sbarExMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.Click
        Try
            sbarExMsg.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sbarExMsg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.TextChanged
        Try
            sbarExMsg.Visible = sbarExMsg.Text.Length > 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A valid selection becomes photoManager.UserAuthInfo, the account cmdTweet_Click posts as; an
    ''' index of -1 clears avatar, name, info and tooltip. Errors appear in the status bar.
    ''' </summary>
    Private Sub cmbTUsers_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTUsers.SelectedIndexChanged
        Try
            If cmbTUsers.SelectedIndex > -1 Then
                photoManager.UserAuthInfo = CType(cmbTUsers.SelectedItem, twtUserAuthInfo)
                photoManager.GetTwtUserDetails()
                ShowUserInfo()
            Else
                Me.picTwtUser.Image = Nothing
                cmbTUsers.Text = ""
                lbUserInfo.Text = ""
                ToolTip1.SetToolTip(picTwtUser, "")
            End If

        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Shows the avatar from ProfileImageLocation, "@" plus the screen name, and the name and
    ''' location on two lines, with the description as the avatar's tooltip. Exceptions go back to
    ''' the caller.
    ''' </summary>
    Private Sub ShowUserInfo()
        Try
            If IsNothing(photoManager.CurrentTwitterUser) Then
                Me.picTwtUser.Image = Nothing
                cmbTUsers.Text = ""
                lbUserInfo.Text = ""
                ToolTip1.SetToolTip(picTwtUser, "")
            Else
                Me.picTwtUser.Load(photoManager.CurrentTwitterUser.ProfileImageLocation)
                cmbTUsers.Text = "@" & photoManager.CurrentTwitterUser.ScreenName
                lbUserInfo.Text = photoManager.CurrentTwitterUser.Name & vbCrLf & photoManager.CurrentTwitterUser.Location
                Dim sDesc As String = photoManager.CurrentTwitterUser.Description
                ' A description over 40 characters with no carriage return is split at the first
                ' space at or after its midpoint: 60 characters searches from index 30, and a
                ' space at 33 becomes a line break.
                If (sDesc.Length > 40) AndAlso (sDesc.IndexOf(Chr(13)) = -1) Then
                    Dim iSpacePos = sDesc.IndexOf(" "c, sDesc.Length \ 2)
                    ' IndexOf returns -1 when no space follows the midpoint, and the text is then
                    ' left whole.
                    If iSpacePos > 0 Then sDesc = sDesc.Substring(0, iSpacePos) & vbCrLf & sDesc.Substring(iSpacePos + 1)
                End If
                ToolTip1.SetToolTip(picTwtUser, sDesc)
            End If
            ' Returns focus to the text box so typing can start at once.
            Me.txTwtText.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each assignment to Text inside this handler raises it again, so one keystroke can run
    ''' several nested passes; a pass that finds nothing to change makes no assignment, which ends
    ''' the nesting.
    ''' </summary>
    Private Sub txTwtText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTwtText.TextChanged
        Try
            Dim iCaret As Integer = Me.txTwtText.SelectionStart
            ' Taken before any edits, so the caret can be put back at the end once cleaning is
            ' done.
            Dim bAtEnd As Boolean = (txTwtText.SelectionStart = txTwtText.Text.Length)
            Do Until txTwtText.Text.Length = 0 OrElse Not txTwtText.Text(0) = " "c
                txTwtText.Text = txTwtText.Text.Substring(1)
                ' Each removed leading space moves the caret back one, never below zero.
                If iCaret > 0 Then
                    iCaret -= 1
                End If
                txTwtText.SelectionStart = iCaret
            Loop
            ' Replace swaps every line feed at once, so the body runs a single time; tabs and
            ' carriage returns below are handled the same way.
            While (txTwtText.Text.IndexOf(Chr(10)) > -1)
                If (iCaret > 0) Then
                    iCaret -= 1
                End If
                txTwtText.Text = txTwtText.Text.Replace(vbLf, " ")
                txTwtText.SelectionStart = iCaret
            End While
            While (txTwtText.Text.IndexOf(Chr(9)) > -1)
                If (iCaret > 0) Then
                    iCaret -= 1
                End If
                txTwtText.Text = txTwtText.Text.Replace(vbTab, " ")
                txTwtText.SelectionStart = iCaret
            End While
            While (txTwtText.Text.IndexOf(Chr(13)) > -1)
                If (iCaret > 0) Then
                    iCaret -= 1
                End If
                txTwtText.Text = txTwtText.Text.Replace(vbCr, " ")
                txTwtText.SelectionStart = iCaret
            End While

            ' When the text ends in two spaces, every double space in it becomes one and the caret
            ' goes to the end: "a  b  " becomes "a b ".
            If txTwtText.Text.EndsWith("  ") Then
                txTwtText.Text = txTwtText.Text.Replace("  ", " ")
                bAtEnd = True
            End If
            If bShortenLinks Then
                Dim sWords() As String = txTwtText.Text.Split(" "c)
                For i As Integer = 0 To (sWords.Length) - 1
                    sWords(i) &= " "
                Next
                Dim iPos As Integer = 0
                Dim tWords As New List(Of twtTweetWord)
                For i As Integer = 0 To (sWords.Length) - 1
                    tWords.Add(New twtTweetWord(sWords(i).Trim, iPos, iPos + sWords(i).Length))
                    iPos += sWords(i).Length
                Next
                For Each t As twtTweetWord In tWords
                    ' Only a word followed by a space counts as finished; a link still being typed
                    ' at the very end is left alone until a space follows it.
                    If txTwtText.Text.Length > (t.StartIDX + t.Word.Trim.Length) Then
                        If txTwtText.Text(t.StartIDX + t.Word.Trim.Length) = " "c AndAlso _
                            Not t.Word.StartsWith("http://bit.ly") AndAlso _
                            Not t.Word.StartsWith("http://t.co/") AndAlso _
                            twtTweetWord.IsLink(t.Word) Then
                            ' An empty short URL leaves the text unchanged.
                            Dim sShort As String = twtTweetWord.getShortURL(twtTweetWord.GetLongURL(t.Word))
                            If sShort.Length > 0 Then
                                ' An empty prefix leaves a leading space here, which the
                                ' leading-space loop removes in the nested pass.
                                txTwtText.Text = txTwtText.Text.Substring(0, t.StartIDX).Trim & " " & sShort.Trim & " " & txTwtText.Text.Substring(t.StartIDX + t.Word.Trim.Length).Trim & " "
                                ' The re-entered call handles any remaining links with fresh
                                ' word offsets, so this pass stops here.
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
            ' Counts down from 130: a 125-character text shows "Characters Left: 5", and any
            ' negative count turns the label pink and shows the warning.
            Dim iChars As Integer = 130 - CalcTweetLength()
            lbCharsLeft.Text = "Characters Left: " & iChars.ToString
            If iChars < 0 Then
                lbCharsLeft.ForeColor = Color.FromArgb(253, 187, 187)
                sbarExMsg.Text = "Your tweet is too long, it will be truncated !!!   (#phMan40 hashtag will be automatically inserted into your tweet)"
            Else
                lbCharsLeft.ForeColor = Color.Silver
                sbarExMsg.Text = ""
            End If
            If bAtEnd Then
                txTwtText.SelectionStart = txTwtText.Text.Length
            End If
            ' The Tweet button needs at least one character that is not a space.
            Me.cmdTweet.Enabled = (txTwtText.Text.Trim.Length > 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picShortLinks_Click(sender As System.Object, e As System.EventArgs) Handles picShortLinks.Click, lbShortLinks.Click
        Try
            bShortenLinks = Not bShortenLinks
            SyncOptions()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splitting on spaces and adding a space back to every word but the last rebuilds the full
    ''' text, so the result equals Text.Length, except that text of spaces only gives 0.
    ''' </summary>
    Private Function CalcTweetLength() As Integer
        Try
            Dim iTLen As Integer = 0
            Dim sTmp = txTwtText.Text
            If sTmp.Trim.Length = 0 Then Return 0
            Dim sWords() As String = txTwtText.Text.Split(" "c)
            For i As Integer = 0 To (sWords.Length) - 1
                If i < (sWords.Length - 1) Then sWords(i) &= " "
                iTLen += sWords(i).Length
            Next
            Return iTLen
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Copies the selected account's token and the app key and secret into Tokens, refusing a blank
    ''' token secret. It trims the text, posts it with TwitterStatus.Update and closes on success;
    ''' any failure shows a message box and keeps the form open.
    ''' </summary>
    Private Sub cmdTweet_Click(sender As System.Object, e As System.EventArgs) Handles cmdTweet.Click
        Try
            Cursor = Cursors.WaitCursor
            sbarExMsg.Text = ""
            sbarStatus.Text = "Sending Twee - Please Wait . . ."
            With photoManager.UserAuthInfo
                If (.UserAccessToken.TokenSecret.Trim.Length = 0) Then Throw New ApplicationException("Invalid User Credentials (761)")
                Tokens.AccessToken = .UserAccessToken.Token
                Tokens.AccessTokenSecret = .UserAccessToken.TokenSecret
                Tokens.ConsumerKey = .AppAccessKey
                Tokens.ConsumerSecret = .AppAccessSecret
            End With
            Dim options As New StatusUpdateOptions()
            Dim sTmp = txTwtText.Text
            ' Example: 150 characters without the tag are cut to 140, then to 130, and the
            ' 9-character " #phMan40" makes 139. Text that already contains the tag, compared
            ' case-insensitively, is only cut to 140.
            If sTmp.Length > 140 Then sTmp = sTmp.Substring(0, 140)
            If sTmp.ToLower.IndexOf(" #phMan40".ToLower) = -1 Then
                If (sTmp.Length > 130) Then sTmp = sTmp.Substring(0, 130)
                sTmp &= " #phMan40"
            End If
            Dim Response As TwitterResponse(Of TwitterStatus) = TwitterStatus.Update(Tokens, sTmp, options)

            If Response.Result = RequestResult.Success Then
                'Success
                PlayTweetOK()
                Cursor = Cursors.Default
                ' Setting DialogResult ends a form shown with ShowDialog; the Close below also
                ' covers a form shown without it.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                PlayTweetFail()
                ' Caught by this method's own Catch, which shows the service's error message.
                Throw New ApplicationException(Response.ErrorMessage)
            End If
            Cursor = Cursors.Default
            Me.Close()
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Loads the embedded tweet sound into a SoundPlayer and starts it, then disposes the player;
    ''' any error is ignored.
    ''' </summary>
    Friend Sub PlayTweetOK()
        Try
            Dim sndPlayer As New System.Media.SoundPlayer
            sndPlayer.Stream = My.Resources.tweet
            sndPlayer.Load()
            ' Mono's player spins without end when there is no sound device, so it plays only with one.
            If IsNothing(Type.GetType("Mono.Runtime")) OrElse IO.Directory.Exists("/dev/snd") Then sndPlayer.Play()
            sndPlayer.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Plays the embedded error sound under the same sound-device condition as PlayTweetOK.
    ''' </summary>
    Friend Sub PlayTweetFail()
        Try
            Dim sndPlayer As New System.Media.SoundPlayer
            sndPlayer.Stream = My.Resources._error
            sndPlayer.Load()
            If IsNothing(Type.GetType("Mono.Runtime")) OrElse IO.Directory.Exists("/dev/snd") Then sndPlayer.Play()
            sndPlayer.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
