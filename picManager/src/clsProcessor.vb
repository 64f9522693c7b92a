Imports photoBranding
''' <summary>
''' Runs a batch of photos one at a time, pulling each item from the NextPhoto callback and passing
''' it through steps that each write a new temporary file: EXIF rewrite, resize, rotation, watermark
''' and, when sharing, EXIF or GPS removal. Each step takes a path and returns a path. The resize,
''' rotate and watermark steps return their input unchanged when they do nothing or fail, so the
''' chain can always continue. Result codes and messages go into oCurrentInfo, which the helper
''' steps share with the loops, and temp files with the sTmpBase prefix are deleted after each
''' photo.
''' </summary>
Public Class clsProcessor
''' <summary>
''' Receives the ProcessingFlag of the item that ended the loop, or 5 when the run itself threw.
''' </summary>
Public Delegate Sub _Finished(ByVal iResult As Integer)
''' <summary>
''' Receives the item just processed (an empty one on the first call) and returns the next item;
''' handing back one whose ProcessingFlag is 2 or 3 ends the loop.
''' </summary>
Public Delegate Function _UpdateGetNext(ByVal oLastResult As helperClasses.clsProcessFile) As helperClasses.clsProcessFile
Private NextPhoto As _UpdateGetNext
Private FinishProcess As _Finished
''' <summary>
''' Read once from EXIF_Helper and handed to clsExtendedInfo each time an ImageQuality value is read
''' for watermarking.
''' </summary>
Private cJQualityTable As System.Collections.Generic.SortedDictionary(Of Integer, Integer) = EXIF_Helper.clsEXIFHelper.JpegQualityTable
Private oOpt As helperClasses.clsConfigOptions
''' <summary>
''' Creates a default options object on the first read when none has been set, so reads never yield
''' Nothing; setting Nothing makes the next read create a fresh default.
''' </summary>
Public Property ProcessingOptions() As helperClasses.clsConfigOptions
    Get
        If IsNothing(oOpt) = True Then
            oOpt = New helperClasses.clsConfigOptions
        End If

        Return oOpt
    End Get
    Set(value As helperClasses.clsConfigOptions)
        oOpt = value
    End Set
End Property

''' <summary>
''' Destination paths that must not be written while ForceOverwrite is off; ProcessPhotos looks them
''' up with the lowercased destination, so only lowercase entries can match.
''' </summary>
Private cDeletes As List(Of String)
''' <summary>
''' File name prefix for the temporary files the steps create; the loops delete every temp-folder
''' file starting with it after each photo.
''' </summary>
Private sTmpBase As String
''' <summary>
''' Item being processed; ResizePhoto, RotatePhoto, WatermarkPhoto and KeepEXIF append result codes
''' and messages to it, so they rely on a loop having set it.
''' </summary>
Private oCurrentInfo As helperClasses.clsProcessFile
''' <summary>
''' Sorting run: each photo has its EXIF rewritten into a temp copy and gets a date-based target
''' path unless it is processed in place. It is then resized, rotated and watermarked as the options
''' ask, and the final temp file is copied to its destination.
''' </summary>
Public Sub ProcessPhotos()

    Try

        ' Asking with an empty item returns the first photo; the same callback later receives each
        ' finished item and returns the next.
        oCurrentInfo = NextPhoto.Invoke(New helperClasses.clsProcessFile)
        Dim sCurSource As String = ""
        Dim bSkipResize As Boolean = False
        ' Flags 2 and 3 both stop the loop; any other flag means the item is to be processed.
        Do Until (oCurrentInfo.ProcessingFlag = 2 Or oCurrentInfo.ProcessingFlag = 3)
            Try
                bSkipResize = False
                ' sCurSource always names the newest version of the photo; each step below
                ' replaces it with the path it returns.
                sCurSource = oCurrentInfo.EXIF_BasicInfo.FullPath
                Dim cRProps As ExifUtils.Exif.ExifPropertyCollection = ExifUtils.Exif.IO.ExifReader.GetExifData(sCurSource)
                ' SaveEXIFInfo always returns a temp copy, so from here on the original file is
                ' only read, never edited.
                sCurSource = SaveEXIFInfo(sCurSource, cRProps)
                Dim sDestName As String
                If (ProcessingOptions.ProcessInPlace = False) Then
                    ' Read again from the rewritten copy, so a date changed by SaveEXIFInfo
                    ' decides the target folder.
                    cRProps = ExifUtils.Exif.IO.ExifReader.GetExifData(sCurSource)
                    If Not cRProps.Contains(CType(36867, ExifUtils.Exif.ExifTag)) Then
                        ' Without the date tag 36867 the path falls back to the item's
                        ' SourceFileDate.
                        oCurrentInfo.SetTargetPath(oCurrentInfo.SourceFileDate, ProcessingOptions.TargetFolder)

                    Else
                        oCurrentInfo.SetTargetPath(DateFromExifProp(cRProps(CType(36867, ExifUtils.Exif.ExifTag))), ProcessingOptions.TargetFolder)
                    End If

                    sDestName = oCurrentInfo.TargetPath

                    ' With ForceOverwrite on, neither check runs, and an existing destination is
                    ' deleted before the copy below.
                    If (ProcessingOptions.ForceOverwrite = False) Then
                        If (IO.File.Exists(sDestName) = True) Then
                            oCurrentInfo.ProcessingResults.Add(4)
                            oCurrentInfo.ProcessingMessages.Add("File with the same name already exists.")
                            bSkipResize = True
                        ElseIf (cDeletes.Contains(sDestName.ToLower) = True) Then
                            ' A destination in the deletion list is refused even when no file
                            ' currently exists there.
                            oCurrentInfo.ProcessingResults.Add(6)
                            oCurrentInfo.ProcessingMessages.Add("File with the same name had been previously marked for deletion with Photo Manager.")
                            bSkipResize = True
                        End If
                    End If
                Else
                    ' In place, the destination is the original file itself, which the copy at the
                    ' end replaces.
                    sDestName = oCurrentInfo.EXIF_BasicInfo.FullPath
                End If

                ' A skipped item keeps only its code 4 or 6 and gets no code 1; its temp copy is
                ' removed by the cleanup below.
                If bSkipResize = False Then
                    If (ProcessingOptions.ReduceImageSize = True) Then
                        ' ResizePhoto returns the same path when no resize is needed or it fails,
                        ' so the following steps work either way.
                        sCurSource = ResizePhoto(sCurSource)
                    End If

                    ' Re-read from the current file because resizing may have produced a new one;
                    ' rotation reads the orientation tag 274 from this collection.
                    cRProps = ExifUtils.Exif.IO.ExifReader.GetExifData(sCurSource)
                    Dim iImageType As Integer = EXIF_Helper.exifBasicInfo.GetImageType(sCurSource)
                    If (iImageType = EXIF_Helper.exifBasicInfo.exImageType.JPEG) Then
                        If (ProcessingOptions.FixRotation) Then
                            If (IsNothing(cRProps(274).Value) = False) Then
                                ' Orientation 3 turns the image 180 degrees, 6 turns it 90 and 8
                                ' turns it 270; any other value leaves the file as it is.
                                Select Case CType(cRProps(274).Value, Short)
                                    Case 3
                                        sCurSource = RotatePhoto(Imaging.EncoderValue.TransformRotate180, sCurSource, cRProps)
                                    Case 6
                                        sCurSource = RotatePhoto(Imaging.EncoderValue.TransformRotate90, sCurSource, cRProps)
                                    Case 8
                                        sCurSource = RotatePhoto(Imaging.EncoderValue.TransformRotate270, sCurSource, cRProps)
                                End Select
                            End If
                        End If
                    End If
                    ' Runs after rotation, so the stamp lands on the already turned pixels; the
                    ' quality argument comes from the original file, though WatermarkPhoto
                    ' replaces it for JPEG input.
                    If (ProcessingOptions.WatermarkOptions.WatermarkImage = True) Then
                        Dim oExtInfo As New EXIF_Helper.clsExtendedInfo(oCurrentInfo.EXIF_BasicInfo.FullPath, True, cJQualityTable)
                        sCurSource = WatermarkPhoto(sCurSource, oExtInfo.ImageQuality)
                    End If

                    Dim sNewFolder As String = IO.Path.GetDirectoryName(sDestName)
                    ' The date-based path may name a folder that does not exist yet.
                    If (IO.Directory.Exists(sNewFolder) = False) Then IO.Directory.CreateDirectory(sNewFolder)
                    ' File.Copy without overwrite throws when the destination exists, hence the
                    ' delete; in place, this removes the original just before its processed copy
                    ' takes its place.
                    If (ProcessingOptions.ForceOverwrite = True) Or (ProcessingOptions.ProcessInPlace = True) Then
                        If (IO.File.Exists(sDestName) = True) Then IO.File.Delete(sDestName)
                    End If
                    IO.File.Copy(sCurSource, sDestName)
                    System.Threading.Thread.Sleep(100)
                    ' Code 1 is added only after the copy succeeds; a throw anywhere above adds
                    ' code 5 in the handler instead, and the loop moves on to the next photo.
                    oCurrentInfo.ProcessingResults.Add(1)
                End If

            Catch sort_exception As Exception
                oCurrentInfo.ProcessingResults.Add(5)
                oCurrentInfo.ProcessingMessages.Add(sort_exception.Message)
            End Try

            ' The finished item is handed back before cleanup, and the returned item drives the
            ' loop condition.
            oCurrentInfo = NextPhoto.Invoke(oCurrentInfo)
            ' Every temp file made for this photo shares the sTmpBase prefix; files that cannot be
            ' deleted are silently left behind.
            Dim sFiles() As String = IO.Directory.GetFiles(IO.Path.GetTempPath(), sTmpBase & "*")
            For Each sTmpFile As String In sFiles
                Try
                    IO.File.Delete(sTmpFile)
                Catch Cleanup_Fail As Exception
                End Try
            Next


        Loop

        ' Reports the flag that ended the loop; an exception outside the per-photo handler, such
        ' as from the callback or from listing the temp folder, reports 5 instead.
        FinishProcess.Invoke(oCurrentInfo.ProcessingFlag)
    Catch main_exception As Exception
        FinishProcess.Invoke(5)
    End Try

End Sub
''' <summary>
''' Sharing run: copies each photo under its own file name into Sharing.TargetFolder, with resizing,
''' rotation, an optional watermark and EXIF or GPS removal. It has no EXIF rewrite, date-based path
''' or deletion-list check, unlike ProcessPhotos.
''' </summary>
Public Sub ProcessShareSet()

    Try

        oCurrentInfo = NextPhoto.Invoke(New helperClasses.clsProcessFile)

        Dim bSkipResize As Boolean = False
        Do Until (oCurrentInfo.ProcessingFlag = 2 Or oCurrentInfo.ProcessingFlag = 3)
            Try
                bSkipResize = False
                Dim sTargetName As String = IO.Path.Combine(ProcessingOptions.Sharing.TargetFolder, IO.Path.GetFileName(oCurrentInfo.EXIF_BasicInfo.FullPath))
                ' An existing target is skipped with code 4 only when neither ForceOverwrite nor
                ' ProcessInPlace is set; TargetPath is still filled in, so the caller sees which
                ' file clashed.
                If ((IO.File.Exists(sTargetName) = True) AndAlso (ProcessingOptions.ForceOverwrite = False) AndAlso (ProcessingOptions.ProcessInPlace = False)) Then
                    oCurrentInfo.ProcessingResults.Add(4)
                    oCurrentInfo.ProcessingMessages.Add("File with the same name already exists.")
                    oCurrentInfo.TargetPath = sTargetName
                    bSkipResize = True
                End If

                If bSkipResize = False Then

                    ' Starts from the original file; if no step below applies, the original itself
                    ' is what gets copied.
                    Dim sCurSource As String = oCurrentInfo.EXIF_BasicInfo.FullPath
                    Dim cRProps As ExifUtils.Exif.ExifPropertyCollection = ExifUtils.Exif.IO.ExifReader.GetExifData(sCurSource)

                    If ProcessingOptions.ReduceImageSize = True Then sCurSource = ResizePhoto(sCurSource)

                    ' This collection, read after resizing but before rotation and watermarking,
                    ' is the one WipeGPS uses further down.
                    cRProps = ExifUtils.Exif.IO.ExifReader.GetExifData(sCurSource)
                    Dim iImageType As Integer = EXIF_Helper.exifBasicInfo.GetImageType(sCurSource)
                    If iImageType = EXIF_Helper.exifBasicInfo.exImageType.JPEG Then
                        If (ProcessingOptions.FixRotation) Then
                            If (IsNothing(cRProps(274).Value) = False) Then
                                Select Case CType(cRProps(274).Value, Short)
                                    Case 3
                                        sCurSource = RotatePhoto(Imaging.EncoderValue.TransformRotate180, sCurSource, cRProps)
                                    Case 6
                                        sCurSource = RotatePhoto(Imaging.EncoderValue.TransformRotate90, sCurSource, cRProps)
                                    Case 8
                                        sCurSource = RotatePhoto(Imaging.EncoderValue.TransformRotate270, sCurSource, cRProps)
                                End Select
                            End If
                        End If
                    End If
                    ' Switched by Sharing.Watermark rather than WatermarkOptions.WatermarkImage,
                    ' while WatermarkPhoto still takes its stamp settings from WatermarkOptions.
                    If (ProcessingOptions.Sharing.Watermark = True) Then
                        Dim oExtInfo As New EXIF_Helper.clsExtendedInfo(oCurrentInfo.EXIF_BasicInfo.FullPath, True, cJQualityTable)
                        sCurSource = WatermarkPhoto(sCurSource, oExtInfo.ImageQuality)
                    End If

                    ' Removing all EXIF takes precedence, and GPS wiping is only considered when
                    ' it is off. A failed removal adds a message and leaves sCurSource as it was,
                    ' so the photo is still shared.
                    If (ProcessingOptions.EXIFOptions.RemoveAllEXIF = True) Then
                        Try
                            sCurSource = ExifRemoveAll(sCurSource)
                            oCurrentInfo.ProcessingMessages.Add("EXIF Record Removed")
                        Catch eEXIFFail As Exception
                            oCurrentInfo.ProcessingMessages.Add("EXIF Data Removal Error: " & eEXIFFail.Message)
                        End Try
                    Else
                        If (ProcessingOptions.EXIFOptions.RemoveGPSData = True) Then
                            sCurSource = WipeGPS(sCurSource, cRProps)
                            oCurrentInfo.ProcessingMessages.Add("GPS Data Removed")
                        End If
                    End If
                    ' Without this delete, File.Copy would throw for an existing target and the
                    ' item would get code 5.
                    If (ProcessingOptions.ForceOverwrite = True) Or (ProcessingOptions.ProcessInPlace = True) Then
                        If (IO.File.Exists(sTargetName) = True) Then IO.File.Delete(sTargetName)
                    End If

                    IO.File.Copy(sCurSource, sTargetName)
                    oCurrentInfo.TargetPath = sTargetName
                    System.Threading.Thread.Sleep(100)
                    oCurrentInfo.ProcessingResults.Add(1)
                End If

            Catch sort_exception As Exception
                oCurrentInfo.ProcessingResults.Add(5)
                oCurrentInfo.ProcessingMessages.Add(sort_exception.Message)
            End Try

            oCurrentInfo = NextPhoto.Invoke(oCurrentInfo)

            ' Unlike ProcessPhotos, a failure to list the temp folder is swallowed here, so it
            ' cannot end the run.
            Try
                Dim sFiles() As String = IO.Directory.GetFiles(IO.Path.GetTempPath(), sTmpBase & "*.*")
                For Each sTmpFile As String In sFiles
                    Try
                        IO.File.Delete(sTmpFile)
                    Catch Cleanup_Fail As Exception
                    End Try
                Next
            Catch eCleanupFail As Exception
            End Try

        Loop

        FinishProcess.Invoke(oCurrentInfo.ProcessingFlag)
    Catch main_exception As Exception
        FinishProcess.Invoke(5)
    End Try

End Sub
''' <summary>
''' Writes a scrubbed copy of a JPEG to a new temp file and returns its path. Any other image type
''' throws ArgumentException, which ProcessShareSet records as a message.
''' </summary>
Public Function ExifRemoveAll(ByVal sSource As String) As String
    Try
        If EXIF_Helper.exifBasicInfo.GetImageType(sSource) = EXIF_Helper.exifBasicInfo.exImageType.JPEG Then
            Dim sFinals As String = helperClasses.commLib.NextFileName(IO.Path.GetTempPath, sTmpBase, IO.Path.GetExtension(sSource), 0).Replace("\\", "\")

            Dim sRes As String = EXIF_Helper.EXIF_Scrubber.JPEG_ExifScrub(sSource, sFinals)

            ' The scrubber's return value must name the requested output file, compared without
            ' regard to case; anything else counts as failure.
            If sRes.ToLower <> sFinals.ToLower Then
                Throw New ApplicationException(" EXIF Removal Failure 260.")
            End If
            Return sFinals
        Else
            Throw New ArgumentException(" EXIF Removal Not Supported")
        End If
    Catch ex As Exception
        Throw ex
    End Try
End Function

''' <summary>
''' Turns the image by iRotation into a new temp file and returns its path with code 2. When a check
''' or the helper fails, it returns sSource with code 3 and a message; for an unsupported type it
''' returns sSource with a message only.
''' </summary>
Public Function RotatePhoto(ByVal iRotation As System.Drawing.Imaging.EncoderValue, ByVal sSource As String, ByVal cRProps As ExifUtils.Exif.ExifPropertyCollection) As String

    Dim sourceStream As IO.FileStream = Nothing
    Dim CImg As System.Drawing.Bitmap = Nothing
    Try
        Dim sTmp As String = ""

        Dim bHasImageOrientation As Boolean = (IsNothing(cRProps(274).Value) = False)
        ' This throw lands in the handler below, so a missing orientation tag gives code 3 and
        ' leaves the file as it was.
        If bHasImageOrientation = False Then Throw New ApplicationException("Orientation Flag Missing (41)")

        If ((sSource.Length = 0) OrElse (IO.File.Exists(sSource) = False)) Then Throw New ApplicationException("Photo Rotate - Failure (Invalid Source File - 148)")
        ' A temp-folder path built with the sTmpBase prefix and the source extension, so the
        ' loop's cleanup removes it later; doubled backslashes are collapsed to one.
        Dim tmpPath As String = helperClasses.commLib.NextFileName(IO.Path.GetTempPath, sTmpBase, IO.Path.GetExtension(sSource), 0).Replace("\\", "\")

        Dim iImageType As Integer = EXIF_Helper.exifBasicInfo.GetImageType(sSource)
        ' The encoder is picked by its position in the list that GetImageEncoders returns.
        Dim cCodecs() As System.Drawing.Imaging.ImageCodecInfo = Imaging.ImageCodecInfo.GetImageEncoders()
        Dim cInfo As System.Drawing.Imaging.ImageCodecInfo
        Select Case iImageType
            Case EXIF_Helper.exifBasicInfo.exImageType.TIFF
                cInfo = cCodecs(3)
            Case EXIF_Helper.exifBasicInfo.exImageType.PNG
                cInfo = cCodecs(4)
            Case EXIF_Helper.exifBasicInfo.exImageType.JPEG
                cInfo = cCodecs(1)
            Case EXIF_Helper.exifBasicInfo.exImageType.GIF
                cInfo = cCodecs(2)
            Case EXIF_Helper.exifBasicInfo.exImageType.BMP
                cInfo = cCodecs(0)
            Case Else
                oCurrentInfo.ProcessingMessages.Add("Rotate not available for this image type (115)")
                Return sSource
        End Select

        ' Opened read-only, so this step never changes the source file.
        sourceStream = IO.File.Open(sSource, IO.FileMode.Open, IO.FileAccess.Read)
        CImg = CType(Drawing.Bitmap.FromStream(sourceStream, False, False), Drawing.Bitmap)

        If tmpPath.Length = 0 Then Throw New ApplicationException("Invalid target path (60)")
        If (IO.File.Exists(tmpPath)) Then IO.File.Delete(tmpPath)

        If Not IsNothing(cRProps(274).Value) Then
            If Not EXIF_Helper.clsEXIFHelper.SetPropValue(CImg, 274, CShort(3), 1, "") Then
                oCurrentInfo.ProcessingMessages.Add("Setting EXIF Image Orientation failed (90)")
                oCurrentInfo.ProcessingResults.Add(3)
            End If
        End If

        If Not IsNothing(cRProps(40962).Value) Then
            If Not EXIF_Helper.clsEXIFHelper.SetPropValue(CImg, 40962, CShort(3), CImg.Width, "") Then
                oCurrentInfo.ProcessingMessages.Add("Setting EXIF Image Width failed (94)")
                oCurrentInfo.ProcessingResults.Add(3)
            End If
        End If
        If Not IsNothing(cRProps(40963).Value) Then
            If Not EXIF_Helper.clsEXIFHelper.SetPropValue(CImg, 40963, CShort(3), CImg.Width, "") Then
                oCurrentInfo.ProcessingMessages.Add("Setting EXIF Image Height failed (99)")
                oCurrentInfo.ProcessingResults.Add(3)
            End If
        End If
        ' The bitmap and the stream are released before the helper opens sSource, so this method
        ' no longer holds the file open.
        CImg.Dispose()
        sourceStream.Close()
        sourceStream.Dispose()
        ' The helper turns the pixels and writes the EXIF back (orientation 1, turned size): a save
        ' with Encoder.Transformation neither turns nor keeps the EXIF under Mono.
        If Not EXIF_Helper.clsEXIFHelper.RotateSynchJPEG(sSource, tmpPath, iRotation, True) Then Throw New ApplicationException("Photo Rotate - Failure (116)")
        oCurrentInfo.ProcessingResults.Add(2)
        Return tmpPath
    Catch ex As Exception
        ' Either object may still be Nothing when the failure came before it was created.
        If IsNothing(CImg) = False Then CImg.Dispose()
        If IsNothing(sourceStream) = False Then sourceStream.Dispose()
        oCurrentInfo.ProcessingMessages.Add(ex.Message & " - while rotating an image (114)")
        oCurrentInfo.ProcessingResults.Add(3)
        Return sSource
    End Try

End Function


''' <summary>
''' Scales an image down so its longer side equals MaxLongEdge and returns the new temp path with
''' code 7. An image already within the limit comes back unchanged with a message; an unsupported
''' type or a failure returns sSource with code 8.
''' </summary>
Public Function ResizePhoto(ByVal sSource As String) As String
    Dim sourceStream As IO.FileStream = Nothing
    Dim CImg As System.Drawing.Bitmap = Nothing
    Try
        Dim sTmp As String = ""
        If ((sSource.Length = 0) OrElse (IO.File.Exists(sSource) = False)) Then Throw New ApplicationException("Photo Resize - Failure (Invalid Source File - 229)")


        Dim iImageType As Integer = EXIF_Helper.exifBasicInfo.GetImageType(sSource)

        Dim cCodecs() As System.Drawing.Imaging.ImageCodecInfo = Imaging.ImageCodecInfo.GetImageEncoders()
        Dim cInfo As System.Drawing.Imaging.ImageCodecInfo
        Select Case iImageType
            Case EXIF_Helper.exifBasicInfo.exImageType.TIFF
                cInfo = cCodecs(3)
            Case EXIF_Helper.exifBasicInfo.exImageType.PNG
                cInfo = cCodecs(4)
            Case EXIF_Helper.exifBasicInfo.exImageType.JPEG
                cInfo = cCodecs(1)
            Case EXIF_Helper.exifBasicInfo.exImageType.GIF
                cInfo = cCodecs(2)
            Case EXIF_Helper.exifBasicInfo.exImageType.BMP
                cInfo = cCodecs(0)
            Case Else
                oCurrentInfo.ProcessingMessages.Add("Image sizing not supported for this image format")
                oCurrentInfo.ProcessingResults.Add(8)
                Return sSource
        End Select

        Dim tmpPath As String = helperClasses.commLib.NextFileName(IO.Path.GetTempPath, sTmpBase, IO.Path.GetExtension(sSource), 0).Replace("\\", "\")

        sourceStream = IO.File.Open(sSource, IO.FileMode.Open, IO.FileAccess.Read)
        CImg = CType(Drawing.Bitmap.FromStream(sourceStream, False, False), Drawing.Bitmap)

        ' Both sides must fit: with MaxLongEdge 1600, a 1600 by 1200 image is left alone, while a
        ' 1601 by 1200 image is resized.
        If (CImg.Width <= ProcessingOptions.MaxLongEdge) And (CImg.Height <= ProcessingOptions.MaxLongEdge) Then
            CImg.Dispose()
            sourceStream.Close()
            sourceStream.Dispose()
            oCurrentInfo.ProcessingMessages.Add("No resizing required")
            Return sSource
        End If

        Dim bmpResized As System.Drawing.Bitmap
        Dim oG As System.Drawing.Graphics

        Dim iNewHeight, iNewWidth As Integer
        iNewWidth = CImg.Width
        iNewHeight = CImg.Height
        ' Landscape and square images fix the width at MaxLongEdge and scale the height. For
        ' example, 4000 by 3000 at 1600 gives 3000*1600\4000 = 1200, so 1600 by 1200, and portrait
        ' 3000 by 4000 gives 1200 by 1600. Integer division drops the fraction: 1000 by 333 at 500
        ' gives 166500\1000 = 166.
        If CImg.Width >= CImg.Height Then
            iNewHeight = (CImg.Height * ProcessingOptions.MaxLongEdge) \ CImg.Width
            iNewWidth = ProcessingOptions.MaxLongEdge
        Else
            iNewWidth = (CImg.Width * ProcessingOptions.MaxLongEdge) \ CImg.Height
            iNewHeight = ProcessingOptions.MaxLongEdge
        End If

        ' Keeps the source pixel format, and the source resolution when both values are positive.
        bmpResized = New System.Drawing.Bitmap(iNewWidth, iNewHeight, CImg.PixelFormat)
        If CImg.HorizontalResolution > 0 AndAlso CImg.VerticalResolution > 0 Then bmpResized.SetResolution(CImg.HorizontalResolution, CImg.VerticalResolution)
        oG = Graphics.FromImage(bmpResized)
        oG.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic

        Dim rctSource As New Rectangle(0, 0, CImg.Width, CImg.Height)
        Dim rctDest As New Rectangle(0, 0, iNewWidth, iNewHeight)
        ' Draws the whole source rectangle into the whole new rectangle, so all the scaling
        ' happens in this one call.
        oG.DrawImage(CImg, rctDest, rctSource, GraphicsUnit.Pixel)

        For Each pItem As System.Drawing.Imaging.PropertyItem In CImg.PropertyItems
            ' libgdiplus refuses property items on a new bitmap; the EXIF is put back by KeepEXIF.
            Try : bmpResized.SetPropertyItem(pItem) : Catch exProp As Exception : End Try
            ' Size tags the source carries are rewritten to the new pixel dimensions.
            If pItem.Id = 40962 Then
                If Not EXIF_Helper.clsEXIFHelper.SetPropValue(bmpResized, 40962, CShort(3), bmpResized.Width, "") Then
                    oCurrentInfo.ProcessingMessages.Add("Setting EXIF Image Width failed (179)")
                End If

            End If
            If pItem.Id = 40963 Then
                If Not EXIF_Helper.clsEXIFHelper.SetPropValue(bmpResized, 40963, CShort(3), bmpResized.Height, "") Then
                    oCurrentInfo.ProcessingMessages.Add("Setting EXIF Image Height failed (184)")
                End If
            End If

        Next

        ' The source is released before saving; the resized bitmap no longer depends on it.
        CImg.Dispose()
        sourceStream.Close()
        sourceStream.Dispose()
        If tmpPath.Length = 0 Then Throw New ApplicationException("Invalid target path (215)")
        If (IO.File.Exists(tmpPath)) Then IO.File.Delete(tmpPath)
        Dim codecParams As New Imaging.EncoderParameters(1)
        ' Quality is fixed at 100 for this re-encode, whatever the source's quality was.
        codecParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(100))
        bmpResized.Save(tmpPath, cInfo, codecParams)
        ' Must follow the save, because it writes the source's EXIF, with the new size, into the
        ' file just saved.
        KeepEXIF(sSource, tmpPath, bmpResized.Width, bmpResized.Height)
        bmpResized.Dispose()
        oCurrentInfo.ProcessingResults.Add(7)
        Return tmpPath
    Catch ex As Exception
        If IsNothing(CImg) = False Then CImg.Dispose()
        If IsNothing(sourceStream) = False Then sourceStream.Dispose()
        oCurrentInfo.ProcessingMessages.Add(ex.Message & " - while resizing an image (229)")
        oCurrentInfo.ProcessingResults.Add(8)
        Return sSource
    End Try

End Function
Public Function WatermarkPhoto(ByVal sSource As String, ByVal iQuality As Integer) As String
    Try
        Dim sTmp As String = ""
        If ((sSource.Length = 0) OrElse (IO.File.Exists(sSource) = False)) Then Throw New ApplicationException("Photo Watermark - Failure (Invalid Source File - 259)")

        Dim iImageType As Integer = EXIF_Helper.exifBasicInfo.GetImageType(sSource)
        Dim cCodecs() As System.Drawing.Imaging.ImageCodecInfo = Imaging.ImageCodecInfo.GetImageEncoders()
        Dim cInfo As System.Drawing.Imaging.ImageCodecInfo
        Select Case iImageType
            Case EXIF_Helper.exifBasicInfo.exImageType.TIFF
                cInfo = cCodecs(3)
            Case EXIF_Helper.exifBasicInfo.exImageType.PNG
                cInfo = cCodecs(4)
            Case EXIF_Helper.exifBasicInfo.exImageType.JPEG
                cInfo = cCodecs(1)
                ' For JPEG, the quality read from sSource itself replaces the iQuality argument;
                ' other types use the value passed in.
                Dim cE As New EXIF_Helper.clsExtendedInfo(sSource, False, cJQualityTable)
                iQuality = cE.ImageQuality
            Case EXIF_Helper.exifBasicInfo.exImageType.GIF
                cInfo = cCodecs(2)
            Case EXIF_Helper.exifBasicInfo.exImageType.BMP
                cInfo = cCodecs(0)
            Case Else
                oCurrentInfo.ProcessingMessages.Add("Image Watermark not supported for this image format")
                Return sSource
        End Select

        Dim tmpPath As String = helperClasses.commLib.NextFileName(IO.Path.GetTempPath, sTmpBase, IO.Path.GetExtension(sSource), 0).Replace("\\", "\")
        ' StampWatermark reads the file itself, and the image it returns is disposed here after
        ' saving.
        Dim CImg As System.Drawing.Image = photoBranding.clsWMarkHelper.StampWatermark(sSource, ProcessingOptions.WatermarkOptions)

        If tmpPath.Length = 0 Then Throw New ApplicationException("Invalid target path (283)")
        If (IO.File.Exists(tmpPath)) Then IO.File.Delete(tmpPath)
        Dim codecParams As New Imaging.EncoderParameters(1)
        codecParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(iQuality))

        CImg.Save(tmpPath, cInfo, codecParams)
        ' After saving, puts the source EXIF back with the stamped image's size.
        KeepEXIF(sSource, tmpPath, CImg.Width, CImg.Height)
        CImg.Dispose()
        oCurrentInfo.ProcessingResults.Add(9)
        Return tmpPath
    Catch ex As Exception
        oCurrentInfo.ProcessingMessages.Add(ex.Message & " - while watermarking an image (293)")
        oCurrentInfo.ProcessingResults.Add(10)
        Return sSource
    End Try

End Function
''' <summary>
''' Puts the EXIF of sSource, with the new pixel size, into the re-encoded sTarget: a save under
''' Mono writes no property items.
''' </summary>
Private Sub KeepEXIF(ByVal sSource As String, ByVal sTarget As String, ByVal iWidth As Integer, ByVal iHeight As Integer)
    Try
        Dim cProps As ExifUtils.Exif.ExifPropertyCollection = ExifUtils.Exif.IO.ExifReader.GetExifData(sSource)
        ' Only size tags already present are changed; none are added.
        If cProps.Contains(CType(40962, ExifUtils.Exif.ExifTag)) Then cProps(CType(40962, ExifUtils.Exif.ExifTag)).Value = iWidth
        If cProps.Contains(CType(40963, ExifUtils.Exif.ExifTag)) Then cProps(CType(40963, ExifUtils.Exif.ExifTag)).Value = iHeight
        ' Source and target of the write are the same path, so the saved file is rewritten in
        ' place with the EXIF added.
        ExifUtils.Exif.IO.ExifWriter.AddExifData(sTarget, sTarget, cProps)
    Catch ex As Exception
        ' A failure only adds a message; the saved image stays without its EXIF, and the calling
        ' step still reports success.
        oCurrentInfo.ProcessingMessages.Add(ex.Message & " - while keeping the EXIF data (297)")
    End Try
End Sub
''' <summary>
''' Writes the date, author, title, description and GPS changes that the EXIF options ask for into a
''' new temp copy of sSourcePath and returns that copy's path. With nothing to change it still makes
''' a plain copy, so callers always get a new file. Errors go up to the caller's per-photo handler.
''' </summary>
Public Function SaveEXIFInfo(ByVal sSourcePath As String, ByVal cRProps As ExifUtils.Exif.ExifPropertyCollection) As String

    ' Holds only the tags to be written; tags not added here stay as they are in the copy.
    Dim cNewProps As New ExifUtils.Exif.ExifPropertyCollection
    Dim sFinal As String = ""
    Try
        Dim tProp As ExifUtils.Exif.ExifProperty
        Dim tDate2 As Date

        Dim oOpts As helperClasses.clsEXIFOptions = ProcessingOptions.EXIFOptions

        If cRProps.Contains(CType(36867, ExifUtils.Exif.ExifTag)) = True Then
            ' An existing date is replaced only when overwriting is allowed and either the file
            ' date or an offset is chosen; otherwise it stays.
            If (oOpts.OverwriteCurrentDate = True) AndAlso ((oOpts.UseFileDate = True) Or (oOpts.OffsetCurrentDate = True)) Then
                tDate2 = DateFromExifProp(cRProps(CType(36867, ExifUtils.Exif.ExifTag)))
                ' The file date replaces the EXIF date outright; the offsets below are then added
                ' to whichever date was chosen.
                If oOpts.UseFileDate = True Then tDate2 = FileDate(sSourcePath)
                ' Offsets are added in sequence and may be negative; DaysOffset 1 with HoursOffset
                ' -2 moves the date 22 hours later.
                If (oOpts.OffsetCurrentDate = True) AndAlso ((oOpts.DaysOffset <> 0) Or (oOpts.HoursOffset <> 0) Or (oOpts.MinutesOffset <> 0) Or (oOpts.SecondsOffset <> 0)) Then
                    tDate2 = tDate2.AddDays(oOpts.DaysOffset)
                    tDate2 = tDate2.AddHours(oOpts.HoursOffset)
                    tDate2 = tDate2.AddMinutes(oOpts.MinutesOffset)
                    tDate2 = tDate2.AddSeconds(oOpts.SecondsOffset)
                End If
                ' DateFromExifProp and FileDate return the default date, year 1, when they fail,
                ' and this check keeps that value out of the file.
                If tDate2.Year > 1800 Then
                    ' Builds the EXIF date text: four-digit year, two-digit month and day joined
                    ' by colons, a space, then two-digit hour, minute and second joined by colons.
                    Dim sNewVal As String = tDate2.Year.ToString("0000") & ":" & tDate2.Month.ToString("00") & ":" & tDate2.Day.ToString("00") & " " &
                            tDate2.Hour.ToString("00") & ":" & tDate2.Minute.ToString("00") & ":" & tDate2.Second.ToString("00")
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(36867, ExifUtils.Exif.ExifTag)
                    tProp.Value = sNewVal
                    cNewProps.Add(tProp)
                End If
            End If
        Else
            ' Without a date tag, the file date is written whenever UseFileDate is on, regardless
            ' of OverwriteCurrentDate.
            If oOpts.UseFileDate = True Then
                tDate2 = FileDate(sSourcePath)
                If (oOpts.OffsetCurrentDate = True) AndAlso ((oOpts.DaysOffset <> 0) Or (oOpts.HoursOffset <> 0) Or (oOpts.MinutesOffset <> 0) Or (oOpts.SecondsOffset <> 0)) Then
                    tDate2 = tDate2.AddDays(oOpts.DaysOffset)
                    tDate2 = tDate2.AddHours(oOpts.HoursOffset)
                    tDate2 = tDate2.AddMinutes(oOpts.MinutesOffset)
                    tDate2 = tDate2.AddSeconds(oOpts.SecondsOffset)
                End If

                If tDate2.Year > 1800 Then
                    Dim sNewVal As String = tDate2.Year.ToString("0000") & ":" & tDate2.Month.ToString("00") & ":" & tDate2.Day.ToString("00") & " " &
                            tDate2.Hour.ToString("00") & ":" & tDate2.Minute.ToString("00") & ":" & tDate2.Second.ToString("00")
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(36867, ExifUtils.Exif.ExifTag)
                    tProp.Value = sNewVal
                    cNewProps.Add(tProp)
                End If
            End If
        End If


        Dim sAuth As String = oOpts.Author.Trim
        ' With overwriting on, an existing author tag 315 is replaced even by an empty trimmed
        ' Author, which clears it; a missing tag is only added for a non-empty name.
        If oOpts.OverwriteCurrentAuthor = True Then
            If cRProps.Contains(CType(315, ExifUtils.Exif.ExifTag)) = True Then
                tProp = New ExifUtils.Exif.ExifProperty
                tProp.Tag = CType(315, ExifUtils.Exif.ExifTag)
                tProp.Value = sAuth
                cNewProps.Add(tProp)
            Else
                If sAuth.Length > 0 Then
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(315, ExifUtils.Exif.ExifTag)
                    tProp.Value = sAuth
                    cNewProps.Add(tProp)
                End If
            End If
        Else
            ' Without overwriting, the author is written only when the tag is missing or holds
            ' only blanks.
            If sAuth.Length > 0 Then
                If (cRProps.Contains(CType(315, ExifUtils.Exif.ExifTag)) = False) OrElse (cRProps(CType(315, ExifUtils.Exif.ExifTag)).DisplayValue.Trim.Length = 0) Then
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(315, ExifUtils.Exif.ExifTag)
                    tProp.Value = sAuth
                    cNewProps.Add(tProp)
                End If
            End If
        End If

        ' The title macro gets the date just written if there is one, else the file's existing
        ' date, else the default date.
        Dim tDate As Date = Nothing
        If cNewProps.Contains(CType(36867, ExifUtils.Exif.ExifTag)) = True Then
            tDate = DateFromExifProp(cNewProps(CType(36867, ExifUtils.Exif.ExifTag)))
        ElseIf cRProps.Contains(CType(36867, ExifUtils.Exif.ExifTag)) = True Then
            tDate = DateFromExifProp(cRProps(CType(36867, ExifUtils.Exif.ExifTag)))
        End If
        Dim sTitle As String = helperClasses.clsEXIFOptions.TranslateMacro(ProcessingOptions.EXIFOptions, tDate)

        ' Title tag 800 follows the same overwrite rules as the author.
        If oOpts.OverwriteCurrentTitle = True Then
            If cRProps.Contains(CType(800, ExifUtils.Exif.ExifTag)) = True Then
                tProp = New ExifUtils.Exif.ExifProperty
                tProp.Tag = CType(800, ExifUtils.Exif.ExifTag)
                tProp.Value = sTitle
                cNewProps.Add(tProp)
            Else
                If sTitle.Length > 0 Then
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(800, ExifUtils.Exif.ExifTag)
                    tProp.Value = sTitle
                    cNewProps.Add(tProp)
                End If
            End If
        Else
            If sTitle.Length > 0 Then
                If (cRProps.Contains(CType(800, ExifUtils.Exif.ExifTag)) = False) OrElse (cRProps(CType(800, ExifUtils.Exif.ExifTag)).DisplayValue.Trim.Length = 0) Then
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(800, ExifUtils.Exif.ExifTag)
                    tProp.Value = sTitle
                    cNewProps.Add(tProp)
                End If
            End If
        End If

        Dim sDesc As String = oOpts.PhotoDescription
        If oOpts.OverwriteCurrentDescription = True Then
            ' Unlike author and title, the description is not trimmed, so a value made only of
            ' spaces counts as non-empty and is written.
            If cRProps.Contains(CType(270, ExifUtils.Exif.ExifTag)) = True OrElse sDesc.Length > 0 Then
                tProp = New ExifUtils.Exif.ExifProperty
                tProp.Tag = CType(270, ExifUtils.Exif.ExifTag)
                tProp.Value = sDesc
                cNewProps.Add(tProp)
            End If
        Else
            If sDesc.Length > 0 Then
                If (cRProps.Contains(CType(270, ExifUtils.Exif.ExifTag)) = False) OrElse (cRProps(CType(270, ExifUtils.Exif.ExifTag)).DisplayValue.Trim.Length = 0) Then
                    tProp = New ExifUtils.Exif.ExifProperty
                    tProp.Tag = CType(270, ExifUtils.Exif.ExifTag)
                    tProp.Value = sDesc
                    cNewProps.Add(tProp)
                End If
            End If
        End If

        Dim ExcludeProps(9) As ExifUtils.Exif.ExifTag
        ' Each GPS tag present in cRProps is added back blanked: text tags become empty, the
        ' coordinate and time tags become three default rationals, tag 5 becomes 0 and tag 6 a
        ' default rational. GPS tags absent from the source are not added.
        If oOpts.RemoveGPSData = True Then
            ExcludeProps(0) = 1 'GPS Latitude Ref
            ExcludeProps(1) = 2 'GPS Latitude
            ExcludeProps(2) = 3 'GPS Longitude Ref (East/West)
            ExcludeProps(3) = 4 'GPS Longitude (Degrees)
            ExcludeProps(4) = 5 'GPS Altitude Type
            ExcludeProps(5) = 6 'GPS Altitude (Value)
            ExcludeProps(6) = 29 'GPS DateStamp
            ExcludeProps(7) = 7 'GPS Time
            ExcludeProps(8) = 8 'GPS Satellites
            ExcludeProps(9) = 18 'GPS Datum

            For Each eProp As ExifUtils.Exif.ExifProperty In cRProps
                Select Case eProp.Tag
                    Case 1
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 2
                        eProp.Value = New ExifUtils.Rational(Of UInteger)() {New ExifUtils.Rational(Of UInteger),
                                New ExifUtils.Rational(Of UInteger), New ExifUtils.Rational(Of UInteger)}
                        cNewProps.Add(eProp)
                    Case 3
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 4
                        eProp.Value = New ExifUtils.Rational(Of UInteger)() {New ExifUtils.Rational(Of UInteger),
                                New ExifUtils.Rational(Of UInteger), New ExifUtils.Rational(Of UInteger)}
                        cNewProps.Add(eProp)
                    Case 5
                        eProp.Value = 0
                        cNewProps.Add(eProp)
                    Case 6
                        eProp.Value = New ExifUtils.Rational(Of UInteger)
                        cNewProps.Add(eProp)
                    Case 29
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 7
                        eProp.Value = New ExifUtils.Rational(Of UInteger)() {New ExifUtils.Rational(Of UInteger),
                                New ExifUtils.Rational(Of UInteger), New ExifUtils.Rational(Of UInteger)}
                        cNewProps.Add(eProp)
                    Case 8
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 18
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                End Select
            Next
        End If

        ' A temp path under the sTmpBase prefix, removed by the loop's cleanup after this photo.
        Dim oFinal As String = helperClasses.commLib.NextFileName(IO.Path.GetTempPath, sTmpBase, IO.Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
        If cNewProps.Count > 0 Then
            ExifUtils.Exif.IO.ExifWriter.AddExifData(sSourcePath, oFinal, cNewProps)
            ' The picture counter lives on the options object, so it advances once per photo given
            ' a title and carries over to the next photo.
            If cNewProps.Contains(CType(800, ExifUtils.Exif.ExifTag)) AndAlso (oOpts.TitleAddPicNumber = True) Then oOpts.TitleLastPicNumber = oOpts.TitleLastPicNumber + 1
            sSourcePath = oFinal
        Else
            ' Even with no tags to change a copy is made, so later steps never touch the original.
            IO.File.Copy(sSourcePath, oFinal)
        End If

        sFinal = oFinal
        oOpts = Nothing
        Return sFinal
    Catch ex As Exception
        Throw ex
    End Try
End Function
''' <summary>
''' Writes a copy of sSourcePath with the GPS tags found in cRProps blanked the same way as in
''' SaveEXIFInfo, and returns the copy's path. When RemoveGPSData is off or no GPS tag exists, the
''' result is a plain file copy.
''' </summary>
Private Function WipeGPS(ByVal sSourcePath As String, ByVal cRProps As ExifUtils.Exif.ExifPropertyCollection) As String
    Dim cNewProps As New ExifUtils.Exif.ExifPropertyCollection
    Dim sFinal As String = ""
    Try

        Dim oOpts As helperClasses.clsEXIFOptions = ProcessingOptions.EXIFOptions
        Dim ExcludeProps(9) As ExifUtils.Exif.ExifTag
        If oOpts.RemoveGPSData = True Then
            ExcludeProps(0) = 1 'GPS Latitude Ref
            ExcludeProps(1) = 2 'GPS Latitude
            ExcludeProps(2) = 3 'GPS Longitude Ref (East/West)
            ExcludeProps(3) = 4 'GPS Longitude (Degrees)
            ExcludeProps(4) = 5 'GPS Altitude Type
            ExcludeProps(5) = 6 'GPS Altitude (Value)
            ExcludeProps(6) = 29 'GPS DateStamp
            ExcludeProps(7) = 7 'GPS Time
            ExcludeProps(8) = 8 'GPS Satellites
            ExcludeProps(9) = 18 'GPS Datum

            ' The tags come from cRProps as passed in; they are not re-read from sSourcePath.
            For Each eProp As ExifUtils.Exif.ExifProperty In cRProps
                Select Case eProp.Tag
                    Case 1
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 2
                        eProp.Value = New ExifUtils.Rational(Of UInteger)() {New ExifUtils.Rational(Of UInteger),
                                New ExifUtils.Rational(Of UInteger), New ExifUtils.Rational(Of UInteger)}
                        cNewProps.Add(eProp)
                    Case 3
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 4
                        eProp.Value = New ExifUtils.Rational(Of UInteger)() {New ExifUtils.Rational(Of UInteger),
                                New ExifUtils.Rational(Of UInteger), New ExifUtils.Rational(Of UInteger)}
                        cNewProps.Add(eProp)
                    Case 5
                        eProp.Value = 0
                        cNewProps.Add(eProp)
                    Case 6
                        eProp.Value = New ExifUtils.Rational(Of UInteger)
                        cNewProps.Add(eProp)
                    Case 29
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 7
                        eProp.Value = New ExifUtils.Rational(Of UInteger)() {New ExifUtils.Rational(Of UInteger),
                                New ExifUtils.Rational(Of UInteger), New ExifUtils.Rational(Of UInteger)}
                        cNewProps.Add(eProp)
                    Case 8
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                    Case 18
                        eProp.Value = ""
                        cNewProps.Add(eProp)
                End Select
            Next
        End If

        Dim oFinal As String = helperClasses.commLib.NextFileName(IO.Path.GetTempPath, sTmpBase, IO.Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
        If cNewProps.Count > 0 Then
            ExifUtils.Exif.IO.ExifWriter.AddExifData(sSourcePath, oFinal, cNewProps)
            sSourcePath = oFinal
        Else
            IO.File.Copy(sSourcePath, oFinal)
        End If

        sFinal = oFinal
        oOpts = Nothing
        Return sFinal
    Catch ex As Exception
        Throw ex
    End Try
End Function

''' <summary>
''' Turns a date tag into a Date. A value that already converts as a date is returned directly;
''' otherwise text of at most 19 characters is split into six numbers. Any failure returns the
''' default date, year 1, instead of throwing.
''' </summary>
Private Function DateFromExifProp(ByVal tProp As ExifUtils.Exif.ExifProperty) As Date
    Try
        Dim tDate As Date = Nothing

        If IsDate(tProp.Value) = True Then
            Return CType(tProp.Value, Date)
        Else
            Try
                Dim s As String = CStr(tProp.Value)
                If s.Length < 20 Then
                    ' Turning the space into a colon lets one split give year, month, day, hour,
                    ' minute and second, the six parts checked below.
                    s = s.Replace(" "c, ":"c)
                    Dim aVals() As String = s.Split(":"c)
                    If aVals.Length = 6 Then
                        Dim iYr As Integer = CType(aVals(0), Integer)
                        Dim iMo As Integer = CType(aVals(1), Integer)
                        Dim iDy As Integer = CType(aVals(2), Integer)
                        Dim iHr As Integer = CType(aVals(3), Integer)
                        Dim iMi As Integer = CType(aVals(4), Integer)
                        Dim iSe As Integer = CType(aVals(5), Integer)
                        ' Only coarse ranges are checked here; a day 31 in a 30-day month or an
                        ' hour of 25 makes the Date constructor throw, and the handler turns that
                        ' into the default date.
                        If (iYr < 1900) OrElse (iMo < 1) OrElse (iMo > 12) OrElse (iDy < 1) OrElse (iDy > 31) Then
                            Return Nothing
                        Else
                            Return New Date(iYr, iMo, iDy, iHr, iMi, iSe)
                        End If
                    Else
                        Return Nothing
                    End If
                Else
                    Return Nothing
                End If
            Catch ex1 As Exception
                Return Nothing
            End Try
        End If

    Catch ex As Exception
        Return Nothing
    End Try

End Function
''' <summary>
''' Returns the earlier of the file's creation and last-write times; for example, a copied file
''' whose creation time is newer than its write time yields the write time. An empty or missing path
''' gives the default date.
''' </summary>
Private Function FileDate(ByVal sPath As String) As Date
    Try
        Dim dFDate As Date = Nothing
        If sPath.Length > 0 Then
            If IO.File.Exists(sPath) = True Then
                Dim fInfo As New IO.FileInfo(sPath)
                If fInfo.CreationTime > fInfo.LastWriteTime Then
                    dFDate = fInfo.LastWriteTime
                Else
                    dFDate = fInfo.CreationTime
                End If
            End If
        End If
        Return dFDate
    Catch ex As Exception
        Return Nothing
    End Try

End Function
''' <summary>
''' Leaves the callbacks, deletion list and temp prefix unset; only the five-argument constructor
''' prepares an object for ProcessPhotos or ProcessShareSet.
''' </summary>
Public Sub New()

End Sub
Public Sub New(ByVal oNOptions As helperClasses.clsConfigOptions)
    ProcessingOptions = oNOptions
End Sub
Public Sub New(ByVal oNOptions As helperClasses.clsConfigOptions, ByVal _UpdateCB As _UpdateGetNext,
               ByVal _FinishCB As _Finished, ByVal cNDeletes As List(Of String), ByVal sNTmpBase As String)
    Try
        ProcessingOptions = oNOptions
        NextPhoto = _UpdateCB
        FinishProcess = _FinishCB

        cDeletes = New List(Of String)
        sTmpBase = sNTmpBase

        ' Drops only exact duplicates, so entries that differ only in case are all kept. If
        ' cNDeletes is Nothing, the exception is swallowed after cDeletes and sTmpBase are already
        ' set, leaving an empty list.
        For Each cFile As String In cNDeletes
            If cDeletes.Contains(cFile) = False Then cDeletes.Add(cFile)
        Next
    Catch sort_exception As Exception

    End Try
End Sub

End Class
