Imports System.IO
Imports System.Text.RegularExpressions
Imports ExifUtils
Imports ExifUtils.Exif
Imports Newtonsoft.Json.Linq
Imports Xunit

''' <summary>
''' Twitter jobs: sign in, tweet a photo, Tweet Us and link shortening, on the Twitterizer stand-in
''' (in a folder of the test) and the bit.ly stand-in (started on the address the test App.config
''' gives the program).
''' </summary>
Public Class TweetTests
    Inherits AppTestBase

    ''' <summary>
    ''' The Twitterizer stub keeps its files in this folder under the work folder: state.json,
    ''' authorize pages, statuses, media and avatars.
    ''' </summary>
    Private ReadOnly sTwitter As String = Path.Combine(sWork, "twitter")
    ''' <summary>
    ''' The earlier value is kept so Dispose can put it back after the constructor overwrites it.
    ''' </summary>
    Private ReadOnly sKeptHome As String = Environment.GetEnvironmentVariable("TWITTERIZER_STUB_HOME")
    Private oBitly As Process
    Private oLinks As Net.HttpListener
    ''' <summary>
    ''' Counts the requests the served link receives. It is raised with Interlocked on the listener
    ''' thread and read by the tests.
    ''' </summary>
    Private iLinkHits As Integer

    Public Sub New()
        Environment.SetEnvironmentVariable("TWITTERIZER_STUB_HOME", sTwitter)
        Environment.SetEnvironmentVariable("TWITTERIZER_STUB_USER", "tester")
    End Sub

    Public Overrides Sub Dispose()
        ' The bit.ly stub and the link listener are stopped before the base class cleans up. Then
        ' both environment values are restored.
        If oBitly IsNot Nothing Then oBitly.Kill() : oBitly.WaitForExit()
        If oLinks IsNot Nothing Then oLinks.Close()
        MyBase.Dispose()
        Environment.SetEnvironmentVariable("TWITTERIZER_STUB_HOME", sKeptHome)
        Environment.SetEnvironmentVariable("TWITTERIZER_STUB_USER", Nothing)
    End Sub

#Region "Aids"
    ''' <summary>
    ''' Answers twtAuthorize as its page handler would: Mono's WebBrowser has no engine, so the PIN
    ''' is read from the authorization page the stand-in wrote.
    ''' </summary>
    Private Function Authorize(Optional sPin As String = Nothing) As Func(Of Boolean)
        Return OnForm(Of picManager.twtAuthorize)(
            Sub(f)
                ' The newest page by write time belongs to the request now waiting. An earlier
                ' sign-in's page in the same folder is therefore never read.
                Dim sPage As String = New DirectoryInfo(Path.Combine(sTwitter, "authorize")).GetFiles.OrderBy(Function(o) o.LastWriteTimeUtc).Last.FullName
                ' A given sPin, such as the wrong "1234", is typed as it is. Otherwise the digits
                ' inside the page's first code element are used.
                f.lbPIN.Text = If(sPin, Regex.Match(File.ReadAllText(sPage), "<code>(\d+)</code>").Groups(1).Value)
                ' With no page handler running, nothing else enables the button, so it is enabled
                ' here before the click.
                f.cmdAuthorize.Enabled = True
                ClickOn(f.cmdAuthorize)
            End Sub)
    End Function

    ''' <summary>Opens Tweet Us from the help menu, signs in there with sPin (the issued PIN when Nothing), then plays aThen.</summary>
    Private Sub TweetUs(sPin As String, ParamArray aThen() As Func(Of Boolean))
        ' The fTweetCylaZa step comes first, then Authorize, then the caller's steps, all played
        ' by RunModal in that order.
        RunModal(Sub() fMain.mnuTweetUs.PerformClick(),
                 {OnForm(Of picManager.fTweetCylaZa)(Sub(f) Later(f, Sub() ClickOn(f.picAuthenticate))), Authorize(sPin)}.Concat(aThen).ToArray)
    End Sub

    ''' <summary>A step that waits until no T is open, and fails on a message box.</summary>
    Private Function Gone(Of T As Form)() As Func(Of Boolean)
        Return Function()
                   ' A message box is matched by its type name, so an unexpected error dialog
                   ' fails the test instead of hanging it.
                   If Application.OpenForms.Cast(Of Form).Any(Function(o) o.GetType.Name = "MessageBoxForm") Then Throw New Exception("A message box opened")
                   ' The step counts as done once no open form is of type T.
                   Return Not Application.OpenForms.OfType(Of T).Any
               End Function
    End Function

    ''' <summary>
    ''' Reads the stub's state.json, lets oEdit change or inspect it, and writes it back. This is
    ''' used mid-dialog to set call counts or withdraw tokens.
    ''' </summary>
    Private Sub EditState(oEdit As Action(Of JObject))
        Dim sState As String = Path.Combine(sTwitter, "state.json")
        Dim oState As JObject = JObject.Parse(File.ReadAllText(sState))
        oEdit(oState)
        File.WriteAllText(sState, oState.ToString)
    End Sub

    ''' <summary>Starts the program, scans the photo's folder and selects the photo.</summary>
    Private Sub SelectPhoto(sPhoto As String)
        StartApp()
        ' A zero minimum size and the photo's own extension let a small test file of any type be
        ' listed by the scan.
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 0
        fMain.ConfigOptions.FileSearchOptions.AddExtension(Path.GetExtension(sPhoto))
        ScanFolder(Path.GetDirectoryName(sPhoto))
        ' Tree nodes are keyed by the lower-cased full path, so Find needs sPhoto lower-cased.
        fMain.trvSourceFiles.SelectedNode = fMain.trvSourceFiles.Nodes.Find(sPhoto.ToLower, True)(0)
    End Sub

    ''' <summary>Serves a page that answers 200 to its first iAnswers requests, then 404; gives its address.</summary>
    Private Function ServeLink(iAnswers As Integer) As String
        ' Port 0 lets the system pick a free port. The TcpListener is stopped at once so
        ' HttpListener can claim that port.
        Dim oFree As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oFree.Start()
        Dim sRoot As String = "http://127.0.0.1:" & CType(oFree.LocalEndpoint, Net.IPEndPoint).Port & "/"
        oFree.Stop()
        oLinks = New Net.HttpListener
        oLinks.Prefixes.Add(sRoot)
        oLinks.Start()
        Dim oServe As New Threading.Thread(Sub()
                                               Try
                                                   Do
                                                       ' GetContext blocks until a request arrives. When
                                                       ' Dispose closes oLinks, it throws, and the empty
                                                       ' Catch ends the thread.
                                                       Dim oCtx As Net.HttpListenerContext = oLinks.GetContext()
                                                       ' Increment returns the new count. With iAnswers =
                                                       ' 20, requests 1 to 20 get 200, and request 21 and
                                                       ' later get 404.
                                                       oCtx.Response.StatusCode = If(Threading.Interlocked.Increment(iLinkHits) <= iAnswers, 200, 404)
                                                       oCtx.Response.Close()
                                                   Loop
                                               Catch
                                               End Try
                                           End Sub) With {.IsBackground = True}
        oServe.Start()
        ' The address has a path and a two-part query. The shortening tests compare it character
        ' for character with what the bit.ly stub recorded.
        Return sRoot & "2024/Trip/Page.html?a=1&b=2"
    End Function

    Private Function StartBitly() As String
        Dim sHome As String = Path.Combine(sWork, "bitly")
        ' The stub executable is reached relative to the test output folder and is run under mono
        ' below.
        Dim sExe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/bitly/bin/Debug/net48/bitly.exe")
        ' The port is taken from BitlyApiAddress in App.config, so the stub listens where the
        ' program sends its shortening requests.
        Dim oInfo As New ProcessStartInfo("mono", """" & sExe & """ " & New Uri(Configuration.ConfigurationManager.AppSettings("BitlyApiAddress")).Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        oInfo.EnvironmentVariables("BITLY_STUB_HOME") = sHome
        oBitly = Process.Start(oInfo)
        ' Reading the first output line blocks until the stub prints that it is listening. Tests
        ' therefore start only once it is ready.
        Assert.StartsWith("bit.ly stand-in on", oBitly.StandardOutput.ReadLine())
        ' Each line of links.tsv holds a short code, a tab, then the long address, as the link
        ' tests split it.
        Return Path.Combine(sHome, "links.tsv")
    End Function

    ''' <summary>Makes a JPEG bigger than 3,000,000 bytes with comment segments, the picture unchanged.</summary>
    Private Sub MakeBig(sPhoto As String)
        Dim aPhoto() As Byte = File.ReadAllBytes(sPhoto)
        Using fs As New FileStream(sPhoto, FileMode.Create)
            ' The first two bytes are written first, so the comment segments follow them and come
            ' before the rest of the file.
            fs.Write(aPhoto, 0, 2)
            For i As Integer = 1 To 50
                ' Each segment is the marker FF FE followed by the length FF FF (65535). That
                ' length counts its own two bytes plus the 65533 zero bytes below. So 50 segments
                ' of 65537 bytes add 3,276,850 bytes, which pushes any photo past 3,000,000.
                fs.Write({&HFF, &HFE, &HFF, &HFF}, 0, 4)
                fs.Write(New Byte(65532) {}, 0, 65533)
            Next
            ' The rest of the original file follows unchanged from its third byte, so the picture
            ' data is untouched.
            fs.Write(aPhoto, 2, aPhoto.Length - 2)
        End Using
    End Sub
#End Region

    <Fact>
    Public Sub SignInKeepsTheUserForTheNextStart()
        StartApp()
        TweetUs(Nothing,
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f) ClickOn(f.picClose)))
        ' After signing in, the status bar shows the issued seven-digit PIN and nothing else.
        Assert.Matches("^Authentication PIN: \d{7}$", fMain.sbarExMsg.Text)
        Assert.True(File.Exists(AppFile("AuthorizedUsers.bin")))
        Assert.True(File.Exists(AppFile("LastUser.bin")))

        CloseApp()
        StartApp()
        Dim sShown As String = ""
        RunModal(Sub() fMain.mnuTweetUs.PerformClick(),
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f)
                                                        ' The count, chosen user, user info and avatar path
                                                        ' are joined into one string so a single assert
                                                        ' checks them together.
                                                        sShown = f.cmbTUsers.Items.Count & "|" & f.cmbTUsers.Text & "|" & f.lbUserInfo.Text & "|" & f.picTwtUser.ImageLocation
                                                        ClickOn(f.picClose)
                                                    End Sub))
        ' After a restart the one saved user is selected. The info label shows the user name and
        ' the machine name on two lines, and the avatar comes from the stub's avatars folder.
        Assert.Equal("1|@tester|tester" & vbCrLf & Environment.MachineName & "|" & Path.Combine(sTwitter, "avatars", "1.png"), sShown)

        ' A LastUser.bin that holds another kind of object is refused before that object is built.
        CloseApp()
        Using fs As FileStream = File.Create(AppFile("LastUser.bin"))
            ' BinaryFormatter writes a NotCredentials object where the saved user is expected.
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(fs, New NotCredentials)
        End Using
        StartApp()
        RunModal(Sub() fMain.mnuTweetUs.PerformClick(),
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f) ClickOn(f.picClose)))
        ' The flag is still False, so the OnDeserialized callback never ran. The program refused
        ' the file before building its object.
        Assert.False(NotCredentials.bBuilt)
        Assert.StartsWith("Not a Twitter credentials file", fMain.sbarExMsg.Text)
    End Sub

    <Serializable>
    Private Class NotCredentials
        ''' <summary>
        ''' Shared, so the test can read it after the program's own deserializer would have run.
        ''' Only Built sets it.
        ''' </summary>
        Public Shared bBuilt As Boolean
        <Runtime.Serialization.OnDeserialized>
        Private Sub Built(c As Runtime.Serialization.StreamingContext)
            bBuilt = True
        End Sub
    End Class

    <Fact>
    Public Sub AWrongPinIsRefused()
        StartApp()
        ' Starting at -1 shows that the step ran and read the list, not that the value was never
        ' set.
        Dim iUsers As Integer = -1
        TweetUs("1234",
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f)
                                                        iUsers = f.cmbTUsers.Items.Count
                                                        ClickOn(f.picClose)
                                                    End Sub))
        Assert.Equal("Invalid PIN for this request token (8104)", fMain.sbarExMsg.Text)
        Assert.Equal(0, iUsers)
        ' A refused PIN must save no user at all.
        Assert.False(File.Exists(AppFile("AuthorizedUsers.bin")))
    End Sub

    <Fact>
    Public Sub UserDetailsStopBeforeTheRateLimitRunsOut()
        StartApp()
        Dim sMsg As String = ""
        TweetUs(Nothing,
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f)
                                                        ' 176 of the 180 calls a window allows are spent; choosing the account again spends the 177th.
                                                        EditState(Sub(o) o.SelectToken("LimitWindows[?(@.Resource=='users/show')]")("Calls") = 176)
                                                        ' Moving away from the account and back makes a
                                                        ' selection change each time. With 176 calls set,
                                                        ' the first round spends the 177th call.
                                                        f.cmbTUsers.SelectedIndex = -1 : f.cmbTUsers.SelectedIndex = 0
                                                        ' The second round must be refused before calling.
                                                        ' That is why the count checked below stays at 177
                                                        ' and the status shows the rate-limit message.
                                                        f.cmbTUsers.SelectedIndex = -1 : f.cmbTUsers.SelectedIndex = 0
                                                        sMsg = fMain.sbarExMsg.Text
                                                        ClickOn(f.picClose)
                                                    End Sub))
        Assert.Equal("Twitter Rate Limit exhausted - please try again latter (7434)", sMsg)
        EditState(Sub(o) Assert.Equal(177, CInt(o.SelectToken("LimitWindows[?(@.Resource=='users/show')].Calls"))))
    End Sub

    <Fact>
    Public Sub TweetAPhoto()
        ' The GPS tags give the photo EXIF data, so the sent copy can be checked to carry none.
        Dim sPhoto As String = MakePhoto("photos/a.jpg", 800, 600, Tag(ExifTag.GPSLatitudeRef, "N"),
                                         Tag(ExifTag.GPSLatitude, {New Rational(Of UInteger)(48, 1), New Rational(Of UInteger)(8, 1), New Rational(Of UInteger)(0, 1)}))
        SelectPhoto(sPhoto)
        Dim sCopy As String = "", sShown As String = ""
        RunModal(Sub() ClickOn(fMain.picTweet),
                 OnForm(Of picManager.fTweet)(Sub(f)
                                                  sCopy = f.sTwtTemp
                                                  ' Before sign-in the photo shows at its full 800
                                                  ' width and the user list is empty.
                                                  sShown = f.picPhoto.Image.Width & "|" & f.cmbTUsers.Items.Count
                                                  Later(f, Sub() ClickOn(f.picAuthenticate))
                                              End Sub),
                 Authorize(),
                 OnForm(Of picManager.fTweet)(Sub(f) Later(f, Sub() ClickOn(f.picWatermark))),
                 OnForm(Of picManager.fSingleWatermark)(Sub(f)
                                                            f.txWMText.Text = "TWEET"
                                                            ClickOn(f.picSave)
                                                        End Sub),
                 OnForm(Of picManager.fTweet)(Sub(f)
                                                  f.txTwtText.Text = "My photo"
                                                  sShown &= "|" & f.cmbTUsers.Text & "|" & f.lbCharsLeft.Text
                                                  Later(f, Sub() ClickOn(f.cmdTweet))
                                              End Sub),
                 Gone(Of picManager.fTweet)())

        Assert.Equal("800|0|@tester|Characters Left: 109", sShown)
        ' The copy the dialog works on lives in the temp folder under a ~twtTemp name. It must be
        ' gone once the dialog has closed.
        Assert.StartsWith(Path.Combine(Path.GetTempPath, "~twtTemp"), sCopy)
        Assert.False(File.Exists(sCopy))
        Dim oStatus As JObject = JObject.Parse(File.ReadAllText(Path.Combine(sTwitter, "statuses", "1.json")))
        Assert.Equal("My photo|media/1.jpg", oStatus("text").ToString & "|" & oStatus("media").ToString)
        Dim sMedia As String = Path.Combine(sTwitter, "media", "1.jpg")
        Dim aSent() As Byte = File.ReadAllBytes(sMedia)
        ' The sent file ends with the JPEG end marker FF D9, so it was written out whole.
        Assert.Equal(New Byte() {&HFF, &HD9}, aSent.Skip(aSent.Length - 2).ToArray)
        Assert.Equal(0, ExifUtils.Exif.IO.ExifReader.GetExifData(sMedia).Count)
        ' The white watermark lies over the blue bottom right.
        Using bmp As New Bitmap(sMedia)
            ' A red value above 90 somewhere along row 560, between x = 400 and 799, shows the
            ' white watermark text over the blue lower right.
            Assert.True(Enumerable.Range(400, 400).Any(Function(x) bmp.GetPixel(x, 560).R > 90))
        End Using
    End Sub

    ''' <summary>
    ''' A refused tweet shows the service's message and keeps the dialog open; Tweet again sends the big
    ''' photo resized, and the closing dialog removes its copy.
    ''' </summary>
    <Fact>
    Public Sub ARefusedTweetShowsItsMessageAndCanBeSentAgain()
        Dim sPhoto As String = MakePhoto("photos/a.jpg", 400, 300)
        MakeBig(sPhoto)
        SelectPhoto(sPhoto)
        Dim sCopy As String = "", jTokens As JToken = Nothing
        RunModal(Sub() ClickOn(fMain.picTweet),
                 OnForm(Of picManager.fTweet)(Sub(f) Later(f, Sub() ClickOn(f.picAuthenticate))),
                 Authorize(),
                 OnForm(Of picManager.fTweet)(Sub(f)
                                                  sCopy = f.sTwtTemp
                                                  ' The account's access was withdrawn at the service.
                                                  EditState(Sub(o)
                                                                ' The tokens are kept so the next step can restore
                                                                ' them. An empty list makes the service refuse the
                                                                ' tweet.
                                                                jTokens = o("AccessTokens")
                                                                o("AccessTokens") = New JArray
                                                            End Sub)
                                                  f.txTwtText.Text = "Again"
                                                  Later(f, Sub() ClickOn(f.cmdTweet))
                                              End Sub),
                 OnMsgBox("Invalid or expired token (8111)", DialogResult.OK),
                 OnForm(Of picManager.fTweet)(Sub(f)
                                                  ' After the refusal the working copy is still there
                                                  ' and no status was stored, so the retry sends from
                                                  ' the same copy.
                                                  Assert.True(File.Exists(sCopy))
                                                  Assert.False(Directory.Exists(Path.Combine(sTwitter, "statuses")))
                                                  ' With the tokens restored, the same dialog's second
                                                  ' Tweet must succeed.
                                                  EditState(Sub(o) o("AccessTokens") = jTokens)
                                                  Later(f, Sub() ClickOn(f.cmdTweet))
                                              End Sub),
                 Gone(Of picManager.fTweet)())

        Assert.False(File.Exists(sCopy))
        Assert.Equal("Again", JObject.Parse(File.ReadAllText(Path.Combine(sTwitter, "statuses", "1.json")))("text").ToString)
        Using bmp As New Bitmap(Path.Combine(sTwitter, "media", "1.jpg"))
            ' The original is 400 wide. A sent width of 399 or less shows the big photo was
            ' resized before posting.
            Assert.InRange(bmp.Width, 1, 399)
        End Using
    End Sub

    <Fact>
    Public Sub APngPhotoIsTweetedAsAJpegCopy()
        Dim sPhoto As String = Path.Combine(sWork, "photos", "b.png")
        Directory.CreateDirectory(Path.GetDirectoryName(sPhoto))
        Using bmp As New Bitmap(300, 200)
            bmp.Save(sPhoto, Imaging.ImageFormat.Png)
        End Using
        SelectPhoto(sPhoto)
        Dim sCopy As String = ""
        RunModal(Sub() ClickOn(fMain.picTweet),
                 OnForm(Of picManager.fTweet)(Sub(f)
                                                  sCopy = f.sTwtTemp
                                                  ' Even from a PNG source, the working copy is a
                                                  ' JPEG, checked by its content.
                                                  Assert.Equal(EXIF_Helper.exifBasicInfo.exImageType.JPEG, EXIF_Helper.exifBasicInfo.GetImageType(sCopy))
                                                  ClickOn(f.picClose)
                                              End Sub))
        ' The copy's extension is .jpg as well, not just its content.
        Assert.Equal(".jpg", Path.GetExtension(sCopy))
    End Sub

    ''' <summary>
    ''' Photos over 3,000,000 bytes are shrunk before they are sent: a photo with camera EXIF, and a grey
    ''' JPEG (an indexed bitmap with no resolution unit).
    ''' </summary>
    <Fact>
    Public Sub BigPhotosWithExifOrInGreyArePostedResized()
        Dim sCamera As String = MakePhoto("photos/camera.jpg", 800, 600, Tag(271, "Canon"), Tag(272, "EOS 5D"), Tag(36867, "2019:07:01 10:11:12"))
        Dim sGrey As String = Path.Combine(sWork, "photos", "grey.jpg")
        ' The grey photo is written straight from the GREY_JPEG bytes.
        File.WriteAllBytes(sGrey, Convert.FromBase64String(GREY_JPEG))
        MakeBig(sCamera)
        MakeBig(sGrey)
        SelectPhoto(sCamera)

        For Each sPhoto In {sCamera, sGrey}
            ' The selection is changed inside the loop, so each pass tweets the photo named by
            ' sPhoto.
            fMain.trvSourceFiles.SelectedNode = fMain.trvSourceFiles.Nodes.Find(sPhoto.ToLower, True)(0)
            RunModal(Sub() ClickOn(fMain.picTweet),
                     OnForm(Of picManager.fTweet)(Sub(f) If f.cmbTUsers.Items.Count = 0 Then Later(f, Sub() ClickOn(f.picAuthenticate))),
                     Function() sPhoto = sGrey OrElse Authorize()(),
                     OnForm(Of picManager.fTweet)(Sub(f)
                                                      f.txTwtText.Text = Path.GetFileName(sPhoto)
                                                      Later(f, Sub() ClickOn(f.cmdTweet))
                                                  End Sub),
                     Gone(Of picManager.fTweet)())
        Next

        For Each iStatus In {1, 2}
            Using bmp As New Bitmap(Path.Combine(sTwitter, "media", iStatus & ".jpg"))
                ' Status 1 is the camera photo, which must be under 800 wide. Status 2 is the grey
                ' photo, which must be at most 15 wide.
                Assert.InRange(bmp.Width, 1, {799, 15}(iStatus - 1))
            End Using
        Next
        ' The second status carries the grey file's name, which confirms the pass order.
        Assert.Equal("grey.jpg", JObject.Parse(File.ReadAllText(Path.Combine(sTwitter, "statuses", "2.json")))("text").ToString)
    End Sub

    <Fact>
    Public Sub TweetUsPostsTheTextWithTheHashtag()
        StartApp()
        TweetUs(Nothing,
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f)
                                                        f.txTwtText.Text = "A fine program"
                                                        Later(f, Sub() ClickOn(f.cmdTweet))
                                                    End Sub),
                 Gone(Of picManager.fTweetCylaZa)())
        ' Tweet Us adds the hashtag after a space to whatever the user typed.
        Assert.Equal("A fine program #phMan40", JObject.Parse(File.ReadAllText(Path.Combine(sTwitter, "statuses", "1.json")))("text").ToString)

        ' The sound played after the tweet leaves no thread running.
        Dim oSelf As Process = Process.GetCurrentProcess
        ' The process's CPU time across one idle second must grow by at most 500 ms. A lingering
        ' busy thread would use far more.
        Dim tsBusy As TimeSpan = oSelf.TotalProcessorTime
        Threading.Thread.Sleep(1000)
        oSelf.Refresh()
        Assert.InRange((oSelf.TotalProcessorTime - tsBusy).TotalMilliseconds, 0, 500)
    End Sub

    ''' <summary>Types "see {link} " into Tweet Us, as from the program's start; gives the text the box then holds.</summary>
    Private Function TypeLink(sLong As String) As String
        StartApp()
        Dim sText As String = ""
        RunModal(Sub() fMain.mnuTweetUs.PerformClick(),
                 OnForm(Of picManager.fTweetCylaZa)(Sub(f)
                                                        ' The text is read right after it is set, so any
                                                        ' shortening must have happened during the
                                                        ' assignment itself.
                                                        f.txTwtText.Text = "see " & sLong & " "
                                                        ' The value is kept before closing, since closing
                                                        ' the dialog discards the box.
                                                        sText = f.txTwtText.Text
                                                        ClickOn(f.picClose)
                                                    End Sub))
        Return sText
    End Function

    <Fact>
    Public Sub AReachableLinkIsShortenedOnce()
        Dim sLinks As String = StartBitly()
        Dim sLong As String = ServeLink(100)
        Dim sText As String = TypeLink(sLong)
        ' Single fails unless exactly one link was recorded. Typing the link once shortens it
        ' once.
        Dim aLink() As String = File.ReadAllLines(sLinks).Single.Split(ControlChars.Tab)
        Assert.Equal(sLong, aLink(1))
        Assert.Equal("see http://bit.ly/" & aLink(0) & " ", sText)
        ' ServeLink(100) answers every request here, and the page must receive exactly two of
        ' them.
        Assert.Equal(2, iLinkHits)
    End Sub

    <Fact>
    Public Sub TwoLinksInOnePasteAreEachShortenedWhereTheyStand()
        Dim sLinks As String = StartBitly()
        Dim sLong As String = ServeLink(100)
        ' The tail is 60 words of "a" joined by spaces. It must come back unchanged after both
        ' links.
        Dim sTail As String = String.Join(" ", Enumerable.Repeat("a", 60))
        Dim sText As String = TypeLink(sLong & " and " & sLong.Replace("Trip", "Tour") & " " & sTail)
        ' Lines of links.tsv come in the order the links were shortened, which is the order they
        ' stand in the text.
        Dim aShort() As String = File.ReadAllLines(sLinks).Select(Function(s) "http://bit.ly/" & s.Split(ControlChars.Tab)(0)).ToArray
        Assert.Equal("see " & aShort(0) & " and " & aShort(1) & " " & sTail & " ", sText)
    End Sub

    <Fact>
    Public Sub ALinkStaysWhenBitlyCannotBeReached()
        ' The page stops answering after 20 requests, so shortening that never ends still stops.
        Dim sLong As String = ServeLink(20)
        ' No bit.ly stub is started here, so the link must stay exactly as typed.
        Assert.Equal("see " & sLong & " ", TypeLink(sLong))
        Assert.Equal(2, iLinkHits)
    End Sub

    ''' <summary>
    ''' The grey test photo, stored as base64 and written out as grey.jpg.
    ''' </summary>
    Private Const GREY_JPEG As String = "/9j/4AAQSkZJRgABAQAAAQABAAD/2wBDABALDA4MChAODQ4SERATGCgaGBYWGDEjJR0oOjM9PDkzODdASFxOQERXRTc4UG1RV19iZ2hnPk1xeXBkeFxlZ2P/wAALCAAQABABAREA/8QAFQABAQAAAAAAAAAAAAAAAAAAAAT/xAAUEAEAAAAAAAAAAAAAAAAAAAAA/9oACAEBAAA/ALQH/9k="

End Class
