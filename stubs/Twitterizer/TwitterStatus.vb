' Stand-in for Twitterizer's TwitterStatus and StatusUpdateOptions: posting a status (with or
' without a picture) to the local Twitter stand-in (see LocalTwitter.vb), which keeps it as
' statuses/<id>.json and media/<id>.<jpg|png|gif> in its folder.
Imports Newtonsoft.Json.Linq

''' <summary>
'''     Options of a status update; the program sets none.
''' </summary>
Public Class StatusUpdateOptions
End Class

Public Class TwitterStatus
    Private Const MAX_TEXT As Integer = 140

    Public Property Id As Decimal = 0
    Public Property Text As String = ""

    Public Shared Function Update(ByVal oTokens As OAuthTokens, ByVal sText As String, ByVal oOptions As StatusUpdateOptions) As TwitterResponse(Of TwitterStatus)
        ' oOptions is ignored here, whereas Twitterizer sends the options it holds (a reply-to
        ' status, for one) with the update.
        Return Post(oTokens, sText, Nothing, False)
    End Function

    Public Shared Function UpdateWithMedia(ByVal oTokens As OAuthTokens, ByVal sText As String, ByVal bData As Byte(), ByVal oOptions As StatusUpdateOptions) As TwitterResponse(Of TwitterStatus)
        ' oOptions is ignored here too, unlike Twitterizer, which sends the options with the
        ' picture upload.
        Return Post(oTokens, sText, bData, True)
    End Function

    ''' <summary>
    '''     Checks the tokens, the call count, the text and the picture, then records the status.
    ''' </summary>
    Private Shared Function Post(ByVal oTokens As OAuthTokens, ByVal sText As String, ByVal bData As Byte(), ByVal bWithMedia As Boolean) As TwitterResponse(Of TwitterStatus)
        Try
            SyncLock LocalTwitter.oLock
                Dim oState As clsTwtState = LocalTwitter.LoadState()
                Dim oAccess As clsTwtAccessToken = Nothing
                Dim oLimit As RateLimiting = Nothing
                Dim oRefused As TwitterResponse(Of TwitterStatus) = LocalTwitter.Admit(Of TwitterStatus)(oState, oTokens, "statuses/update", 15, oAccess, oLimit)
                If Not IsNothing(oRefused) Then Return oRefused

                If String.IsNullOrWhiteSpace(sText) Then
                    Return TwitterResponse(Of TwitterStatus).Refused(RequestResult.BadRequest, "Status text is empty (8114)", oLimit)
                End If
                If sText.Length > MAX_TEXT Then
                    Return TwitterResponse(Of TwitterStatus).Refused(RequestResult.BadRequest, "Status is over " & MAX_TEXT & " characters (8115)", oLimit)
                End If

                Dim sExt As String = ""
                If bWithMedia Then
                    If IsNothing(bData) OrElse bData.Length = 0 Then
                        Return TwitterResponse(Of TwitterStatus).Refused(RequestResult.BadRequest, "Picture is missing (8116)", oLimit)
                    End If
                    sExt = PictureType(bData)
                    If sExt.Length = 0 Then
                        Return TwitterResponse(Of TwitterStatus).Refused(RequestResult.BadRequest, "Picture is not a JPEG, PNG or GIF (8118)", oLimit)
                    End If
                End If

                Dim oUser As TwitterUser = oState.Users.Find(Function(u) u.Id = oAccess.UserId)
                Dim lId As Long = oState.NextStatusId
                oState.NextStatusId += 1

                Dim sMedia As String = ""
                If bWithMedia Then
                    sMedia = "media/" & lId.ToString & "." & sExt
                    IO.File.WriteAllBytes(IO.Path.Combine(LocalTwitter.SubFolder("media"), lId.ToString & "." & sExt), bData)
                End If

                Dim oRecord As New JObject
                oRecord("id") = lId
                oRecord("user_id") = oAccess.UserId
                oRecord("screen_name") = If(IsNothing(oUser), "", oUser.ScreenName)
                oRecord("created_at") = DateTime.UtcNow.ToString("o")
                oRecord("source") = oAccess.ConsumerKey
                oRecord("text") = sText
                oRecord("media") = sMedia
                IO.File.WriteAllText(IO.Path.Combine(LocalTwitter.SubFolder("statuses"), lId.ToString & ".json"), oRecord.ToString, New Text.UTF8Encoding(False))
                LocalTwitter.SaveState(oState)

                Dim oStatus As New TwitterStatus
                oStatus.Id = lId
                oStatus.Text = sText
                Return TwitterResponse(Of TwitterStatus).Succeeded(oStatus, oLimit)
            End SyncLock
        Catch ex As Exception
            Return TwitterResponse(Of TwitterStatus).Refused(RequestResult.Unknown, ex.Message, Nothing)
        End Try
    End Function

    ''' <summary>
    '''     File extension from the picture's signature, or "" when it is none of the accepted kinds.
    ''' </summary>
    Private Shared Function PictureType(ByVal bData As Byte()) As String
        If bData.Length >= 3 AndAlso bData(0) = &HFF AndAlso bData(1) = &HD8 AndAlso bData(2) = &HFF Then Return "jpg"
        If bData.Length >= 8 AndAlso bData(0) = &H89 AndAlso bData(1) = &H50 AndAlso bData(2) = &H4E AndAlso bData(3) = &H47 Then Return "png"
        If bData.Length >= 6 AndAlso bData(0) = &H47 AndAlso bData(1) = &H49 AndAlso bData(2) = &H46 AndAlso bData(3) = &H38 Then Return "gif"
        Return ""
    End Function
End Class
