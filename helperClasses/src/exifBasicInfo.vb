Imports System.Drawing
Imports System.IO
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports System.Runtime.Serialization.Formatters.Binary

Namespace Global.EXIF_Helper

    ''' <summary>
    ''' Basic information of one photo (dates, author, orientation, image and support type) as kept in
    ''' the photo index phManPicIDX.bin. Built on background threads, so it touches no UI.
    ''' </summary>
    <Serializable()>
    Public Class exifBasicInfo

        ''' <summary>
        ''' Caches per-photo facts for the photo index and refreshes them only when needed. Each
        ''' read stamps the file's last write time and length, and CheckForUpdates reads again only
        ''' when either differs. Reads of a photo first resolve its path case-insensitively within
        ''' its folder, and the image type comes from the file's leading bytes, not its extension.
        ''' Taken date, author and orientation come from EXIF tags, and the portrait flag comes from
        ''' the header size. The whole index is saved and loaded as one binary-serialised
        ''' string-keyed dictionary.
        ''' </summary>
        Public Enum exImageType As Integer
            Unknown = 0
            JPEG = 1
            PNG = 2
            BMP = 3
            GIF = 4
            TIFF = 5
            WMF = 6
        End Enum

        Public Enum eSupportType As Integer
            NoSupport = 0
            EXIFOnly = 1
            BasicEXIF = 2
            ExtendedEXIFBMP = 3
            ExtendedEXIF = 5
        End Enum

        Private sFullPath As String = ""
        Private dFileDate As Date = Date.MinValue
        Private dTakenDate As Date = Date.MinValue
        Private sAuthor As String = ""
        Private iExifOrientation As Integer = 0
        Private iPhysicalOrientation As Integer = 1
        Private iSupportType As Integer = 0
        Private iImageType As Integer = 0
        Private dStampWrite As Date = Date.MinValue
        ''' <summary>
        ''' A length of -1 never matches a real file, so the first CheckForUpdates always reads.
        ''' </summary>
        Private lStampLength As Long = -1

        Public Sub New()
        End Sub

        ''' <summary>
        ''' With bReadNow False, only the path is stored and nothing is read until CheckForUpdates
        ''' runs.
        ''' </summary>
        Public Sub New(ByVal sPath As String, ByVal bReadNow As Boolean)
            Try
                sFullPath = If(sPath, "")
                If bReadNow Then CheckForUpdates()
            Catch ex As Exception
            End Try
        End Sub

        Public Property FullPath As String
            Get
                Return sFullPath
            End Get
            Set(value As String)
                ' Nothing becomes "", which ResolvePath treats as no file.
                sFullPath = If(value, "")
            End Set
        End Property

        Public ReadOnly Property FileDate As Date
            Get
                Return dFileDate
            End Get
        End Property

        Public ReadOnly Property TakenDate As Date
            Get
                Return dTakenDate
            End Get
        End Property

        ''' <summary>
        ''' The taken date when the photo has one, else the file date.
        ''' </summary>
        Public ReadOnly Property PhotoDate As Date
            Get
                ' A year of 1700 or earlier, including the Date.MinValue default, counts as no
                ' taken date.
                If dTakenDate.Year > 1700 Then Return dTakenDate
                Return dFileDate
            End Get
        End Property

        Public ReadOnly Property Author As String
            Get
                Return sAuthor
            End Get
        End Property

        ''' <summary>
        ''' EXIF tag 274 (1-8), 0 when the photo has none.
        ''' </summary>
        Public ReadOnly Property ExifOrientation As Integer
            Get
                Return iExifOrientation
            End Get
        End Property

        ''' <summary>
        ''' 2 when the stored picture is taller than wide (portrait), else 1.
        ''' </summary>
        Public ReadOnly Property PhysicalOrientation As Integer
            Get
                Return iPhysicalOrientation
            End Get
        End Property

        ''' <summary>
        ''' clsExifTools.EXIFSupport value of the file.
        ''' </summary>
        Public ReadOnly Property SupportType As Integer
            Get
                Return iSupportType
            End Get
        End Property

        Public ReadOnly Property ImageType As Integer
            Get
                Return iImageType
            End Get
        End Property

        ''' <summary>
        ''' Re-reads the file when it was never read or its write time or length changed. A missing
        ''' file leaves the object unchanged.
        ''' </summary>
        Public Sub CheckForUpdates()
            Try
                Dim sPath As String = ResolvePath(sFullPath)
                If sPath.Length = 0 Then Exit Sub
                Dim oFInfo As New FileInfo(sPath)
                ' Skipping needs both stamps to match, so a rewrite that keeps the write time but
                ' changes the length is still read.
                If oFInfo.LastWriteTime = dStampWrite AndAlso oFInfo.Length = lStampLength Then Exit Sub
                ReadInfo(sPath, oFInfo)
            Catch ex As Exception
            End Try
        End Sub

        Private Sub ReadInfo(ByVal sPath As String, ByVal oFInfo As FileInfo)
            Try
                ' The stamps are set before anything else. If a later step throws, the file still
                ' counts as read and is skipped until its time or length changes.
                dStampWrite = oFInfo.LastWriteTime
                lStampLength = oFInfo.Length
                ' The earlier of creation and write time is taken, so a copy whose creation time
                ' is newer still gets the older write time.
                dFileDate = If(oFInfo.CreationTime < oFInfo.LastWriteTime, oFInfo.CreationTime, oFInfo.LastWriteTime)
                iImageType = GetImageType(sPath)
                ' Types 1 to 5 (JPEG to TIFF) get the ImageMagick level; WMF and unknown files get
                ' NotSupported.
                iSupportType = If(iImageType >= exImageType.JPEG AndAlso iImageType <= exImageType.TIFF, clsExifTools.EXIFSupport.ImageMagick, clsExifTools.EXIFSupport.NotSupported)
                Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sPath)
                dTakenDate = clsEXIFHelper.ExifDate(cProps(ExifTag.DateTimeOriginal).Value)
                ' A missing Artist value gives "" instead of Nothing.
                sAuthor = If(cProps(ExifTag.Artist).Value, "").ToString
                ' No orientation value gives 0, which lies outside the EXIF range of 1 to 8.
                iExifOrientation = If(IsNothing(cProps(ExifTag.Orientation).Value), 0, CInt(cProps(ExifTag.Orientation).Value))
                Dim oSize As Size = clsEXIFHelper.HeaderSize(sPath, iImageType)
                ' Equal sides or a zero size count as landscape, 1.
                iPhysicalOrientation = If(oSize.Height > oSize.Width, 2, 1)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' The path itself when the file exists, else the same name found case-insensitively in its
        ''' folder (the index keeps lower-cased paths), else "".
        ''' </summary>
        Friend Shared Function ResolvePath(ByVal sPath As String) As String
            Try
                If String.IsNullOrEmpty(sPath) Then Return ""
                If File.Exists(sPath) Then Return sPath
                Dim sDir As String = Path.GetDirectoryName(sPath)
                If Not Directory.Exists(sDir) Then Return ""
                ' Only the folder's direct entries are scanned, so resolving a wrong-case path
                ' costs one directory listing per call.
                For Each sFile As String In Directory.GetFiles(sDir)
                    ' GetFiles prefixes each name with sDir as passed, so the two full paths can
                    ' differ only in the case of the file name.
                    If String.Equals(sFile, sPath, StringComparison.OrdinalIgnoreCase) Then Return sFile
                Next
                Return ""
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Image type from the file's first bytes: 1 JPEG, 2 PNG, 3 BMP, 4 GIF, 5 TIFF, 6 WMF, 0 other
        ''' or missing.
        ''' </summary>
        Public Shared Function GetImageType(ByVal sPath As String) As Integer
            Try
                ' Twelve bytes are read, but at most the first four are tested; fewer than four
                ' bytes means Unknown.
                Dim aHead(11) As Byte
                Dim sFile As String = ResolvePath(sPath)
                If sFile.Length = 0 Then Return exImageType.Unknown
                ' FileShare.ReadWrite lets the check open a file that another process still has
                ' open for writing.
                Using fs As New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                    If fs.Read(aHead, 0, aHead.Length) < 4 Then Return exImageType.Unknown
                End Using
                ' The tests run in this order and the first match wins; a file matching none is
                ' Unknown.
                If aHead(0) = &HFF AndAlso aHead(1) = &HD8 Then Return exImageType.JPEG
                If aHead(0) = &H89 AndAlso aHead(1) = &H50 AndAlso aHead(2) = &H4E AndAlso aHead(3) = &H47 Then Return exImageType.PNG
                If aHead(0) = &H42 AndAlso aHead(1) = &H4D Then Return exImageType.BMP
                If aHead(0) = &H47 AndAlso aHead(1) = &H49 AndAlso aHead(2) = &H46 Then Return exImageType.GIF
                If (aHead(0) = &H49 AndAlso aHead(1) = &H49 AndAlso aHead(2) = 42 AndAlso aHead(3) = 0) OrElse
                   (aHead(0) = &H4D AndAlso aHead(1) = &H4D AndAlso aHead(2) = 0 AndAlso aHead(3) = 42) Then Return exImageType.TIFF
                If (aHead(0) = &HD7 AndAlso aHead(1) = &HCD AndAlso aHead(2) = &HC6 AndAlso aHead(3) = &H9A) OrElse
                   (aHead(0) = 1 AndAlso aHead(1) = 0 AndAlso aHead(2) = 9 AndAlso aHead(3) = 0) Then Return exImageType.WMF
                Return exImageType.Unknown
            Catch ex As Exception
                Return exImageType.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Writes the whole index, replacing any file at sPath; a failure returns False rather than
        ''' throwing.
        ''' </summary>
        Public Shared Function SerializeBInfo(ByVal sPath As String, ByVal cIndex As Dictionary(Of String, exifBasicInfo)) As Boolean
            Try
                Using fs As New FileStream(sPath, FileMode.Create, FileAccess.Write)
                    Dim bf As New BinaryFormatter
                    bf.Serialize(fs, cIndex)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The stored index, or a new empty one when the path is empty or missing. A damaged file
        ''' throws to the caller.
        ''' </summary>
        Public Shared Function DeSerializeBInfo(ByVal sPath As String) As Dictionary(Of String, exifBasicInfo)
            Try
                If String.IsNullOrEmpty(sPath) OrElse Not File.Exists(sPath) Then Return New Dictionary(Of String, exifBasicInfo)
                Using fs As New FileStream(sPath, FileMode.Open, FileAccess.Read)
                    Dim bf As New BinaryFormatter
                    ' The stream must hold a Dictionary(Of String, exifBasicInfo); anything else
                    ' fails the cast and is reported like a damaged file.
                    Return CType(bf.Deserialize(fs), Dictionary(Of String, exifBasicInfo))
                End Using
            Catch ex As Exception
                ' The caller gets the original message with code 2101 appended.
                Throw New ApplicationException(ex.Message & " - while loading the photo index (2101)")
            End Try
        End Function

    End Class

End Namespace
