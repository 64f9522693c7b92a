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

    ''' <summary>
    ''' A photo whose EXIF is big-endian (Motorola order, as many cameras write it) and holds only a
    ''' GPS position: each coordinate as three rationals, numerator and denominator in turn.
    ''' </summary>
    Protected Function MakeBigEndianGpsPhoto(sRelPath As String, sLatRef As String, aLat() As UInteger, sLonRef As String, aLon() As UInteger) As String
        Dim sPath As String = MakePhoto(sRelPath, 480, 320)
        Dim cSeg As New List(Of Byte)
        Dim Put = Sub(iVal As UInteger, iBytes As Integer)
                      For i As Integer = iBytes - 1 To 0 Step -1
                          cSeg.Add(CByte((iVal >> (8 * i)) And &HFFUI))
                      Next
                  End Sub
        ' "Exif" header, TIFF header, IFD0 at 8 with the GPS pointer, GPS IFD at 26, rationals at 80.
        cSeg.AddRange(New Byte() {&H45, &H78, &H69, &H66, 0, 0, &H4D, &H4D, 0, 42}) : Put(8, 4)
        Put(1, 2) : Put(34853, 2) : Put(4, 2) : Put(1, 4) : Put(26, 4) : Put(0, 4)
        Put(4, 2)
        Put(1, 2) : Put(2, 2) : Put(2, 4) : Put(CUInt(Asc(sLatRef)) << 24, 4)
        Put(2, 2) : Put(5, 2) : Put(3, 4) : Put(80, 4)
        Put(3, 2) : Put(2, 2) : Put(2, 4) : Put(CUInt(Asc(sLonRef)) << 24, 4)
        Put(4, 2) : Put(5, 2) : Put(3, 4) : Put(104, 4)
        Put(0, 4)
        For Each iVal In aLat.Concat(aLon) : Put(iVal, 4) : Next
        Dim aJpeg() As Byte = File.ReadAllBytes(sPath)
        Dim cOut As New List(Of Byte)({&HFF, &HD8, &HFF, &HE1})
        cOut.Add(CByte((cSeg.Count + 2) >> 8)) : cOut.Add(CByte((cSeg.Count + 2) And &HFF))
        cOut.AddRange(cSeg) : cOut.AddRange(aJpeg.Skip(2))
        File.WriteAllBytes(sPath, cOut.ToArray)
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
