Imports System.IO
Imports Xunit

''' <summary>Help menu, About, Buy, and the e-mail and web links, from the program's start.</summary>
Public Class HelpTests
    Inherits AppTestBase

    ''' <summary>
    ''' PATH as it stood when the test object was built. NoMailClient puts the work folder in front
    ''' of it, and Dispose writes it back, so later tests in the same process search the usual path
    ''' again.
    ''' </summary>
    Private ReadOnly sPath As String = Environment.GetEnvironmentVariable("PATH")

    <Fact>
    Public Sub HelpButtonOpensTheMenuWhoseLinksAndManualAreHandedOn()
        StartApp()
        ' The help picture is given a left-button click at (5,5) through its OnMouseClick, so the
        ' context menu opens as it would after a real click.
        Raise(fMain.picHelp, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.True(fMain.ctmnuHelp.Visible)

        ' Each HandedOn call returns only the text the opener records after its own act, so these
        ' four checks do not see each other's entries.
        Assert.Equal("http://www.vendor.example/Contact.aspx", HandedOn(Sub() fMain.mnuWebEMail.PerformClick()))
        Assert.Equal("http://www.vendor.example/phManagerFAQ.aspx", HandedOn(Sub() fMain.mnuGoToFAQ.PerformClick()))
        ' The manual path is built from the folder of the running executable, not from the test's
        ' work folder.
        Assert.Equal(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "phManager_Manual.pdf"), HandedOn(Sub() fMain.mnuManual.PerformClick()))
        Assert.Equal("http://www.brightlake.example", HandedOn(Sub() ClickOn(fMain.picLogo)))
        ' The placeholder manual ships beside the program wherever the build puts it.
        Assert.StartsWith("%PDF-", File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "phManager_Manual.pdf")))
    End Sub

    <Fact>
    Public Sub EMailUsHandsOnTheMailtoAndOffersTheWebLinkWhenNoMailClientAnswers()
        StartApp()
        ' Only this prefix is compared, because the body ends with "v. ", where the program's
        ' version follows.
        Const sMailto As String = "mailto:support@brightlake.example?subject=Tech%20support%20request%20for%3A%20picManager&body=%0D%0A%0D%0A%0D%0AThis%20EMail%20has%20been%20generated%20by%20picManager%20-%20v.%20"
        ' The recording xdg-open answers as a mail client does: no message follows.
        RunModal(Sub() fMain.mnuEMailUs.PerformClick(), Act(Sub() Assert.Empty(Application.OpenForms.OfType(Of picManager.fCustomMsg))))
        ' Opened returns everything recorded so far. No message form appeared, so the mailto
        ' address was simply handed on.
        Assert.StartsWith(sMailto, Opened())

        ' From here on, the xdg-open found first is the script written by NoMailClient. It exits
        ' with 3, so the program falls back to its own message form.
        Dim sLog As String = NoMailClient()
        Dim bLink As Boolean = False
        RunModal(Sub() fMain.mnuEMailUs.PerformClick(),
                 OnForm(Of picManager.fCustomMsg)(Sub(f)
                                                      ' The link's visibility is read inside the modal
                                                      ' step, while the form is still open.
                                                      bLink = f.lnkCylaZa.Visible
                                                      ' LinkLabel.OnLinkClicked is protected, so
                                                      ' reflection calls it with the label's first link,
                                                      ' as a click on that link would.
                                                      GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.lnkCylaZa, {New LinkLabelLinkClickedEventArgs(f.lnkCylaZa.Links(0))})
                                                      ClickOn(f.picOK)
                                                  End Sub))

        Assert.True(bLink)
        Assert.StartsWith(sMailto, File.ReadAllText(sLog))
        ' The web address goes through the same failing script, so it is appended after the mailto
        ' line. The wait ends once it is the log's last full line.
        WaitFor(Function() File.ReadAllText(sLog).EndsWith(vbLf & "http://www.vendorsite.example/Contact.aspx" & vbLf), 10)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameAndVersion()
        StartApp()
        Dim sShown As String = ""
        RunModal(Sub() ClickOn(fMain.picAbout),
                 OnForm(Of picManager.fAbout)(Sub(f)
                                                  ' Product and version labels are joined with a
                                                  ' space. The expected text is therefore the product
                                                  ' name, "Version" and the assembly version.
                                                  sShown = f.lbProduct.Text & " " & f.lbVersion.Text
                                                  ClickOn(f.picOK)
                                              End Sub))

        Assert.Equal("picManager Version " & GetType(picManager.photoManager).Assembly.GetName.Version.ToString, sShown)
    End Sub

    <Fact>
    Public Sub BuyHandsThePurchaseAddressToTheBrowser()
        StartApp()

        Assert.Equal("http://www.vendor.example/picManager.aspx", HandedOn(Sub() ClickOn(fMain.picBuy)))
    End Sub

    ''' <summary>What oAct hands to the recording xdg-open, which runs beside the test.</summary>
    Private Function HandedOn(oAct As Action) As String
        ' The log's length before the act, so that only text written afterwards counts.
        Dim iSeen As Integer = Opened().Length
        oAct()
        ' Waits until the log has grown and ends in a line feed, so a line still being written is
        ' never read.
        WaitFor(Function() Opened().EndsWith(vbLf) AndAlso Opened().Length > iSeen)
        ' For example, a log of "x" plus a line feed (length 2) that becomes that plus "y" and a
        ' line feed gives Substring(2) and then "y". Several arguments stay joined by line feeds.
        Return Opened().Substring(iSeen).TrimEnd(ChrW(10))
    End Function

    ''' <summary>
    ''' Puts first on PATH an xdg-open that records what it is handed and answers 3 ("no method
    ''' available"), as xdg-open does when no mail client is installed. Returns its log.
    ''' </summary>
    Private Function NoMailClient() As String
        Dim sScript As String = Path.Combine(sWork, "xdg-open")
        ' The script appends each argument as its own line to a .log file beside itself, then
        ' exits with status 3.
        File.WriteAllText(sScript, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" >> '" & sScript & ".log'" & vbLf & "exit 3" & vbLf)
        ' A file written this way has no execute bit, so chmod +x runs to the end before the
        ' program can call the script.
        Process.Start("chmod", "+x " & sScript).WaitForExit()
        ' Unix PATH entries are separated by ':'. With the work folder first, this script is found
        ' before any installed xdg-open.
        Environment.SetEnvironmentVariable("PATH", sWork & ":" & sPath)
        Return sScript & ".log"
    End Function

    Public Overrides Sub Dispose()
        ' PATH is restored before the base class disposes.
        Environment.SetEnvironmentVariable("PATH", sPath)
        MyBase.Dispose()
    End Sub

End Class
