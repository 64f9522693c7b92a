Imports System.Drawing.Imaging
Imports System.IO
Imports ExifUtils
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO

''' <summary>Photos and scans for the program's tests.</summary>
Partial Public MustInherit Class AppTestBase

    ''' <summary>
    ''' A JPEG under the test's folder (left half red, right half blue), with the given EXIF tags
    ''' written through the ExifUtils writer.
    ''' </summary>
    Protected Function MakePhoto(sRelPath As String, iWidth As Integer, iHeight As Integer, ParamArray aProps() As ExifProperty) As String
        Dim sPath As String = Path.Combine(sWork, sRelPath)
        Directory.CreateDirectory(Path.GetDirectoryName(sPath))
        Dim sPlain As String = If(aProps.Length = 0, sPath, sPath & ".plain")
        Using bmp As New Bitmap(iWidth, iHeight)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Blue)
                g.FillRectangle(Brushes.Red, 0, 0, iWidth \ 2, iHeight)
            End Using
            Dim ep As New EncoderParameters(1)
            ep.Param(0) = New EncoderParameter(Encoder.Quality, 90L)
            bmp.Save(sPlain, ImageCodecInfo.GetImageEncoders().First(Function(c) c.MimeType = "image/jpeg"), ep)
        End Using
        If aProps.Length = 0 Then Return sPath
        Dim cProps As New ExifPropertyCollection
        For Each p In aProps : cProps.Add(p) : Next
        ExifWriter.AddExifData(sPlain, sPath, cProps)
        File.Delete(sPlain)
        Return sPath
    End Function

    ''' <summary>An EXIF tag for MakePhoto; dates as "yyyy:MM:dd HH:mm:ss".</summary>
    Protected Shared Function Tag(iTag As Integer, oValue As Object) As ExifProperty
        Return New ExifProperty With {.Tag = CType(iTag, ExifTag), .Value = oValue}
    End Function

    ''' <summary>
    ''' Goes behind the licence check as a test may (the form's own level), then scans sFolder as
    ''' typing it into the source box does, and waits for the scan to end.
    ''' </summary>
    Protected Sub ScanFolder(sFolder As String)
        fMain.iLicLevel = 1
        fMain.txSourcePath.Text = sFolder
        WaitFor(Function() fMain.lbTrvTitle.Text = "FOLDER / FILE COUNT:" AndAlso Not fMain.sbarWait.Visible)
    End Sub

End Class
