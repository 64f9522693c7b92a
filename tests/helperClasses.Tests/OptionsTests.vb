Imports System.Drawing
Imports System.IO
Imports Xunit

Public Class OptionsTests

    ' --- defaults file and copies ---

    <Fact>
    Public Sub DefaultsSavedLoadBackAndDamagedFileIsRefused()
        ' One field is set on each nested option object, so a single save and load covers every
        ' part.
        Dim oSaved As New clsConfigOptions
        With oSaved
            .TargetFolder = "/photos/out"
            .MaxLongEdge = 1600
            .FileSearchOptions.AddExtension("png")
            .WatermarkOptions.CustomText = "(c) [^A]"
            .WatermarkOptions.FontColor = Color.Red
            ' A Font is stored too; after loading, only its style is compared.
            .WatermarkOptions.fntFont = New Font(FontFamily.GenericSerif, 12, FontStyle.Italic)
            .EXIFOptions.Author = "Ann"
            .Sharing.TargetFolder = "/photos/share"
            ' The dictionary key is the dotted extension as Path.GetExtension gives it, while the
            ' entry keeps the "*.jpg" pattern.
            .ProcessingExtensionList.Add(".jpg", New ProcExtension("*.jpg", False))
        End With
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "datDefaults" & Guid.NewGuid.ToString("N") & ".bin")
        Try
            Assert.True(clsConfigOptions.SerializeOptions(oSaved, sPath))

            Dim oLoaded As clsConfigOptions = clsConfigOptions.DeSerializeOptions(sPath)
            With oLoaded
                Assert.Equal("/photos/out", .TargetFolder)
                Assert.Equal(1600, .MaxLongEdge)
                ' AddExtension stored "png" as the search pattern "*.png".
                Assert.Equal({"*.png"}, .FileSearchOptions.Extensions)
                Assert.Equal("(c) [^A]", .WatermarkOptions.CustomText)
                ' Color.Equals also compares a color's known-name state, so only the ARGB values
                ' are compared.
                Assert.Equal(Color.Red.ToArgb, .WatermarkOptions.FontColor.ToArgb)
                Assert.Equal(FontStyle.Italic, .WatermarkOptions.fntFont.Style)
                Assert.Equal("Ann", .EXIFOptions.Author)
                Assert.Equal("/photos/share", .Sharing.TargetFolder)
                ' Path.GetExtension of "IMG.JPG" still finds the entry.
                Assert.False(.ProcessingExtensionList(".JPG").Selected)
            End With

            ' Five arbitrary bytes are not a valid options file, and loading them must throw
            ' rather than return a default object.
            File.WriteAllBytes(sPath, New Byte() {1, 2, 3, 4, 5})
            Assert.ThrowsAny(Of Exception)(Function() clsConfigOptions.DeSerializeOptions(sPath))
        Finally
            File.Delete(sPath)
        End Try
    End Sub

    <Fact>
    Public Sub EditedCloneLeavesOriginalAsItWas()
        Dim oOriginal As New clsConfigOptions
        oOriginal.FileSearchOptions.AddExtension("jpg")
        ' Clone returns Object, hence the CType. The checks below need a deep copy, since the copy
        ' alone changes its nested option objects and extension dictionary.
        Dim oCopy As clsConfigOptions = CType(oOriginal.Clone, clsConfigOptions)
        oCopy.FileSearchOptions.AddExtension("png")
        oCopy.WatermarkOptions.CustomText = "copy"
        oCopy.EXIFOptions.Author = "copy"
        oCopy.ProcessingExtensionList.Add(".png", New ProcExtension("*.png", True))
        oCopy.TargetFolder = "copy"

        ' A new object starts with empty strings and an empty extension dictionary.
        Assert.Equal({"*.jpg"}, oOriginal.FileSearchOptions.Extensions)
        Assert.Equal("", oOriginal.WatermarkOptions.CustomText)
        Assert.Equal("", oOriginal.EXIFOptions.Author)
        Assert.Empty(oOriginal.ProcessingExtensionList)
        Assert.Equal("", oOriginal.TargetFolder)
    End Sub

    ' --- search options ---

    <Fact>
    Public Sub AddExtensionNormalisesAndIgnoresDuplicates()
        Dim oSearch As New clsFlSrchOptions
        ' "jpg", ".JPG" and "*.jpg" all become "*.jpg", " png " is trimmed to "*.png" and the
        ' empty string is ignored. The order of first adding is kept.
        oSearch.AddExtension("jpg")
        oSearch.AddExtension(".JPG")
        oSearch.AddExtension("*.jpg")
        oSearch.AddExtension(" png ")
        oSearch.AddExtension("")
        Assert.Equal({"*.jpg", "*.png"}, oSearch.Extensions)
        ' The display list joins the patterns with "; ".
        Assert.Equal("*.jpg; *.png", oSearch.ExtensionList)
        ' The processing list keys an extension by what Path.GetExtension returns.
        Assert.Equal(".png", New ProcExtension(oSearch.Extensions(1), True).ProcessingExtension)
    End Sub

    <Fact>
    Public Sub CompareHashFollowsSearchStateNotExtensionOrder()
        ' Both objects share a minimum size and differ only in the order extensions were added.
        ' The 32-character hash must not depend on that order.
        Dim oA As New clsFlSrchOptions With {.MinimumSize = 15360}
        oA.AddExtension("jpg") : oA.AddExtension("png")
        Dim oB As New clsFlSrchOptions With {.MinimumSize = 15360}
        oB.AddExtension("png") : oB.AddExtension("jpg")
        Dim sHash As String = oA.CompareHash
        Assert.Equal(32, sHash.Length)
        Assert.Equal(sHash, oB.CompareHash)

        oB.AddExtension("bmp")
        Assert.NotEqual(sHash, oB.CompareHash)
        oA.MinimumSize = 5120
        Assert.NotEqual(sHash, oA.CompareHash)
        ' MinimumSize is restored first so that only the sub-folder flag differs from the original
        ' state.
        oA.MinimumSize = 15360 : oA.IncludeSubFolders = True
        Assert.NotEqual(sHash, oA.CompareHash)
    End Sub

    ' --- title and watermark macros ---

    <Fact>
    Public Sub TitleMacroBuiltFromFlagsAndTranslatedForPhoto()
        ' With TitleLastPicNumber 6, the number token gets the format #000.
        Dim oExif As New clsEXIFOptions With {.TitleUseMonth = True, .TitleUseDay = True, .TitleUseYear = True, .TitleAddPicNumber = True, .TitleLastPicNumber = 6}
        oExif.BuildMacro("Trip")
        ' The flags become tokens appended to the base text in the order month, day, year, number.
        ' TitleNoMacros gives the text without them.
        Assert.Equal("Trip[^M][^D][^Y][^N#000]", oExif.SetTitleMacro)
        Assert.Equal("Trip", oExif.TitleNoMacros)

        Dim dTaken As New Date(2024, 3, 5, 10, 20, 30)
        ' The number is the last number plus one, so 7 is padded to 007, and the date reads as
        ' month abbreviation, " 5, 2024". With Nothing, every date token drops out and only the
        ' number remains.
        Assert.Equal("Trip " & dTaken.ToString("MMM") & " 5, 2024 #007", clsEXIFOptions.TranslateMacro(oExif, dTaken))
        Assert.Equal("Trip #007", clsEXIFOptions.TranslateMacro(oExif, Nothing))
        ' The explanation shows a sample built from today's date and the number 001.
        Assert.Contains("SAMPLE: Trip " & Now.ToString("MMM") & " " & Now.Day & ", " & Now.Year & " #001", oExif.ExplainTitleMacro)

        oExif.TitleUseFullDate = True : oExif.TitleAddPicNumber = False
        oExif.BuildMacro("Trip")
        ' The full-date flag replaces the separate date tokens with [^FD], which is rendered
        ' through the default Date.ToString.
        Assert.Equal("Trip[^FD]", oExif.SetTitleMacro)
        Assert.Equal("Trip " & dTaken.ToString, clsEXIFOptions.TranslateMacro(oExif, dTaken))

        oExif.SetTitleMacro = "Day[^D][^N#]"
        ' A macro set by hand is translated too: [^D] gives " 5" and the unpadded [^N#] gives "
        ' #7".
        Assert.Equal("Day 5 #7", clsEXIFOptions.TranslateMacro(oExif, dTaken))
    End Sub

    <Fact>
    Public Sub WatermarkMacrosFilledFromPhotoAndSample()
        Dim oWMark As New clsWMarkOptions With {.CustomText = "(c)[^Y] [^A]"}
        Dim oInfo As New EXIF_Helper.clsExtendedInfo With {.Author = "Ann Lee", .TakenDate = New Date(2021, 7, 4)}
        ' [^Y] becomes " 2021" and [^A] becomes the author, while translating leaves CustomText
        ' unchanged.
        Assert.Equal("(c) 2021 Ann Lee", oWMark.MacroTranslation(oInfo))
        Assert.Equal("(c)[^Y] [^A]", oWMark.CustomText)

        Dim sSample As String = clsWMarkOptions.SamplePreview("(c)[^M][^Y] [^A]")
        ' SamplePreview fills the tokens from the current date and leaves no "[^" behind.
        Assert.StartsWith("(c) " & Now.ToString("MMM") & " " & Now.Year, sSample)
        Assert.DoesNotContain("[^", sSample)
    End Sub

End Class
