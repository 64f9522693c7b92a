' Stand-in for Twitterizer's TwitterUser: the profile of an account of the local Twitter
' stand-in (see LocalTwitter.vb), read from its recorded state.

Public Class TwitterUser
    Public Property Id As Decimal = 0
    Public Property ScreenName As String = ""
    Public Property Name As String = ""
    Public Property Location As String = ""
    Public Property Description As String = ""
    Public Property ProfileImageLocation As String = ""

    ''' <summary>
    '''     Profile of the account with this id, for a caller holding valid access tokens.
    ''' </summary>
    Public Shared Function Show(ByVal oTokens As OAuthTokens, ByVal dId As Decimal) As TwitterResponse(Of TwitterUser)
        Try
            SyncLock LocalTwitter.oLock
                Dim oState As clsTwtState = LocalTwitter.LoadState()
                Dim oAccess As clsTwtAccessToken = Nothing
                Dim oLimit As RateLimiting = Nothing
                Dim oRefused As TwitterResponse(Of TwitterUser) = LocalTwitter.Admit(Of TwitterUser)(oState, oTokens, "users/show", 180, oAccess, oLimit)
                If Not IsNothing(oRefused) Then Return oRefused

                Dim oUser As TwitterUser = oState.Users.Find(Function(u) u.Id = dId)
                If IsNothing(oUser) Then
                    Return TwitterResponse(Of TwitterUser).Refused(RequestResult.FileNotFound, "User not found (8112)", oLimit)
                End If
                Return TwitterResponse(Of TwitterUser).Succeeded(oUser, oLimit)
            End SyncLock
        Catch ex As Exception
            Return TwitterResponse(Of TwitterUser).Refused(RequestResult.Unknown, ex.Message, Nothing)
        End Try
    End Function
End Class
