' Stands in for the third-party ExifUtils library: the managed TIFF/EXIF reader and writer behind
' ExifReader and ExifWriter. It reads IFD0, the Exif IFD (0x8769), its Interop IFD (0xA005), the
' GPS IFD (0x8825) and IFD1 with its thumbnail, in either byte order, and writes them back as a
' little-endian TIFF block inside a JPEG APP1 segment.
Imports System.IO
Imports System.Text

Namespace ExifUtils.Exif.IO

    Friend Class ExifSegment

        Private Const TAG_EXIF As Integer = 34665
        Private Const TAG_GPS As Integer = 34853
        Private Const TAG_INTEROP As Integer = 40965
        Private Const TAG_THUMB_OFFSET As Integer = 513
        Private Const TAG_THUMB_LENGTH As Integer = 514
        Private Shared ReadOnly aExifHead() As Byte = {&H45, &H78, &H69, &H66, 0, 0}
        ' Byte size of one unit to swap per TIFF type (rationals swap each half).
        Private Shared ReadOnly aUnit() As Integer = {1, 1, 1, 2, 4, 4, 1, 1, 2, 4, 4, 4, 8}
        ' Byte size of one value per TIFF type.
        Private Shared ReadOnly aSize() As Integer = {1, 1, 1, 2, 4, 8, 1, 1, 2, 4, 8, 4, 8}

        Friend Ifd0 As New SortedDictionary(Of Integer, ExifProperty)
        Friend ExifIfd As New SortedDictionary(Of Integer, ExifProperty)
        Friend InteropIfd As New SortedDictionary(Of Integer, ExifProperty)
        Friend GpsIfd As New SortedDictionary(Of Integer, ExifProperty)
        Friend Ifd1 As New SortedDictionary(Of Integer, ExifProperty)
        Friend aThumb() As Byte = Nothing

        Private aData() As Byte
        Private iBase As Integer
        Private bLittle As Boolean

#Region " READING "

        ''' <summary>
        ''' The EXIF of a JPEG (its APP1 segment) or of a TIFF file; an empty segment when there is
        ''' none or the format is another.
        ''' </summary>
        Friend Shared Function FromFile(ByVal sPath As String) As ExifSegment
            Using fs As New FileStream(sPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Dim aHead(3) As Byte
                If fs.Read(aHead, 0, 4) < 4 Then Return New ExifSegment
                If (aHead(0) = &H49 AndAlso aHead(1) = &H49) OrElse (aHead(0) = &H4D AndAlso aHead(1) = &H4D) Then
                    Dim aAll(CInt(fs.Length) - 1) As Byte
                    fs.Position = 0 : fs.Read(aAll, 0, aAll.Length)
                    Return FromTiff(aAll, 0)
                End If
                If aHead(0) <> &HFF OrElse aHead(1) <> &HD8 Then Return New ExifSegment
                ' Walk the segments up to the image data, reading only an Exif APP1.
                fs.Position = 2
                Dim aMark(3) As Byte
                Do While fs.Read(aMark, 0, 4) = 4 AndAlso aMark(0) = &HFF
                    If aMark(1) = &HDA OrElse aMark(1) = &HD9 Then Exit Do
                    Dim iLen As Integer = aMark(2) * 256 + aMark(3)
                    If aMark(1) = &HE1 AndAlso iLen > 8 Then
                        Dim aSeg(iLen - 3) As Byte
                        fs.Read(aSeg, 0, aSeg.Length)
                        If IsExifApp1(aSeg, 0) Then Return FromTiff(aSeg, 6)
                    Else
                        fs.Position += iLen - 2
                    End If
                Loop
            End Using
            Return New ExifSegment
        End Function

        Friend Shared Function IsExifApp1(ByVal aSeg() As Byte, ByVal iStart As Integer) As Boolean
            If aSeg.Length < iStart + 6 Then Return False
            For i As Integer = 0 To 5
                If aSeg(iStart + i) <> aExifHead(i) Then Return False
            Next
            Return True
        End Function

        ''' <summary>
        ''' Parses a TIFF block that starts at iStart of aBlock.
        ''' </summary>
        Friend Shared Function FromTiff(ByVal aBlock() As Byte, ByVal iStart As Integer) As ExifSegment
            Dim oSeg As New ExifSegment
            Try
                oSeg.aData = aBlock : oSeg.iBase = iStart
                oSeg.bLittle = (aBlock(iStart) = &H49)
                Dim iNext As Long = oSeg.ReadIfd(oSeg.U32(4), oSeg.Ifd0)
                oSeg.ReadSubIfd(oSeg.Ifd0, TAG_EXIF, oSeg.ExifIfd)
                oSeg.ReadSubIfd(oSeg.Ifd0, TAG_GPS, oSeg.GpsIfd)
                oSeg.ReadSubIfd(oSeg.ExifIfd, TAG_INTEROP, oSeg.InteropIfd)
                If iNext > 0 Then
                    oSeg.ReadIfd(iNext, oSeg.Ifd1)
                    If oSeg.Ifd1.ContainsKey(TAG_THUMB_OFFSET) AndAlso oSeg.Ifd1.ContainsKey(TAG_THUMB_LENGTH) Then
                        Dim iOff As Long = CLng(oSeg.Ifd1(TAG_THUMB_OFFSET).Value) + iStart
                        Dim iLen As Long = CLng(oSeg.Ifd1(TAG_THUMB_LENGTH).Value)
                        If iOff + iLen <= aBlock.Length Then
                            ReDim oSeg.aThumb(CInt(iLen) - 1)
                            Array.Copy(aBlock, iOff, oSeg.aThumb, 0, iLen)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' A damaged block keeps what was read before the fault.
            End Try
            oSeg.aData = Nothing
            Return oSeg
        End Function

        Private Sub ReadSubIfd(ByVal cParent As SortedDictionary(Of Integer, ExifProperty), ByVal iTag As Integer, ByVal cTarget As SortedDictionary(Of Integer, ExifProperty))
            If Not cParent.ContainsKey(iTag) Then Exit Sub
            Dim iOff As Long = CLng(cParent(iTag).Value)
            cParent.Remove(iTag)
            ReadIfd(iOff, cTarget)
        End Sub

        ''' <summary>
        ''' Reads the IFD at iOffset into cTarget and returns the offset of the next IFD.
        ''' </summary>
        Private Function ReadIfd(ByVal iOffset As Long, ByVal cTarget As SortedDictionary(Of Integer, ExifProperty)) As Long
            If iOffset < 8 OrElse iBase + iOffset + 2 > aData.Length Then Return 0
            Dim iCount As Integer = U16(iOffset)
            For i As Integer = 0 To iCount - 1
                Dim iEntry As Long = iOffset + 2 + i * 12
                If iBase + iEntry + 12 > aData.Length Then Return 0
                Dim iType As Integer = U16(iEntry + 2)
                Dim iNum As Long = U32(iEntry + 4)
                If iType < 1 OrElse iType > 12 Then Continue For
                Dim iLen As Long = iNum * aSize(iType)
                Dim iAt As Long = If(iLen <= 4, iEntry + 8, U32(iEntry + 8))
                If iLen > Integer.MaxValue OrElse iBase + iAt + iLen > aData.Length Then Continue For
                Dim aVal(CInt(iLen) - 1) As Byte
                Array.Copy(aData, iBase + iAt, aVal, 0, iLen)
                If Not bLittle Then SwapUnits(aVal, iType)
                Dim oProp As New ExifProperty With {.Tag = CType(U16(iEntry), ExifTag), .Type = CType(iType, ExifType)}
                oProp.Value = Decode(iType, aVal)
                cTarget(oProp.Tag) = oProp
            Next
            If iBase + iOffset + 2 + iCount * 12 + 4 > aData.Length Then Return 0
            Return U32(iOffset + 2 + iCount * 12)
        End Function

        Private Function U16(ByVal iAt As Long) As Integer
            Dim p As Long = iBase + iAt
            If bLittle Then Return aData(p) Or (CInt(aData(p + 1)) << 8)
            Return (CInt(aData(p)) << 8) Or aData(p + 1)
        End Function

        Private Function U32(ByVal iAt As Long) As Long
            Dim p As Long = iBase + iAt
            If bLittle Then Return aData(p) Or (CLng(aData(p + 1)) << 8) Or (CLng(aData(p + 2)) << 16) Or (CLng(aData(p + 3)) << 24)
            Return (CLng(aData(p)) << 24) Or (CLng(aData(p + 1)) << 16) Or (CLng(aData(p + 2)) << 8) Or aData(p + 3)
        End Function

        Friend Shared Sub SwapUnits(ByVal aVal() As Byte, ByVal iType As Integer)
            If iType < 1 OrElse iType > 12 Then Exit Sub
            Dim iUnit As Integer = aUnit(iType)
            If iUnit < 2 Then Exit Sub
            For i As Integer = 0 To aVal.Length - iUnit Step iUnit
                Array.Reverse(aVal, i, iUnit)
            Next
        End Sub

        ''' <summary>
        ''' True when the multi-byte values of the items read as small numbers more often in
        ''' big-endian order (high byte first) than in little-endian order.
        ''' </summary>
        Friend Shared Function IsBigEndian(ByVal aItems() As Drawing.Imaging.PropertyItem) As Boolean
            Dim iVotes As Integer = 0
            For Each oItem In aItems
                If oItem.Type < 1 OrElse oItem.Type > 12 OrElse IsNothing(oItem.Value) Then Continue For
                Dim iUnit As Integer = aUnit(oItem.Type)
                If iUnit < 2 Then Continue For
                For i As Integer = 0 To oItem.Value.Length - iUnit Step iUnit
                    If oItem.Value(i) = 0 AndAlso oItem.Value(i + iUnit - 1) <> 0 Then iVotes += 1
                    If oItem.Value(i) <> 0 AndAlso oItem.Value(i + iUnit - 1) = 0 Then iVotes -= 1
                Next
            Next
            Return iVotes > 0
        End Function

        ''' <summary>
        ''' A value from its little-endian bytes: one item, or an array when the count is above 1.
        ''' </summary>
        Friend Shared Function Decode(ByVal iType As Integer, ByVal aVal() As Byte) As Object
            Select Case iType
                Case ExifType.Ascii
                    Dim iEnd As Integer = Array.IndexOf(aVal, CByte(0))
                    If iEnd < 0 Then iEnd = aVal.Length
                    Return Encoding.UTF8.GetString(aVal, 0, iEnd)
                Case ExifType.Byte
                    If aVal.Length = 1 Then Return aVal(0)
                    Return aVal
                Case ExifType.UShort
                    Return Pack(Of UShort)(aVal, 2, Function(a, i) BitConverter.ToUInt16(a, i))
                Case ExifType.UInt
                    Return Pack(Of UInteger)(aVal, 4, Function(a, i) BitConverter.ToUInt32(a, i))
                Case ExifType.Int
                    Return Pack(Of Integer)(aVal, 4, Function(a, i) BitConverter.ToInt32(a, i))
                Case ExifType.URational
                    Return Pack(Of Rational(Of UInteger))(aVal, 8, Function(a, i) New Rational(Of UInteger)(BitConverter.ToUInt32(a, i), BitConverter.ToUInt32(a, i + 4)))
                Case ExifType.Rational
                    Return Pack(Of Rational(Of Integer))(aVal, 8, Function(a, i) New Rational(Of Integer)(BitConverter.ToInt32(a, i), BitConverter.ToInt32(a, i + 4)))
                Case Else
                    Return aVal
            End Select
        End Function

        Private Shared Function Pack(Of T)(ByVal aVal() As Byte, ByVal iSize As Integer, ByVal fRead As Func(Of Byte(), Integer, T)) As Object
            Dim aItems(aVal.Length \ iSize - 1) As T
            For i As Integer = 0 To aItems.Length - 1
                aItems(i) = fRead(aVal, i * iSize)
            Next
            If aItems.Length = 1 Then Return aItems(0)
            Return aItems
        End Function

#End Region

#Region " WRITING "

        ''' <summary>
        ''' Puts the property in the IFD that holds its tag, else in the IFD its tag belongs to.
        ''' A property whose Value is Nothing removes the tag.
        ''' </summary>
        Friend Sub SetProperty(ByVal oProp As ExifProperty)
            Dim iTag As Integer = CInt(oProp.Tag)
            Dim cHome As SortedDictionary(Of Integer, ExifProperty) = Nothing
            For Each cIfd In {Ifd0, ExifIfd, GpsIfd}
                If cIfd.ContainsKey(iTag) Then cHome = cIfd
            Next
            If IsNothing(cHome) Then
                If iTag < 32 Then
                    cHome = GpsIfd
                ElseIf iTag = 33434 OrElse iTag = 33437 OrElse (iTag >= 34850 AndAlso iTag <= 34867 AndAlso iTag <> TAG_GPS) OrElse
                       (iTag >= 36864 AndAlso iTag <= 37522) OrElse (iTag >= 40960 AndAlso iTag <= 42240) Then
                    cHome = ExifIfd
                Else
                    cHome = Ifd0
                End If
            End If
            If IsNothing(oProp.Value) Then cHome.Remove(iTag) Else cHome(iTag) = oProp
        End Sub

        ''' <summary>
        ''' The complete APP1 segment (marker, length, "Exif" header, little-endian TIFF block).
        ''' </summary>
        Friend Function ToApp1() As Byte()
            Dim bThumb As Boolean = Not IsNothing(aThumb) AndAlso Ifd1.Count > 0
            Dim e0 = EncodeIfd(Ifd0), eX = EncodeIfd(ExifIfd), eI = EncodeIfd(InteropIfd), eG = EncodeIfd(GpsIfd)
            Dim e1 = If(bThumb, EncodeIfd(Ifd1), Nothing)
            If eI.Count > 0 Then eX(TAG_INTEROP) = Entry(ExifType.UInt, 1, New Byte(3) {})
            If eX.Count > 0 Then e0(TAG_EXIF) = Entry(ExifType.UInt, 1, New Byte(3) {})
            If eG.Count > 0 Then e0(TAG_GPS) = Entry(ExifType.UInt, 1, New Byte(3) {})
            If bThumb Then
                e1(TAG_THUMB_OFFSET) = Entry(ExifType.UInt, 1, New Byte(3) {})
                e1(TAG_THUMB_LENGTH) = Entry(ExifType.UInt, 1, BitConverter.GetBytes(CUInt(aThumb.Length)))
            End If
            ' Layout: header, IFD0, Exif, Interop, GPS, IFD1, thumbnail.
            Dim iOff0 As Integer = 8
            Dim iOffX As Integer = iOff0 + Math.Max(IfdSize(e0), 6)
            Dim iOffI As Integer = iOffX + IfdSize(eX)
            Dim iOffG As Integer = iOffI + IfdSize(eI)
            Dim iOff1 As Integer = iOffG + IfdSize(eG)
            Dim iOffT As Integer = iOff1 + If(bThumb, IfdSize(e1), 0)
            If e0.ContainsKey(TAG_EXIF) Then SetLong(e0(TAG_EXIF), iOffX)
            If e0.ContainsKey(TAG_GPS) Then SetLong(e0(TAG_GPS), iOffG)
            If eX.ContainsKey(TAG_INTEROP) Then SetLong(eX(TAG_INTEROP), iOffI)
            If bThumb Then SetLong(e1(TAG_THUMB_OFFSET), iOffT)

            Using ms As New MemoryStream
                ms.Write(aExifHead, 0, 6)
                ms.Write(New Byte() {&H49, &H49, 42, 0, 8, 0, 0, 0}, 0, 8)
                WriteIfd(ms, e0, iOff0, If(bThumb, iOff1, 0))
                If eX.Count > 0 Then WriteIfd(ms, eX, iOffX, 0)
                If eI.Count > 0 Then WriteIfd(ms, eI, iOffI, 0)
                If eG.Count > 0 Then WriteIfd(ms, eG, iOffG, 0)
                If bThumb Then WriteIfd(ms, e1, iOff1, 0) : ms.Write(aThumb, 0, aThumb.Length)
                Dim aBody() As Byte = ms.ToArray()
                If aBody.Length + 2 > 65535 Then
                    If bThumb Then aThumb = Nothing : Return ToApp1()
                    Throw New InvalidDataException("EXIF data larger than one APP1 segment")
                End If
                Dim aSeg(aBody.Length + 3) As Byte
                aSeg(0) = &HFF : aSeg(1) = &HE1
                aSeg(2) = CByte((aBody.Length + 2) >> 8) : aSeg(3) = CByte((aBody.Length + 2) And &HFF)
                Array.Copy(aBody, 0, aSeg, 4, aBody.Length)
                Return aSeg
            End Using
        End Function

        ' An encoded entry: 2 bytes type, 4 bytes count, then the little-endian value bytes.
        Private Shared Function Entry(ByVal iType As Integer, ByVal iCount As Integer, ByVal aVal() As Byte) As Byte()
            Dim aEntry(aVal.Length + 5) As Byte
            BitConverter.GetBytes(CUShort(iType)).CopyTo(aEntry, 0)
            BitConverter.GetBytes(CUInt(iCount)).CopyTo(aEntry, 2)
            aVal.CopyTo(aEntry, 6)
            Return aEntry
        End Function

        Private Shared Sub SetLong(ByVal aEntry() As Byte, ByVal iValue As Integer)
            BitConverter.GetBytes(CUInt(iValue)).CopyTo(aEntry, 6)
        End Sub

        Private Shared Function EncodeIfd(ByVal cIfd As SortedDictionary(Of Integer, ExifProperty)) As SortedDictionary(Of Integer, Byte())
            Dim cOut As New SortedDictionary(Of Integer, Byte())
            For Each kv In cIfd
                If kv.Key = TAG_EXIF OrElse kv.Key = TAG_GPS OrElse kv.Key = TAG_INTEROP OrElse kv.Key = TAG_THUMB_OFFSET Then Continue For
                Dim iType As Integer
                Dim aVal() As Byte = Encode(kv.Value, iType)
                cOut(kv.Key) = Entry(iType, aVal.Length \ aSize(iType), aVal)
            Next
            Return cOut
        End Function

        Private Shared Function IfdSize(ByVal cEnc As SortedDictionary(Of Integer, Byte())) As Integer
            If cEnc.Count = 0 Then Return 0
            Dim iSize As Integer = 2 + cEnc.Count * 12 + 4
            For Each aEntry In cEnc.Values
                Dim iLen As Integer = aEntry.Length - 6
                If iLen > 4 Then iSize += iLen + (iLen And 1)
            Next
            Return iSize
        End Function

        Private Shared Sub WriteIfd(ByVal ms As MemoryStream, ByVal cEnc As SortedDictionary(Of Integer, Byte()), ByVal iOffset As Integer, ByVal iNext As Integer)
            Dim iData As Integer = iOffset + 2 + cEnc.Count * 12 + 4
            Dim cData As New List(Of Byte)
            ms.Write(BitConverter.GetBytes(CUShort(cEnc.Count)), 0, 2)
            For Each kv In cEnc
                ms.Write(BitConverter.GetBytes(CUShort(kv.Key)), 0, 2)
                ms.Write(kv.Value, 0, 6)
                Dim iLen As Integer = kv.Value.Length - 6
                If iLen > 4 Then
                    ms.Write(BitConverter.GetBytes(CUInt(iData + cData.Count)), 0, 4)
                    cData.AddRange(kv.Value.Skip(6))
                    If (iLen And 1) = 1 Then cData.Add(0)
                Else
                    Dim aInline(3) As Byte
                    Array.Copy(kv.Value, 6, aInline, 0, iLen)
                    ms.Write(aInline, 0, 4)
                End If
            Next
            ms.Write(BitConverter.GetBytes(CUInt(iNext)), 0, 4)
            ms.Write(cData.ToArray(), 0, cData.Count)
        End Sub

        ''' <summary>
        ''' Little-endian bytes of the value. The type is the property's own, else the one its tag
        ''' is known by, else the one of the .NET value.
        ''' </summary>
        Friend Shared Function Encode(ByVal oProp As ExifProperty, ByRef iType As Integer) As Byte()
            Dim oVal As Object = oProp.Value
            iType = CInt(oProp.Type)
            If iType < 1 OrElse iType > 12 Then iType = GuessType(CInt(oProp.Tag), oVal)
            Dim aItems() As Object
            If TypeOf oVal Is Array AndAlso Not TypeOf oVal Is Byte() Then
                aItems = CType(oVal, Array).Cast(Of Object).ToArray()
            Else
                aItems = {oVal}
            End If
            Dim cOut As New List(Of Byte)
            Select Case iType
                Case ExifType.Ascii
                    Dim sText As String = If(TypeOf oVal Is Date, CDate(oVal).ToString("yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), CStr(oVal))
                    cOut.AddRange(Encoding.UTF8.GetBytes(sText)) : cOut.Add(0)
                Case ExifType.UShort
                    For Each o In aItems : cOut.AddRange(BitConverter.GetBytes(CUShort(o))) : Next
                Case ExifType.UInt
                    For Each o In aItems : cOut.AddRange(BitConverter.GetBytes(CUInt(o))) : Next
                Case ExifType.Int
                    For Each o In aItems : cOut.AddRange(BitConverter.GetBytes(CInt(o))) : Next
                Case ExifType.URational, ExifType.Rational
                    For Each o In aItems
                        Dim iNum As Long, iDen As Long
                        If TypeOf o Is Rational(Of UInteger) Then
                            iNum = CType(o, Rational(Of UInteger)).Numerator : iDen = CType(o, Rational(Of UInteger)).Denominator
                        ElseIf TypeOf o Is Rational(Of Integer) Then
                            iNum = CType(o, Rational(Of Integer)).Numerator : iDen = CType(o, Rational(Of Integer)).Denominator
                        Else
                            iDen = If(CDbl(o) = Math.Floor(CDbl(o)), 1, 10000) : iNum = CLng(Math.Round(CDbl(o) * iDen))
                        End If
                        If iDen = 0 Then iNum = 0 : iDen = 1
                        cOut.AddRange(BitConverter.GetBytes(CUInt(iNum And &HFFFFFFFFL)))
                        cOut.AddRange(BitConverter.GetBytes(CUInt(iDen And &HFFFFFFFFL)))
                    Next
                Case Else
                    If TypeOf oVal Is Byte() Then
                        cOut.AddRange(CType(oVal, Byte()))
                    ElseIf TypeOf oVal Is String Then
                        cOut.AddRange(Encoding.ASCII.GetBytes(CStr(oVal)))
                    Else
                        For Each o In aItems : cOut.Add(CByte(o)) : Next
                    End If
            End Select
            Return cOut.ToArray()
        End Function

        Private Shared Function GuessType(ByVal iTag As Integer, ByVal oVal As Object) As Integer
            Dim oItem As Object = oVal
            If TypeOf oVal Is Array AndAlso Not TypeOf oVal Is Byte() AndAlso CType(oVal, Array).Length > 0 Then oItem = CType(oVal, Array).GetValue(0)
            If TypeOf oItem Is String OrElse TypeOf oItem Is Date Then Return ExifType.Ascii
            If TypeOf oItem Is Rational(Of UInteger) Then Return ExifType.URational
            If TypeOf oItem Is Rational(Of Integer) Then Return ExifType.Rational
            If TypeOf oVal Is Byte() Then Return ExifType.Raw
            Select Case iTag
                Case ExifTag.GPSAltitudeRef : Return ExifType.Byte
                Case ExifTag.GPSLatitude, ExifTag.GPSLongitude, ExifTag.GPSAltitude, ExifTag.GPSTimeStamp : Return ExifType.URational
                Case ExifTag.Orientation : Return ExifType.UShort
            End Select
            If TypeOf oItem Is Byte Then Return ExifType.Byte
            If TypeOf oItem Is UShort OrElse TypeOf oItem Is Short Then Return ExifType.UShort
            If TypeOf oItem Is Double OrElse TypeOf oItem Is Single OrElse TypeOf oItem Is Decimal Then Return ExifType.URational
            Return ExifType.UInt
        End Function

        ''' <summary>
        ''' The JPEG with this segment's APP1 in place of its own Exif APP1 (or added after SOI and
        ''' APP0); all other segments and the image data are copied unchanged.
        ''' </summary>
        Friend Function SpliceInto(ByVal aJpeg() As Byte) As Byte()
            Dim aApp1() As Byte = ToApp1()
            Using ms As New MemoryStream
                ms.Write(aJpeg, 0, 2)
                Dim iPos As Integer = 2
                Dim bWritten As Boolean = False
                Do While iPos + 4 <= aJpeg.Length AndAlso aJpeg(iPos) = &HFF
                    Dim iMark As Integer = aJpeg(iPos + 1)
                    If iMark = &HDA OrElse iMark = &HD9 Then Exit Do
                    Dim iLen As Integer = aJpeg(iPos + 2) * 256 + aJpeg(iPos + 3) + 2
                    If iMark <> &HE0 AndAlso Not bWritten Then ms.Write(aApp1, 0, aApp1.Length) : bWritten = True
                    If Not (iMark = &HE1 AndAlso IsExifApp1(aJpeg, iPos + 4)) Then ms.Write(aJpeg, iPos, iLen)
                    iPos += iLen
                Loop
                If Not bWritten Then ms.Write(aApp1, 0, aApp1.Length)
                ms.Write(aJpeg, iPos, aJpeg.Length - iPos)
                Return ms.ToArray()
            End Using
        End Function

#End Region

    End Class

End Namespace
