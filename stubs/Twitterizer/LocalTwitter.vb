' Stand-in for the Twitter service that Twitterizer talks to: the local store all other files of
' this library work on. Its folder is $TWITTERIZER_STUB_HOME, or TwitterizerStub under the user's
' local application data. It keeps state.json (accounts, pending request tokens with their PINs,
' access tokens, counters, rate-limit windows), authorize/<token>.html, avatars/<id>.png,
' statuses/<id>.json and media/<id>.<ext>.
Imports System.IO
Imports System.Security.Cryptography
Imports Newtonsoft.Json

Friend Class clsTwtRequestToken
    Public Property Token As String = ""
    Public Property TokenSecret As String = ""
    Public Property Pin As String = ""
    Public Property ConsumerKey As String = ""
    Public Property ConsumerSecret As String = ""
    Public Property Callback As String = ""
    Public Property ScreenName As String = ""
    Public Property IssuedUtc As DateTime
End Class

Friend Class clsTwtAccessToken
    Public Property Token As String = ""
    Public Property TokenSecret As String = ""
    Public Property ConsumerKey As String = ""
    Public Property ConsumerSecret As String = ""
    Public Property UserId As Long = 0
End Class

Friend Class clsTwtLimitWindow
    Public Property UserId As Long = 0
    Public Property Resource As String = ""
    Public Property StartUtc As DateTime
    Public Property Calls As Integer = 0
End Class

Friend Class clsTwtState
    Public Property NextUserId As Long = 1
    Public Property NextStatusId As Long = 1
    Public Property Users As New List(Of TwitterUser)
    Public Property RequestTokens As New List(Of clsTwtRequestToken)
    Public Property AccessTokens As New List(Of clsTwtAccessToken)
    Public Property LimitWindows As New List(Of clsTwtLimitWindow)
End Class

Friend Module LocalTwitter

    Friend ReadOnly oLock As New Object
    Private ReadOnly oRng As New RNGCryptoServiceProvider
    Private ReadOnly tsWindow As TimeSpan = TimeSpan.FromMinutes(15)

    Friend Function StoreFolder() As String
        Dim sDir As String = Environment.GetEnvironmentVariable("TWITTERIZER_STUB_HOME")
        If String.IsNullOrEmpty(sDir) Then
            sDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "TwitterizerStub")
        End If
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    Friend Function SubFolder(ByVal sName As String) As String
        Dim sDir As String = Path.Combine(StoreFolder(), sName)
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    Friend Function LoadState() As clsTwtState
        Dim sFile As String = Path.Combine(StoreFolder(), "state.json")
        If Not File.Exists(sFile) Then Return New clsTwtState
        Return JsonConvert.DeserializeObject(Of clsTwtState)(File.ReadAllText(sFile))
    End Function

    Friend Sub SaveState(ByVal oState As clsTwtState)
        Dim sFile As String = Path.Combine(StoreFolder(), "state.json")
        File.WriteAllText(sFile, JsonConvert.SerializeObject(oState, Formatting.Indented))
    End Sub

    ''' <summary>
    '''     Random key of iBytes bytes, as hex.
    ''' </summary>
    Friend Function NewKey(ByVal iBytes As Integer) As String
        Dim bKey(iBytes - 1) As Byte
        oRng.GetBytes(bKey)
        Return BitConverter.ToString(bKey).Replace("-", "").ToLower
    End Function

    ''' <summary>
    '''     Random 7-digit PIN.
    ''' </summary>
    Friend Function NewPin() As String
        Dim bKey(3) As Byte
        oRng.GetBytes(bKey)
        Return (BitConverter.ToUInt32(bKey, 0) Mod 9000000UI + 1000000UI).ToString
    End Function

    ''' <summary>
    '''     The account that signs in on this machine: $TWITTERIZER_STUB_USER or the login name,
    '''     cut to a screen name (letters, digits, "_", at most 15).
    ''' </summary>
    Friend Function LocalScreenName() As String
        Dim sName As String = Environment.GetEnvironmentVariable("TWITTERIZER_STUB_USER")
        If String.IsNullOrEmpty(sName) Then sName = Environment.UserName
        Dim sScreen As New Text.StringBuilder
        For Each c As Char In If(sName, "")
            If sScreen.Length < 15 AndAlso c < ChrW(128) AndAlso (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then sScreen.Append(c)
        Next
        If sScreen.Length = 0 Then sScreen.Append("local_user")
        Return sScreen.ToString
    End Function

    Friend Function GetOrAddUser(ByVal oState As clsTwtState, ByVal sScreenName As String) As TwitterUser
        Dim oUser As TwitterUser = oState.Users.Find(Function(u) String.Equals(u.ScreenName, sScreenName, StringComparison.OrdinalIgnoreCase))
        If Not IsNothing(oUser) Then Return oUser

        oUser = New TwitterUser
        With oUser
            .Id = oState.NextUserId
            .ScreenName = sScreenName
            .Name = sScreenName
            .Location = Environment.MachineName
            .Description = "Account @" & sScreenName & " of the local Twitter stand-in on " & Environment.MachineName
            .ProfileImageLocation = Path.Combine(SubFolder("avatars"), .Id.ToString & ".png")
        End With
        oState.NextUserId += 1
        oState.Users.Add(oUser)
        DrawAvatar(oUser)
        Return oUser
    End Function

    ''' <summary>
    '''     Plain 73x73 picture in a colour taken from the screen name.
    ''' </summary>
    Private Sub DrawAvatar(ByVal oUser As TwitterUser)
        Dim iHash As Integer = 0
        For Each c As Char In oUser.ScreenName
            iHash = (iHash * 31 + AscW(c)) And &HFFFFFF
        Next
        Using bmp As New Drawing.Bitmap(73, 73)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.FromArgb(255, (iHash >> 16) And &HFF, (iHash >> 8) And &HFF, iHash And &HFF))
            End Using
            bmp.Save(oUser.ProfileImageLocation, Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    '''     The access token matching all four keys, or Nothing.
    ''' </summary>
    Friend Function FindAccess(ByVal oState As clsTwtState, ByVal oTokens As OAuthTokens) As clsTwtAccessToken
        If IsNothing(oTokens) Then Return Nothing
        Return oState.AccessTokens.Find(Function(a) a.Token = oTokens.AccessToken AndAlso a.TokenSecret = oTokens.AccessTokenSecret AndAlso
                                            a.ConsumerKey = oTokens.ConsumerKey AndAlso a.ConsumerSecret = oTokens.ConsumerSecret)
    End Function

    ''' <summary>
    '''     Finds the caller's access token and counts the call; gives the refusal, or Nothing when
    '''     the call may go on.
    ''' </summary>
    Friend Function Admit(Of T)(ByVal oState As clsTwtState, ByVal oTokens As OAuthTokens, ByVal sResource As String, ByVal iLimit As Integer,
                                ByRef oAccess As clsTwtAccessToken, ByRef oLimit As RateLimiting) As TwitterResponse(Of T)
        oAccess = FindAccess(oState, oTokens)
        If IsNothing(oAccess) Then
            Return TwitterResponse(Of T).Refused(RequestResult.Unauthorized, "Invalid or expired token (8111)", Nothing)
        End If

        Dim bAllowed As Boolean
        oLimit = CountCall(oState, oAccess.UserId, sResource, iLimit, bAllowed)
        SaveState(oState)
        If Not bAllowed Then
            Return TwitterResponse(Of T).Refused(RequestResult.RateLimited, "Rate limit exceeded (8113)", oLimit)
        End If
        Return Nothing
    End Function

    ''' <summary>
    '''     The pending request token with this value; unknown ones are refused.
    ''' </summary>
    Friend Function PendingRequest(ByVal oState As clsTwtState, ByVal sToken As String) As clsTwtRequestToken
        Dim oReq As clsTwtRequestToken = oState.RequestTokens.Find(Function(r) r.Token = sToken)
        If IsNothing(oReq) Then
            Throw New ApplicationException("Unknown request token (8102)")
        End If
        Return oReq
    End Function

    ''' <summary>
    '''     Counts one call of a user to a resource in its 15-minute window; bAllowed is False once
    '''     iLimit calls were made in the window.
    ''' </summary>
    Private Function CountCall(ByVal oState As clsTwtState, ByVal lUserId As Long, ByVal sResource As String, ByVal iLimit As Integer, ByRef bAllowed As Boolean) As RateLimiting
        Dim dtNow As DateTime = DateTime.UtcNow
        Dim oWin As clsTwtLimitWindow = oState.LimitWindows.Find(Function(w) w.UserId = lUserId AndAlso w.Resource = sResource)
        If IsNothing(oWin) Then
            oWin = New clsTwtLimitWindow With {.UserId = lUserId, .Resource = sResource}
            oState.LimitWindows.Add(oWin)
        End If
        If oWin.Calls = 0 OrElse dtNow >= oWin.StartUtc.Add(tsWindow) Then
            oWin.StartUtc = dtNow
            oWin.Calls = 0
        End If

        bAllowed = oWin.Calls < iLimit
        If bAllowed Then oWin.Calls += 1

        Dim oLimit As New RateLimiting
        oLimit.Total = iLimit
        oLimit.Remaining = iLimit - oWin.Calls
        oLimit.ResetDate = DateTime.SpecifyKind(oWin.StartUtc, DateTimeKind.Utc).Add(tsWindow)
        Return oLimit
    End Function

End Module
