Imports System.Drawing
Imports System.IO
Imports Microsoft.Win32
Imports Xunit

Public Class CommLibTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a fresh instance for each test, so every test gets its own empty folder under
    ''' the temp path. The constructor creates it and Dispose removes it with all its contents.
    ''' </summary>
    Private ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "hcCommLib" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(sDir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(sDir, True)
    End Sub

    ' --- registry (MONO_REGISTRY_PATH points at a temporary folder in tests/run.sh) ---

    <Fact>
    Public Sub RegistryValueWrittenUnderCreatedKeyReadsBack()
        ' A random key name keeps repeated or parallel runs from seeing each other's keys under
        ' the same hive.
        Dim sKey As String = "Software\hcTests\" & Guid.NewGuid.ToString("N")
        ' The key functions take the HKEY enumeration and the value functions take the prREG_
        ' constants. The check must fail first so that the later True proves RegKeyCreate made the
        ' key.
        Assert.False(commLib.RegKeyExists(commLib.HKEY.HKEY_LOCAL_MACHINE, sKey, False))
        Assert.True(commLib.RegKeyCreate(commLib.HKEY.HKEY_LOCAL_MACHINE, sKey, False))
        Assert.True(commLib.RegKeyExists(commLib.HKEY.HKEY_LOCAL_MACHINE, sKey, False))
        Assert.False(commLib.RegVelueExists(commLib.prREG_LOCAL_MACHINE, sKey, "Name", False))

        Assert.True(commLib.RegValueWrite(commLib.prREG_LOCAL_MACHINE, sKey, "Name", "first", False))
        ' Writing the same name twice must succeed, and the read below shows that the last write
        ' replaces the first.
        Assert.True(commLib.RegValueWrite(commLib.prREG_LOCAL_MACHINE, sKey, "Name", "second", False))
        Assert.True(commLib.RegVelueExists(commLib.prREG_LOCAL_MACHINE, sKey, "Name", False))
        Assert.Equal("second", commLib.RegValueRead(commLib.prREG_LOCAL_MACHINE, sKey, "Name", False))
    End Sub

    <Fact>
    Public Sub RegistryRefusesMissingKeyOtherValueKindAndUnknownHive()
        Dim sKey As String = "Software\hcTests\" & Guid.NewGuid.ToString("N")
        ' RegValueWrite does not create a missing key: it returns False, and the next line shows
        ' that no key was left behind.
        Assert.False(commLib.RegValueWrite(commLib.prREG_CURRENT_USER, sKey, "Name", "x", False))
        Assert.False(commLib.RegKeyExists(commLib.prREG_CURRENT_USER, sKey, False))

        ' The key and a DWord value are made directly through Microsoft.Win32, so the stored value
        ' kind differs from the string kind the library writes.
        Using oKey As RegistryKey = Registry.CurrentUser.CreateSubKey(sKey)
            oKey.SetValue("Count", 7, RegistryValueKind.DWord)
        End Using
        ' A string write over an existing DWord value is refused and the value stays 7, which
        ' RegValueRead returns as the text "7". A value name that does not exist reads as an empty
        ' string.
        Assert.False(commLib.RegValueWrite(commLib.prREG_CURRENT_USER, sKey, "Count", "8", False))
        Assert.Equal("7", commLib.RegValueRead(commLib.prREG_CURRENT_USER, sKey, "Count", False))
        Assert.Equal("", commLib.RegValueRead(commLib.prREG_CURRENT_USER, sKey, "Missing", False))

        ' An unrecognised hive number makes the existence check and the read quietly give False
        ' and "", while RegKeyCreate throws ApplicationException.
        Assert.False(commLib.RegKeyExists(1234, sKey, False))
        Assert.Equal("", commLib.RegValueRead(1234, sKey, "Count", False))
        Assert.Throws(Of ApplicationException)(Function() commLib.RegKeyCreate(1234, sKey, False))
    End Sub

    ' --- file names and hashes ---

    <Fact>
    Public Sub NextFileNameSkipsNamesInUse()
        File.WriteAllText(Path.Combine(sDir, "img000.jpg"), "")
        File.WriteAllText(Path.Combine(sDir, "img001.jpg"), "")
        ' Counting from 0 with three digits, img000 and img001 are taken, so the full path of
        ' img002.jpg is expected.
        Assert.Equal(Path.Combine(sDir, "img002.jpg"), commLib.NextFileName(sDir, "img", ".jpg", 0))
    End Sub

    <Fact>
    Public Sub HashesOfKnownTextAndFileAndEmptyInput()
        ' HashString gives uppercase hex and MD5HashFile gives lowercase hex of the same digest
        ' for the text "abc". Blank or whitespace-only text yields an empty string instead of a
        ' hash.
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", commLib.HashString("abc"))
        Assert.Equal("", commLib.HashString(""))
        Assert.Equal("", commLib.HashString("   "))

        Dim sFile As String = Path.Combine(sDir, "abc.txt")
        File.WriteAllText(sFile, "abc")
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", commLib.MD5HashFile(sFile))
        ' A missing file gives an empty string rather than an exception.
        Assert.Equal("", commLib.MD5HashFile(Path.Combine(sDir, "missing.txt")))
        ' Each byte becomes two uppercase hex digits with a leading zero, so 0x0A and 0xFF give
        ' "0AFF".
        Assert.Equal("0AFF", commLib.BytesToString(New Byte() {&HA, &HFF}))
    End Sub

    ' --- saving images ---

    Private Shared Function DrawnImage() As Bitmap
        ' A 40x30 picture with an ellipse on a solid background; the caller owns and disposes it.
        Dim bmp As New Bitmap(40, 30)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.SteelBlue)
            g.FillEllipse(Brushes.Orange, 5, 5, 20, 15)
        End Using
        Return bmp
    End Function

    Private Shared Function Magic(ByVal sPath As String, ByVal iCount As Integer) As String
        ' Returns the first iCount bytes as hyphen-separated uppercase hex, for example
        ' "FF-D8-FF". A file shorter than iCount throws.
        Return BitConverter.ToString(File.ReadAllBytes(sPath), 0, iCount)
    End Function

    <Fact>
    Public Sub SaveAsWritesEachFormat()
        Using bmp As Bitmap = DrawnImage()
            Dim sJpg As String = Path.Combine(sDir, "a.jpg")
            ' On success each SaveAs function returns the target path. The content is then judged
            ' by its leading signature bytes, not by the extension.
            Assert.Equal(sJpg, commLib.SaveAsJPEG(bmp, sJpg, False, 90))
            Assert.Equal("FF-D8-FF", Magic(sJpg, 3))

            Dim sPng As String = Path.Combine(sDir, "a.png")
            Assert.Equal(sPng, commLib.SaveAsPNG(bmp, sPng, False))
            Assert.Equal("89-50-4E-47", Magic(sPng, 4))

            Dim sBmp As String = Path.Combine(sDir, "a.bmp")
            Assert.Equal(sBmp, commLib.SaveAsBMP(bmp, sBmp, False))
            Assert.Equal("42-4D", Magic(sBmp, 2))

            Dim sTif As String = Path.Combine(sDir, "a.tif")
            Assert.Equal(sTif, commLib.SaveAsTIFF(bmp, sTif, False))
            ' TIFF may be written in either byte order, so both the little-endian "II" and the
            ' big-endian "MM" headers are accepted.
            Assert.Contains(Magic(sTif, 4), {"49-49-2A-00", "4D-4D-00-2A"})

            ' The path overload re-encodes a file on disk.
            Dim sJpg2 As String = Path.Combine(sDir, "b.jpg")
            Assert.Equal(sJpg2, commLib.SaveAsJPEG(sPng, sJpg2))
            Using oBack As Image = Image.FromFile(sJpg2)
                ' The re-encoded file must be a real JPEG, checked through RawFormat, and must
                ' keep the source width of 40.
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, oBack.RawFormat.Guid)
                Assert.Equal(40, oBack.Width)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsRefusesExistingTargetUnlessReplaceAndEmptyTarget()
        Using bmp As Bitmap = DrawnImage()
            Dim sJpg As String = Path.Combine(sDir, "taken.jpg")
            File.WriteAllText(sJpg, "old")
            ' Without replace, an existing target makes the call return "" and leaves the old
            ' content on disk. With replace, the file is overwritten.
            Assert.Equal("", commLib.SaveAsJPEG(bmp, sJpg, False))
            Assert.Equal("old", File.ReadAllText(sJpg))
            Assert.Equal(sJpg, commLib.SaveAsJPEG(bmp, sJpg, True))
            Assert.Equal("FF-D8-FF", Magic(sJpg, 3))

            Dim sPng As String = Path.Combine(sDir, "taken.png")
            File.WriteAllText(sPng, "old")
            Assert.Equal("", commLib.SaveAsPNG(bmp, sPng, False))
            Assert.Equal(sPng, commLib.SaveAsPNG(bmp, sPng, True))
            Assert.Equal("89-50-4E-47", Magic(sPng, 4))

            ' An empty target path returns "" for every format, even when replacing is allowed.
            Assert.Equal("", commLib.SaveAsJPEG(bmp, "", True))
            Assert.Equal("", commLib.SaveAsBMP(bmp, "", True))
            Assert.Equal("", commLib.SaveAsTIFF(bmp, "", True))
        End Using
    End Sub

    ' --- e-mail ---

    <Fact>
    Public Sub OpenEmailHandsOnAShortAddressWithItsTextEncoded()
        RecordOpened()
        ' The subject and body are percent-encoded: "&" becomes %26, "?" becomes %3F, a space
        ' becomes %20, CR LF becomes %0D%0A and "#" becomes %23. The address passes as is.
        commLib.OpenEmail("a@b.cz", "Q&A?", "Line 1" & vbCrLf & "#2")
        ' The comparison waits until the recorded text ends with a line feed, so it sees the
        ' complete entry.
        WaitFor(Function() Opened().EndsWith(vbLf))
        Assert.Equal("mailto:a@b.cz?subject=Q%26A%3F&body=Line%201%0D%0A%232" & vbLf, Opened())
    End Sub

End Class
