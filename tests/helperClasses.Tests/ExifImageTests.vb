Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports EXIF_Helper
Imports Xunit

Public Class ExifImageTests
    Implements IDisposable

    ''' <summary>
    ''' Gives this test instance its own temp folder, which Dispose removes.
    ''' </summary>
    Private ReadOnly oFiles As New ExifTestFiles

    ''' <summary>
    ''' Loose thresholds absorb JPEG compression shifts: a decoded red such as (250,5,5) passes,
    ''' while blue (0,0,255) fails.
    ''' </summary>
    Private Shared Function IsRed(c As Color) As Boolean
        Return c.R > 180 AndAlso c.B < 80
    End Function

    <Fact>
    Public Sub ScrubRemovesExifAndKeepsPictureSize()
        Dim sPath As String = oFiles.MakeJpeg("tagged.jpg", 64, 32, 90, ExifTestFiles.Prop(315, "Ann"), ExifTestFiles.Prop(2, ExifTestFiles.Degrees(33, 30)))
        Dim sOut As String = Path.Combine(oFiles.sDir, "scrubbed.jpg")
        ' The type from GetImageType, cast to eSupportType, chooses how the file is scrubbed. The
        ' copy must read back with no EXIF properties at all but keep its 64x32 size.
        Assert.Equal(sOut, EXIF_Scrubber.ScrubEXIF(sPath, sOut, CType(exifBasicInfo.GetImageType(sPath), exifBasicInfo.eSupportType)))
        Assert.Equal(0, ExifReader.GetExifData(sOut).Count)
        Using oImg As Image = Image.FromFile(sOut)
            Assert.Equal(New Size(64, 32), oImg.Size)
        End Using
    End Sub

    <Fact>
    Public Sub RotateTurnsPixelsAndResetsOrientation()
        ' The orientation tag of 1 and the dimension tags of 64 and 32 match the pixels, so the
        ' test can see them change after rotating.
        Dim sPath As String = oFiles.MakeJpeg("wide.jpg", 64, 32, 90, ExifTestFiles.Prop(274, 1), ExifTestFiles.Prop(40962, 64UI), ExifTestFiles.Prop(40963, 32UI), ExifTestFiles.Prop(315, "Ann"))
        Dim sOut As String = Path.Combine(oFiles.sDir, "turned.jpg")
        Assert.True(clsEXIFHelper.RotateSynchANY(sPath, sOut, EncoderValue.TransformRotate90, True))
        Using oBmp As New Bitmap(sOut)
            Assert.Equal(New Size(32, 64), oBmp.Size)
            ' Turned clockwise, the red left half is now on top.
            Assert.True(IsRed(oBmp.GetPixel(16, 8)))
            ' Row 56 of the 64-high result lies in the bottom half, which comes from the blue
            ' right half.
            Assert.False(IsRed(oBmp.GetPixel(16, 56)))
        End Using
        Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sOut)
        ' After the turn the orientation tag is back to 1 and the dimension tags follow the new
        ' 32x64 size. Unrelated tags such as Artist survive.
        Assert.Equal(1, CInt(cProps(ExifTag.Orientation).Value))
        Assert.Equal(32, CInt(cProps(ExifTag.PixelXDimension).Value))
        Assert.Equal(64, CInt(cProps(ExifTag.PixelYDimension).Value))
        Assert.Equal("Ann", cProps(ExifTag.Artist).Value)
    End Sub

    <Fact>
    Public Sub SynchExifTurnsTag6PhotoUpright()
        Dim sPath As String = oFiles.MakeJpeg("tag6.jpg", 64, 32, 90, ExifTestFiles.Prop(274, 6))
        Dim sOut As String = Path.Combine(oFiles.sDir, "upright.jpg")
        Assert.True(clsEXIFHelper.SynchEXIF(sPath, sOut, True))
        Dim oBasic As New exifBasicInfo(sOut, True)
        Assert.Equal(1, oBasic.ExifOrientation)
        ' An unturned 64x32 file reports PhysicalOrientation 1 in ExifReadWriteTests. After the
        ' tag-6 photo is made upright, the tag reads 1 and the physical value reads 2.
        Assert.Equal(2, oBasic.PhysicalOrientation)
    End Sub

    <Fact>
    Public Sub QualityEstimateIsCloseToSavedQuality()
        Dim sPath As String = oFiles.MakeJpeg("q75.jpg", 32, 32, 75)
        Dim iQuality As Integer = New clsExtendedInfo(sPath, False, clsEXIFHelper.JpegQualityTable()).ImageQuality
        ' Saved at quality 75, the estimate drawn from JpegQualityTable may be off by up to 2
        ' either way.
        Assert.InRange(iQuality, 73, 77)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oFiles.Dispose()
    End Sub
End Class
