Imports System.IO, System.IO.File
Imports Newtonsoft.Json.Linq
Imports Twitterizer
''' <summary>
'''     Used To Save The Twitter User Credentials
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class twtUserAuthInfo
#Region "Variables"

    Private sPIN As String = ""

    'our application key and secret
    Private sAppAccessKey As String = "YOUR_TWITTER_CONSUMER_KEY"
    Private sAppAccessSecret As String = "YOUR_TWITTER_CONSUMER_SECRET"

    Private oAppAuthToken As OAuthTokenResponse
    Private oUserAccessToken As OAuthTokenResponse

#End Region
#Region "Public_Shared_Routines"

    ''' <summary>
    '''     Serialize The Passed Object To The Specified Path.
    ''' </summary>
    ''' <param name="oUAuthInfo"></param>
    ''' <param name="sPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SerializeUserAuthInfo(ByVal oUAuthInfo As twtUserAuthInfo, ByVal sPath As String) As Boolean
        'This is the Best Way To Save Objects To Files
        Try
            Dim binForm As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim updFile As System.IO.FileStream = File.Open(sPath, FileMode.Create)
            updFile.Seek(0, SeekOrigin.End)
            binForm.Serialize(updFile, oUAuthInfo)
            updFile.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    '''     Deserialize The Twitter User Credentials From The Specified File.
    ''' </summary>
    ''' <param name="sPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DeSerializeUserAuthInfo(ByVal sPath As String) As twtUserAuthInfo
        Try
            If sPath.Length = 0 OrElse File.Exists(sPath) = False Then
                Return New twtUserAuthInfo
            End If

            Dim binForm As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

            binForm.Binder = New AuthFileBinder
            Dim oTmpl As New twtUserAuthInfo

            Dim updFile As System.IO.FileStream = File.OpenRead(sPath)
            oTmpl = binForm.Deserialize(updFile)

            updFile.Close()

            Return oTmpl
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    '''     Serializes The ServiceList Buffer To The Selected File
    ''' </summary>
    ''' <param name="tList"></param>
    ''' <param name="sPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SerializeDictionary(ByVal tList As Dictionary(Of String, twtUserAuthInfo), ByVal sPath As String) As Boolean
        Try
            Dim binForm As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim updFile As System.IO.FileStream = File.Open(sPath, FileMode.Create)
            updFile.Seek(0, SeekOrigin.End)
            binForm.Serialize(updFile, tList)
            updFile.Close()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    '''     deserializes the twtUserAuthInfo list from the selected file
    ''' </summary>
    ''' <param name="sPath">file path and name</param>
    ''' <returns>Dictionary containing the twtUserAuthInfo</returns>
    ''' <remarks></remarks>
    Public Shared Function DeSerializeDictionary(ByVal sPath As String) As Dictionary(Of String, twtUserAuthInfo)
        Try
            If sPath.Length = 0 OrElse File.Exists(sPath) = False Then
                Return New Dictionary(Of String, twtUserAuthInfo)
            End If

            Dim binForm As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            binForm.Binder = New AuthFileBinder
            Dim DicTmp As New Dictionary(Of String, twtUserAuthInfo)
            Dim updFile As System.IO.FileStream = File.OpenRead(sPath)
            DicTmp = binForm.Deserialize(updFile)
            updFile.Close()

            Return DicTmp
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    '''     Lets the credentials files build only the types they are saved with; any other type
    '''     in the file is refused before it is built.
    ''' </summary>
    Private Class AuthFileBinder
        Inherits Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim tType As Type = Type.GetType(typeName & ", " & assemblyName)
            If {GetType(twtUserAuthInfo), GetType(OAuthTokenResponse), GetType(Dictionary(Of String, twtUserAuthInfo)),
                GetType(KeyValuePair(Of String, twtUserAuthInfo)), GetType(KeyValuePair(Of String, twtUserAuthInfo)()),
                EqualityComparer(Of String).Default.GetType}.Contains(tType) Then Return tType
            Throw New Runtime.Serialization.SerializationException("Not a Twitter credentials file (" & typeName & ")")
        End Function
    End Class

#End Region
#Region "Properties"

    Public Property AccessPIN() As String
        Get
            If IsNothing(sPIN) = True Then sPIN = ""
            Return sPIN
        End Get
        Set(ByVal value As String)
            sPIN = value
        End Set
    End Property


    ''' <summary>
    '''     The App Access Key Used By The Application.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AppAccessKey() As String
        Get
            Return sAppAccessKey
        End Get
        Set(ByVal value As String)
            sAppAccessKey = value
        End Set
    End Property

    ''' <summary>
    '''     The App Access Secret Used By The Application
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AppAccessSecret() As String
        Get
            Return sAppAccessSecret
        End Get
        Set(ByVal value As String)
            sAppAccessSecret = value
        End Set
    End Property

    ''' <summary>
    '''     Our Application Authorization Token This Is Used Everytime We Request An Authorization URL
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AppAuthorizationToken() As OAuthTokenResponse
        Get
            If IsNothing(oAppAuthToken) = True Then
                oAppAuthToken = New OAuthTokenResponse
            End If

            Return oAppAuthToken
        End Get
        Set(ByVal value As OAuthTokenResponse)
            oAppAuthToken = New OAuthTokenResponse

            With oAppAuthToken
                .ScreenName = value.ScreenName
                .Token = value.Token
                .TokenSecret = value.TokenSecret
                .UserId = value.UserId
                .VerificationString = value.VerificationString
            End With
        End Set
    End Property

    ''' <summary>
    '''     The Twitter User Access Token
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UserAccessToken() As OAuthTokenResponse
        Get
            If IsNothing(oUserAccessToken) = True Then
                oUserAccessToken = New OAuthTokenResponse
            End If

            Return oUserAccessToken
        End Get
        Set(ByVal value As OAuthTokenResponse)
            oUserAccessToken = New OAuthTokenResponse

            With oUserAccessToken
                .ScreenName = value.ScreenName
                .Token = value.Token
                .TokenSecret = value.TokenSecret
                .UserId = value.UserId
                .VerificationString = value.VerificationString
            End With
        End Set
    End Property
#End Region
#Region "Public_Routines"


    Public Sub New()

    End Sub

    Public Sub New(ByVal oNUserInfo As twtUserAuthInfo)
        Try
            With Me
                .AccessPIN = oNUserInfo.AccessPIN
                .AppAccessKey = oNUserInfo.AppAccessKey
                .AppAccessSecret = oNUserInfo.AppAccessSecret
                .AppAuthorizationToken = oNUserInfo.AppAuthorizationToken
                .UserAccessToken = oNUserInfo.UserAccessToken
            End With
        Catch ex As Exception

        End Try
    End Sub

    Public Overrides Function ToString() As String
        Return "@" & UserAccessToken.ScreenName
    End Function
#End Region
End Class

Public Class twtTweetWord
#Region "Variables"

    Public Const WORD_WORD As Integer = 0
    Public Const WORD_LINK As Integer = 1
    Public Const WORD_USER As Integer = 2
    Public Const WORD_HASHTAG As Integer = 3

    Private iWType As Integer = 0
    Private sWord As String
    Private iS_IDX As Integer = 0
    Private iE_IDX As Integer = 0

#End Region
#Region "Shared_Functions"

    ''' <summary>
    '''     Cleans and validates the passed string\Link
    ''' </summary>
    ''' <param name="sWord"></param>
    ''' <returns>True if the passed word is a reachable link</returns>
    ''' <remarks></remarks>
    Public Shared Function IsLink(ByVal sWord As String) As Boolean
        Try
            Dim sPrev As String = ""
            Dim iX As Integer = 0
            Dim sTmp As String = sWord.Trim

            'validate the pass word
            If sTmp.ToLower.StartsWith("http://") = False AndAlso sTmp.ToLower.StartsWith("https://") = False Then
                Return False
            End If

            Select Case sTmp.ToLower
                Case "http://", "https://", "http://w", "http://ww", "http://www", "http://www.", "https://w", "https://ww", "https://www", "https://www."
                    Return False
            End Select

            sPrev = ""
            For iX = 0 To 2
                sPrev = GetLongURL(sTmp).Trim
                If sPrev = "" Then
                    Return False
                Else
                    If sPrev.ToLower = sTmp.ToLower Then
                        'get out of the for we have our link
                        iX = 2
                    Else
                        sTmp = sPrev
                    End If
                End If
            Next

            Return If(sPrev.Length > 0, True, False)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    '''     Attempts to get the long url, this is suited for the ly and bit.ly short url's
    ''' </summary>
    ''' <param name="sURL"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetLongURL(ByVal sURL As String) As String
        Dim req As System.Net.HttpWebRequest
        Dim lLongURL As String = ""

        Try
            req = System.Net.HttpWebRequest.Create(sURL)
            req.AllowAutoRedirect = False
            req.Timeout = 1000

            Dim resp As System.Net.WebResponse = req.GetResponse()

            If IsNothing(resp.Headers("Location")) = True OrElse resp.Headers("Location").Length = 0 Then
                lLongURL = sURL
            Else
                lLongURL = resp.Headers("Location")
            End If
            req.Abort()
            Return lLongURL
        Catch ex As Exception
            If IsNothing(req) = False Then
                req.Abort()
                req = Nothing
            End If
            Return ""
        End Try
    End Function

    ''' <summary>
    '''     Attempts to get the short URL from bit.ly if we fail return an empty string.
    ''' </summary>
    ''' <param name="sBaseURL"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function getShortURL(ByVal sBaseURL As String) As String
        Try
            Dim sLink As String = sBaseURL.Trim
            If sLink.ToLower.StartsWith("http://") = False AndAlso sLink.ToLower.StartsWith("https://") = False Then
                Return sBaseURL
            Else
                Dim sRequestURL As String
                Dim oWClient As New System.Net.WebClient
                Dim sTmpl As String = ""
                sRequestURL = System.Configuration.ConfigurationManager.AppSettings("BitlyApiAddress") & "shorten?version=2.0.1&longUrl=" & Uri.EscapeDataString(sLink) & "&login=YOUR_BITLY_LOGIN&apiKey=YOUR_BITLY_API_KEY"
                sTmpl = oWClient.DownloadString(sRequestURL)
                Dim oBRsp As New bitlyResponse(CObj(sTmpl))

                Return oBRsp.Results.ShortURL
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region
#Region "Properties"

    Public Property WordType() As Integer
        Get
            'determin the word type
            Select Case Strings.Left(Word, 1).ToLower
                Case "@"
                    If Word.Trim.Length < 2 Then
                        iWType = WORD_WORD
                    Else
                        iWType = WORD_USER
                    End If
                Case "#"
                    If Word.Trim.Length < 2 Then
                        iWType = WORD_WORD
                    Else
                        iWType = WORD_HASHTAG
                    End If
                Case "h"
                    'could be a link quick check
                    iWType = WORD_WORD
                    If Word.ToLower.StartsWith("http") = True Then
                        If Word.ToLower.StartsWith("http://t.co/") = True Then
                            iWType = WORD_LINK
                        Else
                            If twtTweetWord.IsLink(Word) = True Then iWType = WORD_LINK
                        End If
                    End If
                Case Else
                    If IsLink(Word) = True Then
                        iWType = WORD_LINK
                    Else
                        iWType = WORD_WORD
                    End If
            End Select

            Return iWType
        End Get
        Set(ByVal value As Integer)
            iWType = value
        End Set
    End Property

    Public Property Word() As String
        Get
            If IsNothing(sWord) = True Then sWord = ""
            Return sWord
        End Get
        Set(ByVal value As String)
            sWord = value
        End Set
    End Property

    Public Property StartIDX() As Integer
        Get
            Return iS_IDX
        End Get
        Set(ByVal value As Integer)
            iS_IDX = value
        End Set
    End Property

    Public Property EndIDX() As Integer
        Get
            Return iE_IDX
        End Get
        Set(ByVal value As Integer)
            iE_IDX = value
        End Set
    End Property

#End Region
#Region "Public_Routines"

    Public Sub New(ByVal sNWord As String, ByVal iNS_IDX As Integer)
        Word = sNWord
        StartIDX = iNS_IDX
    End Sub

    Public Sub New(ByVal sNWord As String, ByVal iNS_IDX As Integer, ByVal iNE_IDX As Integer)
        Word = sNWord
        StartIDX = iNS_IDX
        EndIDX = iNE_IDX
    End Sub

    Public Sub New()

    End Sub

#End Region
End Class
Public Class twtRateLimit
#Region "Variables"
    Private iRLimit As Integer = -1
    Private dtResetTime As DateTime = New DateTime
    Private iTotalRL As Integer = -1

    Private iClockOffBy As Integer = 0
    Private dtLastRead As DateTime

#End Region
#Region "Properties"

    Public Property CurrentRateLimit() As Integer
        Get
            Return iRLimit
        End Get
        Set(ByVal value As Integer)
            iRLimit = value
        End Set
    End Property

    Public Property ResetTime() As DateTime
        Get
            Return dtResetTime
        End Get
        Set(ByVal value As DateTime)
            dtResetTime = value
        End Set
    End Property

    Public Property TotalLimit() As Integer
        Get
            Return iTotalRL
        End Get
        Set(ByVal value As Integer)
            iTotalRL = value
        End Set
    End Property

    'the number of seconds the local clock is off by when compared to the twitter clock
    Public Property LocalClockOffBy() As Integer
        Get
            Return iClockOffBy
        End Get
        Set(ByVal value As Integer)
            iClockOffBy = value
        End Set
    End Property

    Public Property LastRead() As DateTime
        Get
            If IsNothing(dtLastRead) = True Then
                dtLastRead = New DateTime
            End If

            Return dtLastRead
        End Get
        Set(ByVal value As DateTime)
            dtLastRead = value
        End Set
    End Property
#End Region
#Region "Public_Routines"

    ''' <summary>
    '''     Set Current Rate Limit
    ''' </summary>
    ''' <param name="tRLimiting"></param>
    ''' <remarks></remarks>
    Public Sub SetLimits(ByVal tRLimiting As Twitterizer.RateLimiting)
        Try
            If tRLimiting.Total > 0 Then
                CurrentRateLimit = tRLimiting.Remaining
                TotalLimit = tRLimiting.Total
                ResetTime = tRLimiting.ResetDate
                LastRead = DateTime.UtcNow

                'with the new rate limiting available to us
                'we can use the resets to sync up our rate limit clocks
                'we have to make sure we do it when we have read the very first limit of the rate reset 

                'so what we want to do is let the system set the first limit, if we get a zero\falsey value
                'that may indicate that we are too far out of sync of the rate limit reset period
                '
                'we now need to challange it to reload on the first access or over time we will keep getting
                'a new value for our sync if this happens
                If CurrentRateLimit = (TotalLimit - 1) Then
                    'note: if the local time is waaay off from UTC this fails!
                    'compinsate the value by an hour
                    LocalClockOffBy = ResetTime.AddHours(-1).Subtract(DateTime.UtcNow).TotalSeconds
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    '''     Creates a rate limit class based on the limit we pass, iType can be 15 or 180
    ''' </summary>
    ''' <param name="iType"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal iType As Integer)
        Try
            'Type is the rate limit
            Select Case iType
                Case 15, 180
                    TotalLimit = iType
                    CurrentRateLimit = iType
                Case Else
                    TotalLimit = -1
                    CurrentRateLimit = -1
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Public Sub New(ByVal oNTRL As Twitterizer.RateLimiting)
        Try
            CurrentRateLimit = oNTRL.Remaining
            TotalLimit = oNTRL.Total
            ResetTime = oNTRL.ResetDate
            LastRead = DateTime.UtcNow
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class

Public Class bitlyResponse
#Region "Variables"
    Private sExCode As String
    Private sExMsg As String
    Private sStatusCode As String
    Private oResults As bitlyResuls
#End Region
#Region "Properties"
    Public Property errorCode() As String
        Get
            If IsNothing(sExCode) = True Then sExCode = ""
            Return sExCode
        End Get
        Set(ByVal value As String)
            sExCode = value
        End Set
    End Property

    Public Property errorMessage() As String
        Get
            If IsNothing(sExMsg) = True Then sExMsg = ""
            Return sExMsg
        End Get
        Set(ByVal value As String)
            sExMsg = value
        End Set
    End Property

    Public Property StatusCode() As String
        Get
            If IsNothing(sStatusCode) = True Then sStatusCode = ""
            Return sStatusCode
        End Get
        Set(ByVal value As String)
            sStatusCode = value
        End Set
    End Property

    Public Property Results() As bitlyResuls
        Get
            If IsNothing(oResults) = True Then oResults = New bitlyResuls
            Return oResults
        End Get
        Set(ByVal value As bitlyResuls)
            oResults = value
        End Set
    End Property

#End Region
#Region "Public_Routines"

    Public Sub New()

    End Sub

    Public Sub New(ByVal sBResponse As Object)
        Try
            Dim Obj As JObject = JObject.Parse(sBResponse)
            errorCode = Obj("errorCode").ToString

            errorMessage = Obj("errorMessage").ToString.Trim(""""c)
            StatusCode = Obj("statusCode").ToString.Trim(""""c)
            Dim sTmpl As String = Obj("results").ToString.Trim.Trim("{"c).Trim("}"c).Trim
            Dim sKey As String = sTmpl.Substring(sTmpl.IndexOf(""""c), sTmpl.IndexOf(""""c, 1)).Trim(""""c)
            sTmpl = sTmpl.Substring(sTmpl.IndexOf(""""c, 1)).Trim(""""c).Trim(":"c)
            Results = New bitlyResuls(sTmpl)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region
End Class

Public Class bitlyResuls
#Region "Variables"
    Private sURL As String
    Private sUserHash As String
    Private sShortKeywordUrl As String
    Private sHash As String
    Private sShortCNAMEUrl As String
    Private sShortUrl As String
#End Region
#Region "Properties"
    Public Property BaseURL() As String
        Get
            If IsNothing(sURL) = True Then sURL = ""
            Return sURL
        End Get
        Set(ByVal value As String)
            sURL = value
        End Set
    End Property

    Public Property UserHash() As String
        Get
            If IsNothing(sUserHash) = True Then sUserHash = ""
            Return sUserHash
        End Get
        Set(ByVal value As String)
            sUserHash = value
        End Set
    End Property

    Public Property ShortKeywordURL() As String
        Get
            If IsNothing(sShortKeywordUrl) = True Then sShortKeywordUrl = ""
            Return sShortKeywordUrl

        End Get
        Set(ByVal value As String)
            sShortKeywordUrl = value
        End Set
    End Property

    Public Property Hash() As String
        Get
            If IsNothing(sHash) = True Then sHash = ""
            Return sHash
        End Get
        Set(ByVal value As String)
            sHash = value
        End Set
    End Property

    Public Property ShortCNameURL() As String
        Get
            If IsNothing(sShortCNAMEUrl) = True Then sShortCNAMEUrl = ""
            Return sShortCNAMEUrl
        End Get
        Set(ByVal value As String)
            sShortCNAMEUrl = value
        End Set
    End Property

    Public Property ShortURL() As String
        Get
            If IsNothing(sShortUrl) = True Then sShortUrl = ""
            Return sShortUrl
        End Get
        Set(ByVal value As String)
            sShortUrl = value
        End Set
    End Property

#End Region
#Region "Public_Routines"
    Public Sub New()

    End Sub

    Public Sub New(ByVal sBase As String)
        Try
            Dim Obj As JObject = JObject.Parse(sBase)
            UserHash = Obj("userHash").ToString
            ShortKeywordURL = CStr(Obj("shortKeywordUrl"))
            Hash = CStr(Obj("hash"))
            ShortCNameURL = CStr(Obj("shortCNAMEUrl"))
            ShortURL = CStr(Obj("shortUrl"))
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
