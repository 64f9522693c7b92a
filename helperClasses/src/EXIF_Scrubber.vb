Imports System.Drawing
Imports System.IO

Namespace Global.EXIF_Helper

    ''' <summary>
    ''' Writes copies of photos without their metadata; the picture itself is kept.
    ''' </summary>
    Public Class EXIF_Scrubber

        ''' <summary>
        ''' Copies the JPEG sSource to sTarget without its APP1 (EXIF, XMP), APP13 (IPTC) and comment
        ''' segments; APP0 and APP2 (colour profile) stay. Returns sTarget, or "" on failure.
        ''' </summary>
        Public Shared Function JPEG_ExifScrub(ByVal sSource As String, ByVal sTarget As String) As String
            Try
                Dim aJpeg() As Byte = File.ReadAllBytes(sSource)
                If aJpeg.Length < 4 OrElse aJpeg(0) <> &HFF OrElse aJpeg(1) <> &HD8 Then Throw New ApplicationException("Not a JPEG file (2301)")
                Dim cSegs As List(Of Integer) = clsEXIFHelper.JpegSegments(aJpeg)
                If cSegs.Count = 0 OrElse aJpeg(cSegs(cSegs.Count - 1) + 1) <> &HDA Then Throw New ApplicationException("Invalid JPEG structure (2303)")
                Using ms As New MemoryStream
                    ms.Write(aJpeg, 0, 2)
                    For i As Integer = 0 To cSegs.Count - 2
                        Dim iMark As Integer = aJpeg(cSegs(i) + 1)
                        If iMark = &HE1 OrElse iMark = &HED OrElse iMark = &HFE Then Continue For
                        ms.Write(aJpeg, cSegs(i), cSegs(i + 1) - cSegs(i))
                    Next
                    ms.Write(aJpeg, cSegs(cSegs.Count - 1), aJpeg.Length - cSegs(cSegs.Count - 1))
                    File.WriteAllBytes(sTarget, ms.ToArray())
                End Using
                Return sTarget
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' JPEG through JPEG_ExifScrub; PNG, BMP and TIFF decoded and saved again without their
        ''' property items. Returns sTarget, or "" for other types and on failure.
        ''' </summary>
        Public Shared Function ScrubEXIF(ByVal sSource As String, ByVal sTarget As String, ByVal eType As exifBasicInfo.eSupportType) As String
            Try
                Select Case CInt(eType)
                    Case exifBasicInfo.exImageType.JPEG
                        Return JPEG_ExifScrub(sSource, sTarget)
                    Case exifBasicInfo.exImageType.PNG, exifBasicInfo.exImageType.BMP, exifBasicInfo.exImageType.TIFF
                        Using ms As New MemoryStream(File.ReadAllBytes(sSource))
                            Using oPic As Image = Image.FromStream(ms)
                                Using oClean As New Bitmap(oPic)
                                    Select Case CInt(eType)
                                        Case exifBasicInfo.exImageType.PNG
                                            Return helperClasses.commLib.SaveAsPNG(oClean, sTarget, True)
                                        Case exifBasicInfo.exImageType.BMP
                                            Return helperClasses.commLib.SaveAsBMP(oClean, sTarget, True)
                                        Case Else
                                            Return helperClasses.commLib.SaveAsTIFF(oClean, sTarget, True)
                                    End Select
                                End Using
                            End Using
                        End Using
                    Case Else
                        Return ""
                End Select
            Catch ex As Exception
                Return ""
            End Try
        End Function

    End Class

End Namespace
