' Stand-in for Twitterizer's OAuthTokens, OAuthTokenResponse and OAuthUtility: the PIN ("oob")
' sign-in, done against the local Twitter stand-in (see LocalTwitter.vb) instead of the service.
' Refusals are thrown, as the callers catch them and show the message.

''' <summary>
'''     The four keys every signed call carries.
''' </summary>
Public Class OAuthTokens
    Public Property ConsumerKey As String = ""
    Public Property ConsumerSecret As String = ""
    Public Property AccessToken As String = ""
    Public Property AccessTokenSecret As String = ""
End Class

''' <summary>
'''     A request token or an access token with its user; saved by the program with BinaryFormatter.
''' </summary>
<Serializable()> Public Class OAuthTokenResponse
    Public Property Token As String = ""
    Public Property TokenSecret As String = ""
    Public Property VerificationString As String = ""
    Public Property ScreenName As String = ""
    Public Property UserId As Decimal = 0
End Class

Public NotInheritable Class OAuthUtility

    Private Sub New()
    End Sub

    ''' <summary>
    '''     Issues a request token and the PIN that its authorization page will show.
    ''' </summary>
    Public Shared Function GetRequestToken(ByVal sConsumerKey As String, ByVal sConsumerSecret As String, ByVal sCallback As String) As OAuthTokenResponse
        If String.IsNullOrEmpty(sConsumerKey) OrElse String.IsNullOrEmpty(sConsumerSecret) Then
            Throw New ApplicationException("Consumer key and secret are required (8101)")
        End If

        SyncLock LocalTwitter.oLock
            Dim oState As clsTwtState = LocalTwitter.LoadState()
            Dim oReq As New clsTwtRequestToken
            With oReq
                .Token = LocalTwitter.NewKey(20)
                .TokenSecret = LocalTwitter.NewKey(20)
                .Pin = LocalTwitter.NewPin()
                .ConsumerKey = sConsumerKey
                .ConsumerSecret = sConsumerSecret
                .Callback = If(sCallback, "")
                .ScreenName = LocalTwitter.LocalScreenName()
                .IssuedUtc = DateTime.UtcNow
            End With
            oState.RequestTokens.Add(oReq)
            LocalTwitter.SaveState(oState)

            Dim oResp As New OAuthTokenResponse
            oResp.Token = oReq.Token
            oResp.TokenSecret = oReq.TokenSecret
            Return oResp
        End SyncLock
    End Function

    ''' <summary>
    '''     Writes the authorization page of a pending request token (it shows the PIN inside the
    '''     element "oauth_pin") and gives its file:// address.
    ''' </summary>
    Public Shared Function BuildAuthorizationUri(ByVal sRequestToken As String) As Uri
        SyncLock LocalTwitter.oLock
            Dim oState As clsTwtState = LocalTwitter.LoadState()
            Dim oReq As clsTwtRequestToken = LocalTwitter.PendingRequest(oState, sRequestToken)

            Dim sPage As String = LocalTwitter.SubFolder("authorize")
            sPage = IO.Path.Combine(sPage, oReq.Token & ".html")
            Dim sHtml As String = "<!DOCTYPE html>" & vbLf &
                "<html><head><meta charset=""utf-8""><title>Authorize application</title></head><body>" & vbLf &
                "<h1>Authorize " & Net.WebUtility.HtmlEncode(oReq.ConsumerKey) & " to use your account?</h1>" & vbLf &
                "<p>Account: @" & Net.WebUtility.HtmlEncode(oReq.ScreenName) & "</p>" & vbLf &
                "<div id=""oauth_pin""><p>Return to the application and enter this PIN to complete the authorization:</p>" &
                "<code>" & oReq.Pin & "</code></div>" & vbLf &
                "</body></html>" & vbLf
            IO.File.WriteAllText(sPage, sHtml, New Text.UTF8Encoding(False))
            Return New Uri(sPage)
        End SyncLock
    End Function

    ''' <summary>
    '''     Exchanges an authorized request token and its PIN for the access token of the local user.
    ''' </summary>
    Public Shared Function GetAccessToken(ByVal sConsumerKey As String, ByVal sConsumerSecret As String, ByVal sRequestToken As String, ByVal sVerifier As String) As OAuthTokenResponse
        SyncLock LocalTwitter.oLock
            Dim oState As clsTwtState = LocalTwitter.LoadState()
            Dim oReq As clsTwtRequestToken = LocalTwitter.PendingRequest(oState, sRequestToken)
            If oReq.ConsumerKey <> sConsumerKey OrElse oReq.ConsumerSecret <> sConsumerSecret Then
                Throw New ApplicationException("Request token was issued to another application (8103)")
            End If
            If oReq.Pin <> If(sVerifier, "").Trim Then
                Throw New ApplicationException("Invalid PIN for this request token (8104)")
            End If

            Dim oUser As TwitterUser = LocalTwitter.GetOrAddUser(oState, oReq.ScreenName)
            Dim oAccess As clsTwtAccessToken = oState.AccessTokens.Find(Function(a) a.UserId = oUser.Id AndAlso a.ConsumerKey = sConsumerKey AndAlso a.ConsumerSecret = sConsumerSecret)
            If IsNothing(oAccess) Then
                oAccess = New clsTwtAccessToken
                With oAccess
                    .Token = LocalTwitter.NewKey(20)
                    .TokenSecret = LocalTwitter.NewKey(20)
                    .ConsumerKey = sConsumerKey
                    .ConsumerSecret = sConsumerSecret
                    .UserId = oUser.Id
                End With
                oState.AccessTokens.Add(oAccess)
            End If
            oState.RequestTokens.Remove(oReq)
            LocalTwitter.SaveState(oState)

            Dim oResp As New OAuthTokenResponse
            oResp.Token = oAccess.Token
            oResp.TokenSecret = oAccess.TokenSecret
            oResp.UserId = oUser.Id
            oResp.ScreenName = oUser.ScreenName
            oResp.VerificationString = oReq.Pin
            Return oResp
        End SyncLock
    End Function

End Class
