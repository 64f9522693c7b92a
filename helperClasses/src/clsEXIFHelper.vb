Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO

Namespace Global.EXIF_Helper

    ''' <summary>
    ''' Shared EXIF helpers: JPEG quality table, property items, dates, and rotations that turn the
    ''' pixels and keep the EXIF (orientation reset to 1).
    ''' </summary>
    Public Class clsEXIFHelper

        ' IJG standard luminance quantisation table (quality 50).
        Private Shared ReadOnly aLumaTable() As Integer = {16, 11, 10, 16, 24, 40, 51, 61, 12, 12, 14, 19, 26, 58, 60, 55,
            14, 13, 16, 24, 40, 57, 69, 56, 14, 17, 22, 29, 51, 87, 80, 62, 18, 22, 37, 56, 68, 109, 103, 77,
            24, 35, 55, 64, 81, 104, 113, 92, 49, 64, 78, 87, 103, 121, 120, 101, 72, 92, 95, 98, 112, 100, 103, 99}

        ''' <summary>
        ''' Sum of the 64 luminance coefficients an IJG encoder uses at each quality 1-100 (key) and
        ''' that quality (value).
        ''' </summary>
        Public Shared Function JpegQualityTable() As SortedDictionary(Of Integer, Integer)
            Dim cTable As New SortedDictionary(Of Integer, Integer)
            Try
                For iQuality As Integer = 1 To 100
                    ' Scale factor with integer division, for example 5000 \ 25 = 200 at quality
                    ' 25 and 200 − 150 = 50 at quality 75. At quality 50 both branches give 100,
                    ' so each coefficient stays as it is in the table.
                    Dim iScale As Integer = If(iQuality < 50, 5000 \ iQuality, 200 - iQuality * 2)
                    Dim iSum As Integer = 0
                    For Each iCoef As Integer In aLumaTable
                        ' Each scaled coefficient is rounded and clamped to 1..255. At quality 100
                        ' the scale is 0, every entry becomes (0 + 50) \ 100 = 0 and is clamped to
                        ' 1, giving a sum of 64. At quality 1 every entry hits 255, giving a sum
                        ' of 16320.
                        iSum += Math.Min(Math.Max((iCoef * iScale + 50) \ 100, 1), 255)
                    Next
                    ' If two qualities give the same sum, the later and higher quality overwrites
                    ' the earlier entry. Keys therefore fall as quality rises.
                    cTable(iSum) = iQuality
                Next
            Catch ex As Exception
            End Try
            Return cTable
        End Function

        ''' <summary>
        ''' Quality of a JPEG from the sum of its luminance table, the nearest key of cQTable; 95 when
        ''' the file has no table.
        ''' </summary>
        Friend Shared Function EstimateQuality(ByVal sPath As String, ByVal cQTable As SortedDictionary(Of Integer, Integer)) As Integer
            Try
                ' Only the first 512 KB is read. A quantisation table placed beyond that point is
                ' not found, and the result is 95.
                Dim aHead() As Byte = ReadHead(sPath)
                For Each iPos As Integer In JpegSegments(aHead)
                    ' Only DQT segments (marker FF DB) are examined; every other segment is
                    ' skipped.
                    If aHead(iPos + 1) <> &HDB Then Continue For
                    ' The big-endian segment length counts its own two bytes but not the marker.
                    ' The segment therefore ends at marker position + 2 + length, and table data
                    ' starts at position + 4.
                    Dim iEnd As Integer = iPos + 2 + aHead(iPos + 2) * 256 + aHead(iPos + 3)
                    Dim p As Integer = iPos + 4
                    Do While p < iEnd
                        ' The high nibble of the table's first byte is its precision. A value of 1
                        ' means 16-bit big-endian entries; otherwise the entries are single bytes.
                        Dim b16 As Boolean = (aHead(p) >> 4) = 1
                        Dim iSum As Integer = 0
                        For i As Integer = 0 To 63
                            iSum += If(b16, aHead(p + 1 + i * 2) * 256 + aHead(p + 2 + i * 2), aHead(p + 1 + i))
                        Next
                        ' The low nibble is the table number. Only table 0, the luminance table,
                        ' is compared with cQTable.
                        If (aHead(p) And &HF) = 0 Then
                            If IsNothing(cQTable) OrElse cQTable.Count = 0 Then cQTable = JpegQualityTable()
                            ' The key with the smallest distance to the file's sum wins. For
                            ' example, a sum of 64 maps to quality 100. On a tie, OrderBy keeps
                            ' key order, so the smaller key, which is the higher quality, is
                            ' chosen.
                            Dim iBest As Integer = cQTable.Keys.OrderBy(Function(k) Math.Abs(k - iSum)).First
                            Return cQTable(iBest)
                        End If
                        ' Moves past one table: 1 byte of precision and id, plus 64 values of 1 or
                        ' 2 bytes, giving 65 or 129 bytes.
                        p += If(b16, 129, 65)
                    Loop
                Next
                ' A file with no luminance table, or any read error caught below, is treated as
                ' quality 95.
                Return 95
            Catch ex As Exception
                Return 95
            End Try
        End Function

        ''' <summary>
        ''' The first 512 KB of a file: enough for the header segments of a JPEG.
        ''' </summary>
        Friend Shared Function ReadHead(ByVal sPath As String) As Byte()
            Using fs As New FileStream(sPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' A file shorter than 512 KB gets an array of its own length. An empty file gives
                ' an empty array.
                Dim aHead(CInt(Math.Min(fs.Length, 524288)) - 1) As Byte
                fs.Read(aHead, 0, aHead.Length)
                Return aHead
            End Using
        End Function

        ''' <summary>
        ''' Positions of the marker segments of a JPEG, up to and including the start of scan
        ''' (the last item).
        ''' </summary>
        Friend Shared Function JpegSegments(ByVal aJpeg() As Byte) As List(Of Integer)
            Dim cPos As New List(Of Integer)
            ' Scanning starts after the 2-byte SOI marker (FF D8), at the first segment.
            Dim iPos As Integer = 2
            ' The loop stops when fewer than 4 bytes remain or when the byte at the expected
            ' position is not FF. In that case the list can end without a start-of-scan entry.
            Do While iPos + 4 <= aJpeg.Length AndAlso aJpeg(iPos) = &HFF
                cPos.Add(iPos)
                ' SOS (DA) and EOI (D9) are added and then end the scan, so compressed image data
                ' is never walked.
                If aJpeg(iPos + 1) = &HDA OrElse aJpeg(iPos + 1) = &HD9 Then Exit Do
                ' Jumps over the marker and the big-endian length. For example, an APP0 at
                ' position 2 with length 16 puts the next marker at 20.
                iPos += 2 + aJpeg(iPos + 2) * 256 + aJpeg(iPos + 3)
            Loop
            Return cPos
        End Function

        ''' <summary>
        ''' Pixel size from the file header (JPEG SOF, PNG IHDR, BMP, GIF, TIFF tags) without
        ''' decoding the picture; Size.Empty when unknown.
        ''' </summary>
        Friend Shared Function HeaderSize(ByVal sPath As String, ByVal iType As Integer) As Size
            Try
                Dim a() As Byte = ReadHead(sPath)
                Select Case iType
                    Case exifBasicInfo.exImageType.JPEG
                        For Each iPos As Integer In JpegSegments(a)
                            Dim iMark As Integer = a(iPos + 1)
                            ' C0–CF are the SOF markers, except C4 (Huffman tables), C8 and CC
                            ' (arithmetic conditioning). A JPEG with no such marker in the list
                            ' falls through to Size.Empty.
                            If iMark >= &HC0 AndAlso iMark <= &HCF AndAlso iMark <> &HC4 AndAlso iMark <> &HC8 AndAlso iMark <> &HCC Then
                                ' An SOF segment holds marker (2 bytes), length (2), precision
                                ' (1), height (2) and width (2). The height is therefore read at
                                ' +5 and the width at +7, both big-endian.
                                Return New Size(a(iPos + 7) * 256 + a(iPos + 8), a(iPos + 5) * 256 + a(iPos + 6))
                            End If
                        Next
                    Case exifBasicInfo.exImageType.PNG
                        ' PNG stores IHDR width and height as 4-byte big-endian values at offsets
                        ' 16 and 20. Only the two low bytes of each are read here.
                        Return New Size((a(18) << 8) Or a(19), (a(22) << 8) Or a(23))
                    Case exifBasicInfo.exImageType.BMP
                        ' BMP stores width and height as little-endian Int32 at offsets 18 and 22.
                        ' A negative height marks a top-down bitmap, so its absolute value is
                        ' taken.
                        Return New Size(BitConverter.ToInt32(a, 18), Math.Abs(BitConverter.ToInt32(a, 22)))
                    Case exifBasicInfo.exImageType.GIF
                        ' The GIF logical screen width and height are little-endian 16-bit values
                        ' at offsets 6 and 8.
                        Return New Size(BitConverter.ToUInt16(a, 6), BitConverter.ToUInt16(a, 8))
                    Case exifBasicInfo.exImageType.TIFF
                        Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sPath)
                        ' TIFF dimensions come from its tags through ExifReader rather than from
                        ' fixed offsets. A missing tag or a failed conversion ends in the catch as
                        ' Size.Empty.
                        Return New Size(CInt(cProps(ExifTag.ImageWidth).Value), CInt(cProps(ExifTag.ImageHeight).Value))
                End Select
                Return Size.Empty
            Catch ex As Exception
                Return Size.Empty
            End Try
        End Function

        ''' <summary>
        ''' "yyyy:MM:dd HH:mm:ss" text of an EXIF date as a Date; Date.MinValue when it is not one.
        ''' </summary>
        Friend Shared Function ExifDate(ByVal oValue As Object) As Date
            Try
                Dim dDate As Date
                ' An exact parse with the invariant culture accepts only the colon-separated EXIF
                ' form. An ISO string such as "2020-01-02 10:00:00" gives Date.MinValue.
                If Date.TryParseExact(CStr(oValue).Trim, "yyyy:MM:dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, dDate) Then Return dDate
                Return Date.MinValue
            Catch ex As Exception
                Return Date.MinValue
            End Try
        End Function

        ''' <summary>
        ''' Sets one property item on a decoded bitmap: type 2 ASCII (sValue), 3 SHORT, 4 LONG.
        ''' False when the item cannot be set.
        ''' </summary>
        Public Shared Function SetPropValue(ByVal bmp As Bitmap, ByVal iId As Integer, ByVal iType As Short, ByVal oValue As Object, ByVal sValue As String) As Boolean
            Try
                ' PropertyItem has no public constructor, so an empty instance is created without
                ' one and then filled in.
                Dim oItem As PropertyItem = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PropertyItem)), PropertyItem)
                oItem.Id = iId
                oItem.Type = iType
                Select Case iType
                    Case 2
                        ' EXIF ASCII values end in a NUL byte, which is counted in Len.
                        oItem.Value = System.Text.Encoding.ASCII.GetBytes(sValue & ChrW(0))
                    Case 3
                        ' CUShort throws for values outside 0..65535. That throw, like any
                        ' unsupported type, ends as False.
                        oItem.Value = BitConverter.GetBytes(CUShort(oValue))
                    Case 4
                        oItem.Value = BitConverter.GetBytes(CUInt(oValue))
                    Case Else
                        Throw New ArgumentException("Unsupported property type (2201)")
                End Select
                oItem.Len = oItem.Value.Length
                ' Changes only the decoded bitmap in memory; the file is written only when the
                ' bitmap is saved.
                bmp.SetPropertyItem(oItem)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function FormatDateToEXIF(ByVal dDate As Date) As String
            Try
                ' The invariant culture keeps the colons and Western digits whatever the user's
                ' culture is. The result is the same form that ExifDate parses.
                Return dDate.ToString("yyyy:MM:dd HH:mm:ss", CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return ""
            End Try
        End Function

        Public Shared Function PictureDimensions(ByVal oPic As Image) As picDimensions
            Dim oDim As New picDimensions
            Try
                ' If reading the size throws, the returned object keeps whatever values New
                ' picDimensions gave it.
                oDim.Width = oPic.Width
                oDim.Height = oPic.Height
            Catch ex As Exception
            End Try
            Return oDim
        End Function

        ''' <summary>
        ''' Property item 36867 as a date; Date.MinValue when missing.
        ''' </summary>
        Public Shared Function PictureTakenDate(ByVal oPic As Image) As Date
            Try
                ' 36867 is the EXIF DateTimeOriginal tag. The ID list is checked first because
                ' GDI+ throws when asked for an item the image does not have.
                If Array.IndexOf(oPic.PropertyIdList, 36867) < 0 Then Return Date.MinValue
                ' The stored ASCII ends in NUL, which is trimmed off before the exact parse in
                ' ExifDate.
                Return ExifDate(System.Text.Encoding.ASCII.GetString(oPic.GetPropertyItem(36867).Value).TrimEnd(ChrW(0)))
            Catch ex As Exception
                Return Date.MinValue
            End Try
        End Function

        ''' <summary>
        ''' Property item 274; -1 when missing.
        ''' </summary>
        Public Shared Function Orientation(ByVal oPic As Image) As Int16
            Try
                If Array.IndexOf(oPic.PropertyIdList, 274) < 0 Then Return -1
                ' 274 is the EXIF Orientation tag, a SHORT read little-endian from the first two
                ' bytes. Valid values are 1–8, and -1 marks an absent tag.
                Return CShort(BitConverter.ToUInt16(oPic.GetPropertyItem(274).Value, 0))
            Catch ex As Exception
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Turns the pixels of sSource as its EXIF orientation asks and writes the upright photo to
        ''' sTarget with orientation 1. True when sTarget exists afterwards.
        ''' </summary>
        Public Shared Function SynchEXIF(ByVal sSource As String, ByVal sTarget As String, ByVal bOverwrite As Boolean) As Boolean
            Try
                Dim oTag As Object = ExifReader.GetExifData(sSource)(ExifTag.Orientation).Value
                ' A missing orientation value counts as 1, meaning already upright.
                Dim iOrient As Integer = If(IsNothing(oTag), 1, CInt(oTag))
                Dim eFlip As RotateFlipType
                Select Case iOrient
                    Case 2 : eFlip = RotateFlipType.RotateNoneFlipX
                    Case 3 : eFlip = RotateFlipType.Rotate180FlipNone
                    Case 4 : eFlip = RotateFlipType.RotateNoneFlipY
                    Case 5 : eFlip = RotateFlipType.Rotate90FlipX
                    ' For example, orientation 6 turns the pixels 90° clockwise, so a 4000×3000
                    ' image becomes 3000×4000.
                    Case 6 : eFlip = RotateFlipType.Rotate90FlipNone
                    Case 7 : eFlip = RotateFlipType.Rotate270FlipX
                    Case 8 : eFlip = RotateFlipType.Rotate270FlipNone
                    Case Else
                        ' Orientation 1, or any value outside 2–8, needs no turning: the file is
                        ' copied unchanged. When source and target are the same path, nothing is
                        ' copied and only the existence check remains.
                        If Not String.Equals(sSource, sTarget, StringComparison.OrdinalIgnoreCase) Then File.Copy(sSource, sTarget, bOverwrite)
                        Return File.Exists(sTarget)
                End Select
                Return RotateAndSave(sSource, sTarget, eFlip, bOverwrite)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Turns sSource by eRotation (TransformRotate90/180/270, TransformFlipHorizontal/Vertical)
        ''' and writes it to sTarget with orientation 1.
        ''' </summary>
        Public Shared Function RotateSynchANY(ByVal sSource As String, ByVal sTarget As String, ByVal eRotation As EncoderValue, ByVal bOverwrite As Boolean) As Boolean
            Try
                Dim eFlip As RotateFlipType
                Select Case eRotation
                    Case EncoderValue.TransformRotate90 : eFlip = RotateFlipType.Rotate90FlipNone
                    Case EncoderValue.TransformRotate180 : eFlip = RotateFlipType.Rotate180FlipNone
                    Case EncoderValue.TransformRotate270 : eFlip = RotateFlipType.Rotate270FlipNone
                    Case EncoderValue.TransformFlipHorizontal : eFlip = RotateFlipType.RotateNoneFlipX
                    Case EncoderValue.TransformFlipVertical : eFlip = RotateFlipType.RotateNoneFlipY
                    Case Else
                        ' Any other EncoderValue is rejected here, and the catch turns the
                        ' rejection into False.
                        Throw New ArgumentException("Invalid rotation (2231)")
                End Select
                Return RotateAndSave(sSource, sTarget, eFlip, bOverwrite)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function RotateSynchJPEG(ByVal sSource As String, ByVal sTarget As String, ByVal eRotation As EncoderValue, ByVal bOverwrite As Boolean) As Boolean
            Try
                ' Non-JPEG sources return False without touching any file.
                If exifBasicInfo.GetImageType(sSource) <> exifBasicInfo.exImageType.JPEG Then Return False
                Return RotateSynchANY(sSource, sTarget, eRotation, bOverwrite)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Decodes, turns and re-encodes the picture in its own format (JPEG at its own quality),
        ''' then puts the source EXIF back with orientation 1 and the new pixel size.
        ''' </summary>
        Private Shared Function RotateAndSave(ByVal sSource As String, ByVal sTarget As String, ByVal eFlip As RotateFlipType, ByVal bOverwrite As Boolean) As Boolean
            Dim sTmp As String = ""
            Try
                ' Without overwrite permission, an existing target is left as it is and the result
                ' is False.
                If File.Exists(sTarget) AndAlso Not bOverwrite Then Return False
                Dim iType As Integer = exifBasicInfo.GetImageType(sSource)
                ' The EXIF and the quality estimate are taken from the source before decoding.
                ' They later go back into the re-encoded file, keeping the original metadata and
                ' roughly the original compression.
                Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sSource)
                Dim iQuality As Integer = EstimateQuality(sSource, Nothing)
                Dim sSaved As String = ""
                ' GetTempFileName creates an empty file. This is why both the success path and the
                ' catch delete it.
                sTmp = Path.GetTempFileName()
                ' Decoding from an in-memory copy leaves the source file closed, so sTarget may be
                ' the same path as sSource.
                Using ms As New MemoryStream(File.ReadAllBytes(sSource))
                    Using oPic As Bitmap = CType(Image.FromStream(ms), Bitmap)
                        oPic.RotateFlip(eFlip)
                        ' Orientation is reset only when the image has the tag, since the pixels
                        ' are now upright.
                        If Array.IndexOf(oPic.PropertyIdList, 274) >= 0 Then SetPropValue(oPic, 274, 3, 1, "")
                        Select Case iType
                            Case exifBasicInfo.exImageType.JPEG
                                sSaved = helperClasses.commLib.SaveAsJPEG(oPic, sTmp, True, iQuality)
                            Case exifBasicInfo.exImageType.PNG
                                sSaved = helperClasses.commLib.SaveAsPNG(oPic, sTmp, True)
                            Case exifBasicInfo.exImageType.BMP
                                sSaved = helperClasses.commLib.SaveAsBMP(oPic, sTmp, True)
                            Case exifBasicInfo.exImageType.TIFF
                                sSaved = helperClasses.commLib.SaveAsTIFF(oPic, sTmp, True)
                            Case exifBasicInfo.exImageType.GIF
                                oPic.Save(sTmp, ImageFormat.Gif) : sSaved = sTmp
                            Case Else
                                Throw New ApplicationException("Rotation not available for this image type (2262)")
                        End Select
                        ' The save helpers return the path they wrote. Anything else means the
                        ' save failed, and the temporary file is removed in the catch.
                        If sSaved <> sTmp Then Throw New ApplicationException("Saving the rotated picture failed (2264)")
                        ' The collection gets orientation 1 only when the source had an
                        ' orientation, so a tag is never introduced.
                        If cProps.Contains(ExifTag.Orientation) Then cProps.Add(New ExifProperty With {.Tag = ExifTag.Orientation, .Type = ExifType.UShort, .Value = CUShort(1)})
                        ' Pixel dimensions are rewritten from the turned bitmap, because a 90° or
                        ' 270° turn swaps width and height.
                        If cProps.Contains(ExifTag.PixelXDimension) Then cProps(ExifTag.PixelXDimension).Value = CUInt(oPic.Width) : cProps(ExifTag.PixelXDimension).Type = ExifType.UInt
                        If cProps.Contains(ExifTag.PixelYDimension) Then cProps(ExifTag.PixelYDimension).Value = CUInt(oPic.Height) : cProps(ExifTag.PixelYDimension).Type = ExifType.UInt
                    End Using
                End Using
                ' The writer puts the source EXIF into a JPEG and copies any other format as saved.
                ExifWriter.AddExifData(sTmp, sTarget, cProps)
                ' The temporary file is removed only after the writer has produced sTarget from
                ' it.
                File.Delete(sTmp)
                Return File.Exists(sTarget)
            Catch ex As Exception
                ' Cleanup is skipped when the failure happened before the temporary file was
                ' created.
                If sTmp.Length > 0 AndAlso File.Exists(sTmp) Then File.Delete(sTmp)
                Return False
            End Try
        End Function

    End Class

End Namespace
