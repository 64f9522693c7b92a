' Handles Twitter sign-in for the photo manager form and saves the result, along with button hover
' images, status-bar messages, help and menu handlers, and a tag class for tree nodes.
' TwtAuthenticate runs the OAuth PIN flow, then calls GetTwtUserDetails, UpdateAuthorizedUser and
' SaveLastUser in that order, all sharing Me.UserAuthInfo. InitializeTwitterObjects reverses this
' at startup: it reads LastUser.bin and AuthorizedUsers.bin from ApplicationDataPath.
' RateLimitUpdate keeps the 180-call and 15-call window counters current, and GetTwtUserDetails
' checks the 180-call counter before each request.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports Twitterizer

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all three picture buttons and picks the hover image from the sender's
    ''' name. The share image is assigned before the Select, so a button whose name matches no case
    ''' still shows the share hover image.
    ''' </summary>
    Private Sub picShare_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTweet.MouseEnter, picExifScrub.MouseEnter, picShare.MouseEnter

        Try
            Dim thisButton As PictureBox = CType(sender, PictureBox)
            thisButton.Image = My.Resources.btnShare30_MOver

            Select Case thisButton.Name
                Case Me.picShare.Name
                    thisButton.Image = My.Resources.btnShare30_MOver
                Case Me.picTweet.Name
                    thisButton.Image = My.Resources.btnTweet30_MOver
                Case Me.picExifScrub.Name
                    thisButton.Image = My.Resources.btnClearEXIF30_MOver
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the MouseEnter handler and restores the normal image, with the share image as the
    ''' fallback.
    ''' </summary>
    Private Sub picShare_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTweet.MouseLeave, picExifScrub.MouseLeave, picShare.MouseLeave

        Try
            Dim thisButton As PictureBox = CType(sender, PictureBox)
            thisButton.Image = My.Resources.btnShare30

            Select Case thisButton.Name
                Case Me.picShare.Name
                    thisButton.Image = My.Resources.btnShare30
                Case Me.picTweet.Name
                    thisButton.Image = My.Resources.btnTweet30
                Case Me.picExifScrub.Name
                    thisButton.Image = My.Resources.btnClearEXIF30
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the out-of-band OAuth flow. It gets a request token with the "oob" callback, shows the
    ''' authorization page in a dialog, and on OK exchanges the token plus AccessPIN for a user
    ''' access token. A cancel throws, and the catch block shows the message and resets the status
    ''' bar.
    ''' </summary>
    Friend Sub TwtAuthenticate()

        Try
            Dim fAuthorize As New twtAuthorize()
            WebAuthResponse = Me.UserAuthInfo

            With WebAuthResponse
                .AppAuthorizationToken = OAuthUtility.GetRequestToken(.AppAccessKey, .AppAccessSecret, "oob")

                fAuthorize.webBrowse.Navigate(OAuthUtility.BuildAuthorizationUri(.AppAuthorizationToken.Token))
                Dim authResult As DialogResult = fAuthorize.ShowDialog()
                ' The dialog can be disposed here because its result is already stored in
                ' authResult.
                fAuthorize.Dispose()
                If authResult = DialogResult.OK Then
                    Me.sbarExMsg.Text = "Authentication PIN: " & .AccessPIN
                Else
                    Throw New ApplicationException("Twitter Authorization Failed or Canceled by User")
                End If

                ' This call must come after the dialog, because it needs both the request token
                ' and the PIN entered during authorization.
                .UserAccessToken = OAuthUtility.GetAccessToken(.AppAccessKey, .AppAccessSecret, .AppAuthorizationToken.Token, .AccessPIN)

            End With

            ' Only a positive UserId counts as a completed sign-in that is stored back into
            ' UserAuthInfo.
            If WebAuthResponse.UserAccessToken.UserId > 0 Then
                Me.UserAuthInfo = WebAuthResponse
            End If

            ' UpdateAuthorizedUser reads ScreenName from UserAuthInfo, so it must run after the
            ' token is stored.
            Me.GetTwtUserDetails()

            UpdateAuthorizedUser()
            SaveLastUser()

            Me.sbarWait.Visible = False
            Me.sbarStatus.Text = "Ready"

        Catch ex As Exception
            Me.sbarExMsg.Text = ex.Message
            Me.sbarWait.Visible = False
            Me.sbarStatus.Text = "Ready"
        End Try

    End Sub

    Private Sub SaveLastUser()

        Try
            ' Replace collapses a doubled separator. For example, "C:\Data\" & "\LastUser.bin"
            ' gives "C:\Data\\LastUser.bin", which becomes "C:\Data\LastUser.bin".
            Dim userLastFileName As String = (Me.ApplicationDataPath & "\LastUser.bin").Replace("\\", "\")
            twtUserAuthInfo.SerializeUserAuthInfo(Me.UserAuthInfo, userLastFileName)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True whenever no exception occurs, even if Response.Result is not Success. In that
    ''' case CurrentTwitterUser keeps its previous value.
    ''' </summary>
    Friend Function GetTwtUserDetails() As Boolean

        Try
            ' Calls Show only while more than 5 calls remain in its 180-call window. At 5 or fewer
            ' it throws, the message goes to the status bar, and the function returns False.
            If Me.MyRateLimit180.CurrentRateLimit > 5 Then
                ' Builds request credentials from the user's access token pair and the
                ' application's consumer key and secret.
                Dim Tokens As New OAuthTokens()
                With Me.UserAuthInfo
                    Tokens.AccessToken = .UserAccessToken.Token
                    Tokens.AccessTokenSecret = .UserAccessToken.TokenSecret
                    Tokens.ConsumerKey = .AppAccessKey
                    Tokens.ConsumerSecret = .AppAccessSecret
                End With

                Dim Response As TwitterResponse(Of TwitterUser) = TwitterUser.Show(Tokens, Me.UserAuthInfo.UserAccessToken.UserId)
                ' The rate limit is recorded before the result is checked, so failed responses
                ' still update the counters.
                RateLimitUpdate(Response.RateLimiting)

                If Response.Result = RequestResult.Success Then
                    Me.CurrentTwitterUser = Response.ResponseObject
                End If

            Else
                Throw New ApplicationException("Twitter Rate Limit exhausted - please try again latter (7434)")

            End If
            Return True

        Catch ex As Exception
            Me.sbarExMsg.Text = ex.Message
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Stores the current credentials in AuthorizedUsers, keyed by screen name. A new name adds an
    ''' entry and a known name has its fields overwritten. Afterward the whole dictionary is
    ''' rewritten to AuthorizedUsers.bin. An empty screen name skips both the update and the save.
    ''' </summary>
    Private Sub UpdateAuthorizedUser()

        Try
            With Me.UserAuthInfo
                If .UserAccessToken.ScreenName.Length > 0 Then
                    If Not Me.AuthorizedUsers.ContainsKey(.UserAccessToken.ScreenName) Then
                        Me.AuthorizedUsers.Add(.UserAccessToken.ScreenName, Me.UserAuthInfo)

                    End If
                    ' These assignments refresh an entry that already existed with the credentials
                    ' from the latest sign-in.
                    Me.AuthorizedUsers(.UserAccessToken.ScreenName).AccessPIN = .AccessPIN
                    Me.AuthorizedUsers(.UserAccessToken.ScreenName).AppAccessKey = .AppAccessKey
                    Me.AuthorizedUsers(.UserAccessToken.ScreenName).AppAccessSecret = .AppAccessSecret
                    Me.AuthorizedUsers(.UserAccessToken.ScreenName).AppAuthorizationToken = .AppAuthorizationToken
                    Me.AuthorizedUsers(.UserAccessToken.ScreenName).UserAccessToken = .UserAccessToken

                    ' Uses the same separator-collapsing path rule as SaveLastUser.
                    Dim usersFileName As String = (Me.ApplicationDataPath & "\AuthorizedUsers.bin").Replace("\\", "\")
                    twtUserAuthInfo.SerializeDictionary(Me.AuthorizedUsers, usersFileName)

                End If

            End With
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Routes the counters by window size. A Total of 180 updates MyRateLimit180, 15 updates
    ''' MyRateLimit15, and any other total is ignored.
    ''' </summary>
    Private Sub RateLimitUpdate(ByVal twtRateLimit As RateLimiting)

        Try
            If twtRateLimit.Total = 180 Then
                Me.MyRateLimit180.SetLimits(twtRateLimit)
            ElseIf twtRateLimit.Total = 15 Then
                Me.MyRateLimit15.SetLimits(twtRateLimit)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Creates the data folder if needed, restores the last user and fetches their profile, then
    ''' loads the authorized-users dictionary. One Try covers every step, so a failure stops the
    ''' remaining steps. For example, if LastUser.bin fails to deserialize, AuthorizedUsers.bin is
    ''' not loaded, and the message goes to the status bar.
    ''' </summary>
    Private Sub InitializeTwitterObjects()

        Try
            If Not Directory.Exists(Me.ApplicationDataPath) Then
                Directory.CreateDirectory(Me.ApplicationDataPath)

            End If

            Dim userLastFileName As String = (Me.ApplicationDataPath & "\LastUser.bin").Replace("\\", "\")
            If File.Exists(userLastFileName) Then
                Me.UserAuthInfo = twtUserAuthInfo.DeSerializeUserAuthInfo(userLastFileName)
                Me.GetTwtUserDetails()

            End If

            Dim usersFileName As String = (Me.ApplicationDataPath & "\AuthorizedUsers.bin").Replace("\\", "\")
            If File.Exists(usersFileName) Then
                Me.AuthorizedUsers = twtUserAuthInfo.DeSerializeDictionary(usersFileName)

            End If

        Catch ex As Exception
            Me.sbarExMsg.Text = ex.Message

        End Try

    End Sub

    ''' <summary>
    ''' Resets the help icon image, then shows a modal message with only the first text line and
    ''' without the OK picture.
    ''' </summary>
    Private Sub picHelpGPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpGPS.Click

        Try
            Dim thisButton As PictureBox = CType(sender, PictureBox)
            thisButton.Image = My.Resources.btnHelp19

            Dim msgGPS As New fCustomMsg()
            msgGPS.lbDragBar.Text = "Photo Manager - GPS Info Removal Help"
            msgGPS.lbMsg01.Text = "Some modern digital cameras (smart phones) are equiped in GPS sensor and are capable of recording the location information in the picture EXIF record. Photo Manager can remove this information during processing."
            msgGPS.lbMsg02.Visible = False
            msgGPS.picOK.Visible = False

            msgGPS.ShowDialog()
            msgGPS.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged, which hides the label.
    ''' </summary>
    Private Sub sbarExMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.Click

        Try
            Me.sbarExMsg.Text = ""

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' The label is visible exactly when it holds text. Any code that sets sbarExMsg.Text therefore
    ''' shows or hides it with no extra step.
    ''' </summary>
    Private Sub sbarExMsg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.TextChanged

        Try
            Me.sbarExMsg.Visible = (Me.sbarExMsg.Text.Length > 0)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuWebEMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWebEMail.Click

        Try
            commLib.ShellOpen("http://www.vendor.example/Contact.aspx")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuManual.Click

        Try
            ' The manual is looked up in the folder that holds the running executable.
            Dim manualPath As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "phManager_Manual.pdf")
            commLib.ShellOpen(manualPath)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuGoToFAQ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGoToFAQ.Click

        Try
            commLib.ShellOpen("http://www.vendor.example/phManagerFAQ.aspx")

        Catch ex As Exception

        End Try

    End Sub

End Class

''' <summary>
''' Tag attached to tree nodes that holds a check-state code and a node-type code. Both setters map
''' unknown codes to a default instead of raising an error.
''' </summary>
Public Class clsTrvTag
    Public Const STATE_NONE As Integer = 0
    Public Const STATE_CHECKED As Integer = 1
    Public Const STATE_UNCHECKED As Integer = 2
    Public Const STATE_INTERMEDIATE As Integer = 3

    Public Const TYPE_NONE As Integer = 0
    Public Const TYPE_ROOT As Integer = 100
    Public Const TYPE_FOLDER As Integer = 101
    Public Const TYPE_FILE As Integer = 102

    ''' <summary>
    ''' The defaults are 2 (STATE_UNCHECKED) and 0 (TYPE_NONE), and the parameterless constructor
    ''' leaves them as they are.
    ''' </summary>
    Private iState As Integer = 2
    Private iType As Integer = 0

    Public Property NodeState() As Integer
        Get
            Return iState
        End Get
        Set(ByVal Value As Integer)
            ' Any code outside the known states becomes STATE_UNCHECKED. For example, 7 is stored
            ' as 2.
            Select Case Value
                Case STATE_CHECKED, STATE_INTERMEDIATE, STATE_NONE
                    iState = Value

                Case Else
                    iState = STATE_UNCHECKED

            End Select

        End Set

    End Property

    Public Property NodeType() As Integer
        Get
            Return iType
        End Get
        Set(ByVal Value As Integer)
            ' Any code outside the four known types becomes TYPE_NONE. For example, 103 is stored
            ' as 0.
            Select Case Value
                Case TYPE_FILE, TYPE_FOLDER, TYPE_NONE, TYPE_ROOT
                    iType = Value

                Case Else
                    iType = TYPE_NONE

            End Select

        End Set

    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always starts the node as unchecked, whatever state it had before.
    ''' </summary>
    Public Sub New(ByVal iNType As Integer)
        Try
            NodeState = STATE_UNCHECKED
            NodeType = iNType

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Both values go through the property setters, so invalid codes are coerced the same way as
    ''' for direct assignment.
    ''' </summary>
    Public Sub New(ByVal iNType As Integer, ByVal iNState As Integer)
        Try
            NodeState = iNState
            NodeType = iNType

        Catch ex As Exception

        End Try

    End Sub

End Class
