Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports ExifUtils
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports EXIF_Helper
Imports Xunit

''' <summary>
''' Small photos for the EXIF tests: a JPEG (left half red, right half blue) with the given tags
''' written through the ExifUtils writer.
''' </summary>
Friend Class ExifTestFiles
    Implements IDisposable

    ''' <summary>
    ''' The folder is unique per instance, so test classes running side by side never share files.
    ''' </summary>
    Friend ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "exiftest_" & Guid.NewGuid().ToString("N"))

    Friend Sub New()
        Directory.CreateDirectory(sDir)
    End Sub

    ''' <summary>
    ''' The plain file is always written first. With no properties it is the result; otherwise
    ''' ExifWriter copies it to sName with the tags added. So MakeJpeg("tagged.jpg", ...) leaves
    ''' both plain_tagged.jpg and tagged.jpg in sDir.
    ''' </summary>
    Friend Function MakeJpeg(sName As String, iWidth As Integer, iHeight As Integer, iQuality As Integer, ParamArray aProps() As ExifProperty) As String
        Dim sPlain As String = Path.Combine(sDir, "plain_" & sName)
        Using bmp As New Bitmap(iWidth, iHeight)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Blue)
                ' Integer division: a 64-wide image gets red in columns 0 to 31 and blue in
                ' columns 32 to 63. An odd width gives blue the extra column.
                g.FillRectangle(Brushes.Red, 0, 0, iWidth \ 2, iHeight)
            End Using
            Dim ep As New EncoderParameters(1)
            ep.Param(0) = New EncoderParameter(Encoder.Quality, CLng(iQuality))
            bmp.Save(sPlain, ImageCodecInfo.GetImageEncoders()(1), ep)
        End Using
        If aProps.Length = 0 Then Return sPlain
        Dim sPath As String = Path.Combine(sDir, sName)
        Dim cProps As New ExifPropertyCollection
        ' Properties go into the collection in argument order.
        For Each p In aProps : cProps.Add(p) : Next
        ExifWriter.AddExifData(sPlain, sPath, cProps)
        Return sPath
    End Function

    Friend Shared Function Prop(iTag As Integer, oValue As Object) As ExifProperty
        ' Casting the raw number to ExifTag lets tests name a tag by its number even where ExifTag
        ' may have no named member for it.
        Return New ExifProperty With {.Tag = CType(iTag, ExifTag), .Value = oValue}
    End Function

    Friend Shared Function Degrees(iDeg As UInteger, iMin As UInteger) As Rational(Of UInteger)()
        ' Degrees and minutes become whole rationals with seconds fixed at zero. Degrees(33, 30)
        ' is therefore 33° 30' 0", which reads back later as 33.5.
        Return {New Rational(Of UInteger)(iDeg, 1), New Rational(Of UInteger)(iMin, 1), New Rational(Of UInteger)(0, 1)}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deletion errors are swallowed so that cleanup can never fail a test.
        Try : Directory.Delete(sDir, True) : Catch : End Try
    End Sub
End Class

Public Class ExifReadWriteTests
    Implements IDisposable

    Private ReadOnly oFiles As New ExifTestFiles

    Private Function TaggedPhoto() As String
        ' One photo carries a taken date, an author, title text, orientation 6, a southern
        ' latitude of 33° 30' and a western longitude of 70° 15'.
        Return oFiles.MakeJpeg("tagged.jpg", 64, 32, 90,
            ExifTestFiles.Prop(36867, "2019:07:14 10:20:30"), ExifTestFiles.Prop(315, "Ann Author"),
            ExifTestFiles.Prop(800, "Harbour"), ExifTestFiles.Prop(274, 6),
            ExifTestFiles.Prop(1, "S"), ExifTestFiles.Prop(2, ExifTestFiles.Degrees(33, 30)),
            ExifTestFiles.Prop(3, "W"), ExifTestFiles.Prop(4, ExifTestFiles.Degrees(70, 15)))
    End Function

    <Fact>
    Public Sub ReadsBackDateAuthorTitleOrientationAndGps()
        Dim sPath As String = TaggedPhoto()
        Dim oBasic As New exifBasicInfo(sPath, True)
        Assert.Equal(New Date(2019, 7, 14, 10, 20, 30), oBasic.TakenDate)
        Assert.Equal("Ann Author", oBasic.Author)
        Assert.Equal(6, oBasic.ExifOrientation)
        ' The tag value and the physical value are reported apart: the tag says 6, yet these
        ' unrotated 64x32 pixels give a physical orientation of 1.
        Assert.Equal(1, oBasic.PhysicalOrientation)
        Assert.Equal(exifBasicInfo.exImageType.JPEG, CType(oBasic.ImageType, exifBasicInfo.exImageType))

        Dim oExt As New clsExtendedInfo(sPath, True, clsEXIFHelper.JpegQualityTable())
        Assert.Equal("Harbour", oExt.Title)
        Assert.Equal("Ann Author", oExt.Author)
        Assert.Equal(64, oExt.ImageWidth)

        ' GPS the way the main form reads it: property items of the loaded image.
        Using oImg As Image = Image.FromFile(sPath)
            ' Only the four GPS tags asked for are read, and they come from the property items of
            ' the loaded Image rather than from the file path.
            Dim cGps As ExifPropertyCollection = ExifReader.GetExifData(oImg, {ExifTag.GPSLatitudeRef, ExifTag.GPSLatitude, ExifTag.GPSLongitudeRef, ExifTag.GPSLongitude})
            Assert.Equal(4, cGps.Count)
            Assert.Equal("S", cGps(ExifTag.GPSLatitudeRef).Value)
            ' 33 + 30/60 gives 33.5 and 70 + 15/60 gives 70.25. Both values stay positive because
            ' the hemisphere lives in the separate reference tags.
            Assert.Equal(33.5D, GpsCoordinate.Parse(cGps(ExifTag.GPSLatitude).DisplayValue).Value)
            Assert.Equal(70.25D, GpsCoordinate.Parse(cGps(ExifTag.GPSLongitude).DisplayValue).Value)
        End Using
    End Sub

    <Fact>
    Public Sub WritingOneTagKeepsTheOthersAndTheSource()
        Dim sPath As String = TaggedPhoto()
        Dim sOut As String = Path.Combine(oFiles.sDir, "out.jpg")
        ' Writing a single property into a new file merges it with the tags already there instead
        ' of replacing the whole set.
        ExifWriter.AddExifData(sPath, sOut, ExifTestFiles.Prop(315, "Bob"))
        Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sOut)
        Assert.Equal("Bob", cProps(CType(315, ExifTag)).Value)
        Assert.Equal("Harbour", cProps(CType(800, ExifTag)).Value)
        Assert.Equal("2019:07:14 10:20:30", cProps(CType(36867, ExifTag)).Value)
        Assert.Equal("S", cProps(ExifTag.GPSLatitudeRef).Value)
        ' The source still carries the old author, so the writer leaves its input file untouched.
        Assert.Equal("Ann Author", ExifReader.GetExifData(sPath)(CType(315, ExifTag)).Value)
        Using oImg As Image = Image.FromFile(sOut)
            Assert.Equal(64, oImg.Width)
        End Using
    End Sub

    <Fact>
    Public Sub FileWithoutExifReadsEmpty()
        Dim sPath As String = oFiles.MakeJpeg("plain.jpg", 32, 16, 90)
        Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sPath)
        Assert.Equal(0, cProps.Count)
        ' Indexing an absent tag returns a property whose Value is Nothing instead of throwing.
        Assert.Null(cProps(CType(274, ExifTag)).Value)
        Dim oBasic As New exifBasicInfo(sPath, True)
        ' With no tags, the basic info falls back to orientation 0 and Date.MinValue. The extended
        ' info also accepts Nothing as its quality table.
        Assert.Equal(0, oBasic.ExifOrientation)
        Assert.Equal(Date.MinValue, oBasic.TakenDate)
        Assert.Equal("", New clsExtendedInfo(sPath, True, Nothing).Title)
    End Sub

    <Fact>
    Public Sub MissingFileAndUnsupportedTypeGiveEmptyResults()
        Dim sMissing As String = Path.Combine(oFiles.sDir, "missing.jpg")
        ' A missing file and a text file both report image type 0. Every reader, scrubber and sync
        ' call then gives an empty or False result rather than an exception.
        Assert.Equal(0, exifBasicInfo.GetImageType(sMissing))
        Assert.Equal(Date.MinValue, New exifBasicInfo(sMissing, True).TakenDate)
        Assert.Equal("", New clsExtendedInfo(sMissing, True, Nothing).Author)
        Assert.Equal("", EXIF_Scrubber.JPEG_ExifScrub(sMissing, Path.Combine(oFiles.sDir, "x.jpg")))
        Assert.False(clsEXIFHelper.SynchEXIF(sMissing, Path.Combine(oFiles.sDir, "y.jpg"), True))

        Dim sText As String = Path.Combine(oFiles.sDir, "note.txt")
        File.WriteAllText(sText, "not a picture")
        Assert.Equal(0, exifBasicInfo.GetImageType(sText))
        Assert.Equal(0, ExifReader.GetExifData(sText).Count)
        Assert.Equal("", EXIF_Scrubber.ScrubEXIF(sText, Path.Combine(oFiles.sDir, "z.txt"), exifBasicInfo.eSupportType.NoSupport))
    End Sub

    <Fact>
    Public Sub PhotoIndexRoundTrips()
        Dim sPath As String = TaggedPhoto()
        Dim sIndex As String = Path.Combine(oFiles.sDir, "phManPicIDX.bin")
        ' Keys are lowercased paths, so the lookup after loading must lowercase the path the same
        ' way.
        Dim cIndex As New Dictionary(Of String, exifBasicInfo) From {{sPath.ToLower, New exifBasicInfo(sPath, True)}}
        Assert.True(exifBasicInfo.SerializeBInfo(sIndex, cIndex))
        Dim cBack As Dictionary(Of String, exifBasicInfo) = exifBasicInfo.DeSerializeBInfo(sIndex)
        Assert.Equal("Ann Author", cBack(sPath.ToLower).Author)
        ' A missing index file loads as an empty dictionary.
        Assert.Empty(exifBasicInfo.DeSerializeBInfo(Path.Combine(oFiles.sDir, "none.bin")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oFiles.Dispose()
    End Sub
End Class
