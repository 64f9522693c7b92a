' Stand-in for the bit.ly web API (version 2 "shorten", the call picManager's
' twtTweetWord.getShortURL makes and bitlyResponse reads): a small HTTP server on 127.0.0.1 that
' hands out short links http://bit.ly/<hash> and keeps the mapping (hash, long link, UTC time) in
' links.tsv in its folder: $BITLY_STUB_HOME, or BitlyStub under the user's local application data.
' Start: mono bitly.exe [port]   (port 8765 when none is given; picManager's App.config names it)
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq

Module Program

    ''' <summary>
    ''' Short links under this root are only recorded in links.tsv and nothing here answers them,
    ''' whereas bit.ly redirects each short link to its long link.
    ''' </summary>
    Private Const SHORT_ROOT As String = "http://bit.ly/"
    Private Const HASH_CHARS As String = "0123456789abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
    Private ReadOnly oRng As New RNGCryptoServiceProvider
    Private sLinksFile As String = ""

    Function Main(ByVal sArgs As String()) As Integer
        Try
            Dim iPort As Integer = 8765
            If sArgs.Length > 0 Then iPort = Integer.Parse(sArgs(0))

            Dim sDir As String = Environment.GetEnvironmentVariable("BITLY_STUB_HOME")
            If String.IsNullOrEmpty(sDir) Then
                sDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BitlyStub")
            End If
            Directory.CreateDirectory(sDir)
            sLinksFile = Path.Combine(sDir, "links.tsv")

            Dim oListener As New HttpListener
            oListener.Prefixes.Add("http://127.0.0.1:" & iPort.ToString & "/")
            oListener.Start()
            Console.WriteLine("bit.ly stand-in on http://127.0.0.1:" & iPort.ToString & "/ keeping " & sLinksFile)

            Do
                Dim oCtx As HttpListenerContext = oListener.GetContext()
                Try
                    Answer(oCtx)
                Catch ex As Exception
                    Console.Error.WriteLine("Request failed (8201): " & ex.Message)
                    Try
                        oCtx.Response.StatusCode = 500
                        oCtx.Response.Close()
                    Catch
                    End Try
                End Try
            Loop
        Catch ex As Exception
            Console.Error.WriteLine("bit.ly stand-in could not start (8202): " & ex.Message)
            Return 1
        End Try
    End Function

    Private Sub Answer(ByVal oCtx As HttpListenerContext)
        Dim oResp As HttpListenerResponse = oCtx.Response
        If oCtx.Request.Url.AbsolutePath.TrimEnd("/"c).ToLower <> "/shorten" Then
            oResp.StatusCode = 404
            oResp.Close()
            Return
        End If

        Dim bBody As Byte() = Text.Encoding.UTF8.GetBytes(Shorten(oCtx.Request.QueryString).ToString)
        oResp.ContentType = "application/json; charset=utf-8"
        oResp.ContentLength64 = bBody.Length
        oResp.OutputStream.Write(bBody, 0, bBody.Length)
        oResp.Close()
    End Sub

    ''' <summary>
    '''     The version 2 answer for one long link: its recorded hash, or a new one that is recorded.
    ''' </summary>
    Private Function Shorten(ByVal oQuery As Specialized.NameValueCollection) As JObject
        Dim oAnswer As New JObject
        Dim sLong As String = If(oQuery("longUrl"), "").Trim

        ' Only checks that login and apiKey are present, so any values pass; the bit.ly service
        ' refuses an unknown login or key.
        If String.IsNullOrEmpty(oQuery("login")) OrElse String.IsNullOrEmpty(oQuery("apiKey")) Then
            oAnswer("errorCode") = 203
            oAnswer("errorMessage") = "You must be authenticated to access shorten"
            oAnswer("statusCode") = "ERROR"
            Return oAnswer
        End If

        Dim oUri As Uri = Nothing
        If Not Uri.TryCreate(sLong, UriKind.Absolute, oUri) OrElse (oUri.Scheme <> "http" AndAlso oUri.Scheme <> "https") _
            OrElse sLong.IndexOfAny(New Char() {ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            oAnswer("errorCode") = 1206
            oAnswer("errorMessage") = "URL you tried to shorten was invalid."
            oAnswer("statusCode") = "ERROR"
            Return oAnswer
        End If

        Dim sHash As String = FindOrAddHash(sLong)
        Dim oLink As New JObject
        oLink("hash") = sHash
        oLink("shortCNAMEUrl") = SHORT_ROOT & sHash
        oLink("shortKeywordUrl") = ""
        oLink("shortUrl") = SHORT_ROOT & sHash
        oLink("userHash") = sHash
        Dim oResults As New JObject
        oResults(sLong) = oLink

        oAnswer("errorCode") = 0
        oAnswer("errorMessage") = ""
        oAnswer("results") = oResults
        oAnswer("statusCode") = "OK"
        Return oAnswer
    End Function

    Private Function FindOrAddHash(ByVal sLong As String) As String
        Dim cUsed As New HashSet(Of String)
        If File.Exists(sLinksFile) Then
            For Each sLine As String In File.ReadAllLines(sLinksFile)
                Dim sParts As String() = sLine.Split(ControlChars.Tab)
                If sParts.Length < 2 Then Continue For
                If sParts(1) = sLong Then Return sParts(0)
                cUsed.Add(sParts(0))
            Next
        End If

        Dim sHash As String
        Do
            Dim bKey(5) As Byte
            oRng.GetBytes(bKey)
            sHash = ""
            For Each b As Byte In bKey
                sHash &= HASH_CHARS(b Mod HASH_CHARS.Length)
            Next
        Loop While cUsed.Contains(sHash)

        File.AppendAllText(sLinksFile, sHash & ControlChars.Tab & sLong & ControlChars.Tab & DateTime.UtcNow.ToString("o") & ControlChars.Lf)
        Return sHash
    End Function

End Module
