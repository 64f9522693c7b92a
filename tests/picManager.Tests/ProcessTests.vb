Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports Xunit

''' <summary>
''' The processing option tabs, processing the checked photos, reviewing the results and the share set.
''' </summary>
Public Class ProcessTests
    Inherits AppTestBase

    ''' <summary>
    ''' The review window most recently found by RunEnded or OnFirstRow. Later steps and the
    ''' assertions read it, even after it has closed.
    ''' </summary>
    Private rv As picManager.fReview
    ''' <summary>The review rows and status when the review window was closed.</summary>
    Private sRows As String, sStats As String

#Region "Options"

    <Fact>
    Public Sub PictureTabSetsTheExtensionsDateFilterRotationSizeAndTarget()
        MakePhoto("src/a.jpg", 40, 20, Tag(36867, "2015:03:04 10:11:12"))
        StartAndCheck()
        Dim o As clsConfigOptions = fMain.ProcessingOptions
        ' Each tab label shows its own panel and hides the other one.
        ClickOn(fMain.lbStab02)
        Assert.True(fMain.panProcPanel02.Visible And Not fMain.panProcPanel01.Visible)
        ClickOn(fMain.lbStab01)
        Assert.True(fMain.panProcPanel01.Visible And Not fMain.panProcPanel02.Visible)

        ' Only a .jpg is in src, so unchecking the extension both deselects it in the options and
        ' drops the checked count to 0.
        fMain.lstProcExt.Items(".jpg").Checked = False
        Assert.False(o.ProcessingExtensionList(".jpg").Selected)
        Assert.Equal("Selected File Count: 0", fMain.lbCheckedCount.Text)
        ' Checked again, so the date filter checks below count the photo.
        fMain.lstProcExt.Items(".jpg").Checked = True

        ClickOn(fMain.picFilterByDate)
        Assert.True(o.FilterFilesByDate And fMain.dtpickStartDate.Enabled)
        ' Today sets the start date to today, This Week to 7 days back and This Month to one month
        ' back; the end date stays today.
        fMain.mnuToday.PerformClick()
        Assert.Equal(Today, o.FilterStartDate.Date)
        fMain.mnuThisWeek.PerformClick()
        Assert.Equal(Today.AddDays(-7).ToShortDateString, fMain.txStartDate.Text)
        fMain.mnuThisMonth.PerformClick()
        Assert.Equal(Today.AddMonths(-1), o.FilterStartDate.Date)
        Assert.Equal(Today.ToShortDateString, fMain.txEndDate.Text)
        ' From 2016 the photo's 2015 taken date is out, its file date of today is in.
        fMain.dtpickStartDate.Value = New Date(2016, 1, 1)
        ' Setting Value alone is not what the form listens to, so the picker's close-up is raised
        ' to make the program take the date.
        Fire(fMain.dtpickStartDate, "OnCloseUp")
        Assert.Equal(New Date(2016, 1, 1), o.FilterStartDate)
        Assert.Equal("Selected File Count: 0", fMain.lbCheckedCount.Text)
        ClickOn(fMain.lbUseFileDate)
        Assert.Equal(UseType.FileModifiedDate, o.UseDateType)
        Assert.Equal("Selected File Count: 1", fMain.lbCheckedCount.Text)

        ClickOn(fMain.picFixRotation)
        ClickOn(fMain.picReducePicSize)
        ' Typing into the width box stores the number as the longest edge allowed.
        fMain.txMaxPicWidth.Text = "800"
        Assert.True(o.FixRotation And o.ReduceImageSize And Not fMain.txMaxPicWidth.ReadOnly)
        Assert.Equal(800, o.MaxLongEdge)

        ' While the folder browser is open, the step sets its path. The choice then appears both
        ' in the options and in the target box.
        RunModal(Sub() ClickOn(fMain.txTargetRoot), OnDialog(Of FolderBrowserDialog)(Sub(d) d.SelectedPath = sWork))
        Assert.Equal(sWork, o.TargetFolder)
        Assert.Equal(sWork, fMain.txTargetRoot.Text)
    End Sub

    <Fact>
    Public Sub ExifTabSetsTheTakenDateAuthorTitleDescriptionAndGPS()
        StartApp()
        Dim o As clsEXIFOptions = fMain.ProcessingOptions.EXIFOptions
        ClickOn(fMain.picTDateOverwrite)
        ClickOn(fMain.picOffsetTDate)
        Assert.True(o.OverwriteCurrentDate And o.OffsetCurrentDate And fMain.cmbDays.Enabled)
        ' Days are set through the combo's text and hours through its selected index; the asserts
        ' show both routes reach the options.
        fMain.cmbDays.Text = "3"
        fMain.cmbHours.SelectedIndex = fMain.cmbHours.Items.IndexOf("2")
        Assert.Equal(3, o.DaysOffset)
        Assert.Equal(2, o.HoursOffset)
        Dim sShown As String = ""
        ' The calculator opens with the current offset (3 days, 2 hours). With the camera date 5
        ' days and 7 minutes before its own "now", it writes back 5 days, 0 hours and 7 minutes.
        RunModal(Sub() ClickOn(fMain.picHelpTDate),
                 OnForm(Of picManager.fDateOffsetCalc)(Sub(f)
                                                           sShown = f.txDays.Text & " " & f.txHours.Text
                                                           f.dtpicCameraDate.Value = f.dtpicNowDate.Value.AddDays(-5).AddMinutes(-7)
                                                           ClickOn(f.picOK)
                                                       End Sub))
        Assert.Equal("3 2", sShown)
        Assert.Equal("5 0 7", o.DaysOffset & " " & o.HoursOffset & " " & o.MinutesOffset)
        Assert.Equal("5", fMain.cmbDays.Text)
        ClickOn(fMain.picUseFDateAsTD)
        Assert.True(o.UseFileDate)

        ClickOn(fMain.picAuthorOverwrite)
        fMain.txAuthor.Text = "Ann"
        ' The title setup form turns base text "Trip" with year and picture number checked into
        ' the macro "Trip[^Y][^N#000]".
        RunModal(Sub() ClickOn(fMain.picSetTitle),
                 OnForm(Of picManager.fNewTitleSetup)(Sub(f)
                                                          f.txTitleBase.Text = "Trip"
                                                          f.chkYear.Checked = True
                                                          f.chkPicNumber.Checked = True
                                                          ClickOn(f.picOK)
                                                      End Sub))
        ClickOn(fMain.picTitleOverwrite)
        ClickOn(fMain.picDescriptionOverwrite)
        fMain.txDescription.Text = "Desc"
        ClickOn(fMain.picRemoveGPS)
        Assert.True(o.OverwriteCurrentAuthor And o.OverwriteCurrentTitle And o.OverwriteCurrentDescription And o.RemoveGPSData)
        Assert.Equal("Ann Desc", o.Author & " " & o.PhotoDescription)
        Assert.Equal("Trip[^Y][^N#000]", o.SetTitleMacro)
        Assert.Equal("Trip[^Y][^N#000]", fMain.txTitle.Text)
        ' The tooltip sample expands the macro: [^Y] becomes the current year and [^N#000] the
        ' picture number in three digits, 001.
        Assert.Contains("SAMPLE: Trip " & Now.Year & " #001", fMain.ttipPhManager.GetToolTip(fMain.txTitle))
    End Sub

    <Fact>
    Public Sub WatermarkTabSetsTheTextFontColoursSizeCellOpacityAndGraphic()
        StartApp()
        Dim sLogo As String = MakePhoto("logo.jpg", 20, 20)
        Dim o As clsWMarkOptions = fMain.ProcessingOptions.WatermarkOptions
        Dim oFont As New Font(FontFamily.GenericSerif, 10, FontStyle.Italic)
        ClickOn(fMain.lbStab03)
        fMain.txWMText.Text = "WM"
        Dim sShown As String = ""
        ' The wizard opens with the text already typed ("WM"). The macro entered there replaces it
        ' in both the options and the text box.
        RunModal(Sub() ClickOn(fMain.picWMTextWizard),
                 OnForm(Of picManager.wmTextWizard)(Sub(f)
                                                        sShown = f.txWMMacro.Text
                                                        f.txWMMacro.Text = "(c) [^A][^Y]"
                                                        ClickOn(f.picOK)
                                                    End Sub))
        Assert.Equal("WM", sShown)
        Assert.Equal("(c) [^A][^Y]", o.CustomText)
        Assert.Equal("(c) [^A][^Y]", fMain.txWMText.Text)

        ' Each dialog is answered by its step while modal; the font's name and style then show in
        ' the font label.
        RunModal(Sub() ClickOn(fMain.picWMFontSelect), OnDialog(Of FontDialog)(Sub(d) d.Font = oFont))
        RunModal(Sub() ClickOn(fMain.lbFontColor), OnDialog(Of ColorDialog)(Sub(d) d.Color = Color.Red))
        RunModal(Sub() ClickOn(fMain.lbGlowColor), OnDialog(Of ColorDialog)(Sub(d) d.Color = Color.Blue))
        Assert.Equal(oFont.Name, o.fntFont.Name)
        Assert.StartsWith(oFont.Name & " Italic", fMain.lbWMFont.Text)
        Assert.Equal(Color.Red, fMain.panWMFontColor.BackColor)
        Assert.Equal(Color.Blue, fMain.panWMGlowColor.BackColor)
        ' Compared as ARGB values, because a Color built from numbers does not equal the named
        ' Color.Blue.
        Assert.Equal(Color.Blue.ToArgb, o.GlowColor.ToArgb)

        ClickOn(fMain.picWMUseGlow)
        ' Small maps to size 3 and the top-left corner to location 1. Only the chosen corner's
        ' picture box keeps an image.
        ClickOn(fMain.picWMSmall)
        ClickOn(fMain.picTL)
        fMain.trackOpacity.Value = 80
        ' Setting a TrackBar's Value does not raise Scroll, so the scroll handler is fired to
        ' store 80 as 0.8 and update the label.
        Fire(fMain.trackOpacity, "OnScroll")
        Assert.True(o.UseGlow)
        Assert.Equal(3, o.WatermarkSize)
        Assert.Equal(1, o.WatermarkLocation)
        Assert.True(fMain.picTL.Image IsNot Nothing And fMain.picBR.Image Is Nothing)
        Assert.Equal(0.8F, o.Opacity)
        Assert.Equal("(Current: 80%)", fMain.lbWMOpacity.Text)

        ' Choosing a graphic file switches the watermark to the graphic, which locks the font
        ' button and the text box.
        RunModal(Sub() ClickOn(fMain.picWMUseGraphic), OnDialog(Of OpenFileDialog)(Sub(d) d.FileName = sLogo))
        Assert.True(o.UseGraphicsFile)
        Assert.Equal(sLogo, o.GraphicsFilePath)
        Assert.Equal(sLogo, fMain.txWMGraphicPath.Text)
        Assert.False(fMain.picWMFontSelect.Enabled)
        Assert.True(fMain.txWMText.ReadOnly)
    End Sub

#End Region

#Region "Processing"

    <Fact>
    Public Sub ProcessWritesEachCheckedPhotoIntoItsYearMonthFolderWithTheOptions()
        ' EXIF tags: 36867 is the original date, 274 orientation 6 (turned), 40962/40963 the pixel
        ' size and 1 the GPS latitude reference.
        MakePhoto("src/a.jpg", 400, 200, Tag(36867, "2015:03:04 10:11:12"), Tag(274, CUShort(6)), Tag(40962, 400UI), Tag(40963, 200UI), Tag(1, "N"))
        ' The PNG has no EXIF date, so its target folder comes from the file date.
        Dim sPng As String = Path.Combine(sWork, "src", "b.png")
        Using bmp As New Bitmap(300, 100)
            Graphics.FromImage(bmp).Clear(Color.Blue)
            bmp.Save(sPng, ImageFormat.Png)
        End Using
        StartAndCheck()
        ' With no target folder chosen yet, Process says why nothing happens.
        fMain.sbarExMsg.Text = ""
        ClickOn(fMain.picProcessChecked)
        Assert.NotEqual("", fMain.sbarExMsg.Text)
        Dim sTarget As String = Path.Combine(sWork, "out")
        With fMain.ProcessingOptions
            .TargetFolder = sTarget
            .FixRotation = True
            .ReduceImageSize = True
            .MaxLongEdge = 100
            .EXIFOptions.OverwriteCurrentDate = True
            .EXIFOptions.OffsetCurrentDate = True
            .EXIFOptions.DaysOffset = 30
            .EXIFOptions.Author = "Ann"
            .EXIFOptions.PhotoDescription = "Desc"
            .EXIFOptions.SetTitleMacro = "Trip[^Y][^N#000]"
            .EXIFOptions.TitleAddPicNumber = True
            .EXIFOptions.RemoveGPSData = True
            .WatermarkOptions.CustomText = "WM"
        End With
        Dim sProgress As String = ""
        ' Steps in order: start the run, wait for its end, note the progress bar and timer, then
        ' close the review.
        RunModal(Sub() ClickOn(fMain.picProcessChecked), RunEnded(),
                 Act(Sub() sProgress = rv.picProgress.Width & " " & rv.sbarTimer.Text), CloseReview())

        ' Only a carries the orientation tag, so only a is rotated; both are resized and stamped.
        Assert.Equal("a.jpg:Resized, Rotated, Watermarked, OK:0,b.png:Resized, Watermarked, OK:0", sRows)
        Assert.Equal("Processing Completed - 2 Files Processed", sStats)
        ' At the end the progress bar is 990 wide, and "00:00:0" means the run took under ten
        ' seconds.
        Assert.StartsWith("990 Elapsed Time: 00:00:0", sProgress)
        ' The taken date 2015-03-04 plus the 30-day offset is 2015-04-03, so a lands in 2015\04.
        Dim sA As String = Path.Combine(sTarget, "2015", "04", "a.jpg")
        Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(sA)
        ' The GPS reference reads empty because GPS data was removed. Orientation is reset to 1,
        ' and the size is 400x200 scaled to a long edge of 100 (100x50), then turned to 50x100.
        Assert.Equal("2015:04:03 10:11:12|Ann|Trip 2015 #001|Desc||1|50|100",
                     String.Join("|", {36867, 315, 800, 270, 1, 274, 40962, 40963}.Select(Function(t) cProps(CType(t, ExifTag)).DisplayValue)))
        ' Turned upright: the left (red) half of the photo is now on top.
        Using bmp As New Bitmap(sA)
            Assert.Equal(New Size(50, 100), bmp.Size)
            ' After turning, the pixel near the top left is from the red half and the one near the
            ' bottom is from the blue half.
            Assert.True(bmp.GetPixel(2, 2).R > 200 And bmp.GetPixel(2, 97).B > 200)
            Assert.True(Stamped(bmp))
        End Using
        Dim dFile As Date = File.GetLastWriteTime(sPng)
        Using bmp As New Bitmap(Path.Combine(sTarget, dFile.ToString("yyyy"), dFile.ToString("MM"), "b.png"))
            Assert.Equal(ImageFormat.Png, bmp.RawFormat)
            ' 300x100 scaled to a long edge of 100 gives 100 by 100*100/300 = 33.
            Assert.Equal(New Size(100, 33), bmp.Size)
            Assert.True(Stamped(bmp))
        End Using
    End Sub

    ''' <summary>The Today preset counts the photos taken today, and Process queues as many as it counts.</summary>
    <Fact>
    Public Sub TodayPresetCountsWhatProcessQueues()
        For Each dTaken In {Now.AddHours(-3), Now.AddDays(-3), New Date(2019, 5, 6)}
            ' The escaped colons keep ':' as the separator whatever the culture's time separator
            ' is; the Ticks in the name keep the files apart.
            MakePhoto("src/p" & dTaken.Ticks & ".jpg", 40, 20, Tag(36867, dTaken.ToString("yyyy\:MM\:dd HH\:mm\:ss")))
        Next
        StartAndCheck()
        fMain.ProcessingOptions.TargetFolder = Path.Combine(sWork, "out")
        ' Turns the date filter on, so the Today preset below applies.
        ClickOn(fMain.lbFilterByDate)
        fMain.mnuToday.PerformClick()

        Assert.Equal("Selected File Count: 1", fMain.lbCheckedCount.Text)
        RunModal(Sub() ClickOn(fMain.picProcessChecked), RunEnded(), CloseReview())
        Assert.Equal("Processing Completed - 1 Files Processed", sStats)
    End Sub

    <Fact>
    Public Sub StopEndsTheRun()
        StartAndCheckPhotos(6, 40, 20)
        fMain.ProcessingOptions.TargetFolder = Path.Combine(sWork, "out")
        ' Cancel is clicked once the first row appears. When the run ends, Exit is enabled and
        ' Cancel is not.
        RunModal(Sub() ClickOn(fMain.picProcessChecked),
                 OnFirstRow(Sub() ClickOn(rv.picCancel)),
                 RunEnded(), Act(Sub() Assert.True(rv.picExit.Enabled And Not rv.picCancel.Enabled)), CloseReview())

        ' Of the six photos, at least the first was processed and the stop came before the last.
        Assert.InRange(rv.ProcessedFiles.Count, 1, 5)
    End Sub

    <Fact>
    Public Sub RunEndsWhenThePhotoFolderIsGoneAfterTheScan()
        MakePhoto("src/a.jpg", 40, 20)
        StartAndCheck()
        fMain.ProcessingOptions.TargetFolder = Path.Combine(sWork, "out")
        ' The folder is deleted after the scan, so the checked photo's source is missing when the
        ' run reaches it.
        Directory.Delete(Path.Combine(sWork, "src"), True)
        RunModal(Sub() ClickOn(fMain.picProcessChecked), RunEnded(), CloseReview())

        Assert.Equal("Processing Completed - 1 Files Processed", sStats)
        Assert.Equal("a.jpg:Error:1", sRows)
    End Sub

    ''' <summary>A photo whose EXIF block is nearly full cannot take the file date: it fails with that reason, and the run goes on.</summary>
    <Fact>
    Public Sub APhotoWhoseExifCannotBeWrittenFailsWithItsReasonAndTheRunGoesOn()
        ' New Byte(65469) holds 65470 bytes. That leaves too little room in one APP1 segment (at
        ' most 65533 data bytes) to add the file date.
        MakePhoto("src/a.jpg", 40, 20, Tag(37500, New Byte(65469) {}))
        MakePhoto("src/b.jpg", 40, 20)
        StartAndCheck()
        fMain.ProcessingOptions.TargetFolder = Path.Combine(sWork, "out")
        ' With UseFileDate on, a date must be written into each photo's EXIF, which a's full block
        ' cannot take.
        fMain.ProcessingOptions.EXIFOptions.UseFileDate = True
        RunModal(Sub() ClickOn(fMain.picProcessChecked), RunEnded(), CloseReview())

        Assert.Equal("a.jpg:Error:1,b.jpg:OK:0", sRows)
        ' Processed files are keyed by the lowercased source path.
        Assert.Equal({"EXIF data larger than one APP1 segment"}, rv.ProcessedFiles(Path.Combine(sWork, "src", "a.jpg").ToLower).ProcessingMessages)
    End Sub

    <Fact>
    Public Sub ClosingTheReviewDuringARunStopsTheWork()
        StartAndCheckPhotos(8, 400, 300)
        ' Share output goes straight into the work folder, so the p*.jpg files there are only
        ' shared copies; the sources sit in src.
        fMain.ProcessingOptions.Sharing.TargetFolder = sWork
        RunModal(Sub() ClickOn(fMain.picShare),
                 OnForm(Of picManager.fUploadSetPrep)(Sub(f)
                                                          ClickOn(f.picReducePicSize)
                                                          f.txMaxPicWidth.Text = "100"
                                                          Later(f, Sub() ClickOn(f.picOK))
                                                      End Sub),
                 OnFirstRow(Sub() Later(rv, Sub() rv.Close())),
                 OnMsgBox("Are you sure that you want to stop this process and exit?", DialogResult.Yes))
        Threading.Thread.Sleep(1000)

        ' The worker must end rather than go on asking the closed window for files.
        Dim tsBusy As TimeSpan = Process.GetCurrentProcess.TotalProcessorTime
        ' Over the next second the process should use little CPU time; a worker still running
        ' would push it above 500 ms.
        Threading.Thread.Sleep(1000)
        Assert.InRange((Process.GetCurrentProcess.TotalProcessorTime - tsBusy).TotalMilliseconds, 0, 500)
        ' Of eight photos, some were written before the close and not all of them.
        Assert.InRange(Directory.GetFiles(sWork, "p*.jpg").Length, 1, 7)
    End Sub

#End Region

#Region "Review"

    <Fact>
    Public Sub ReviewFiltersShowTheRightRows()
        MakeReviewSet()
        Dim sCounts As String = ""
        Dim cSeen As New List(Of String)
        ' Each cSeen entry holds the row names seen after one step: at the run's end, after each
        ' filter click or pair of clicks, after the custom filter is saved, and after Show All
        ' once more.
        RunModal(Sub() ClickOn(fMain.picProcessChecked), RunEnded(),
                 Act(Sub()
                         cSeen.Add(Rows(True))
                         ClickOn(rv.picShowAll)
                         cSeen.Add(Rows(True))
                         ClickOn(rv.picShowFailed)
                         cSeen.Add(Rows(True))
                         ClickOn(rv.picShowSkipped)
                         cSeen.Add(Rows(True))
                         ClickOn(rv.picShowRotated)
                         ClickOn(rv.picShowFailed)
                         cSeen.Add(Rows(True))
                         ' The custom filter opens modally, so the click is made through Later and
                         ' the next step handles the form.
                         Later(rv, Sub() ClickOn(rv.picCustomFilter))
                     End Sub),
                 OnForm(Of picManager.fReviewCustomFilter)(Sub(f)
                                                               sCounts = f.lbAll.Text & "|" & f.lbRotated.Text & "|" & f.lbExists.Text & "|" & f.lbDeleted.Text & "|" & f.lbWatermarkFail.Text & "|" & f.lbResizeFail.Text
                                                               ' All is clicked, then Deleted and Watermark Fail,
                                                               ' before saving the filter.
                                                               ClickOn(f.picAll)
                                                               ClickOn(f.picDeleted)
                                                               ClickOn(f.picWatermarkFail)
                                                               ClickOn(f.picSave)
                                                           End Sub),
                 Act(Sub()
                         cSeen.Add(Rows(True))
                         ClickOn(rv.picShowAll)
                         cSeen.Add(Rows(True))
                     End Sub),
                 CloseReview())

        ' Failed also shows every file without code 1, so the skipped c and d as well.
        Assert.Equal({"a b c d e", "a c d e", "a c d", "a", "c d e", "d e", "d e c"}, cSeen)
        Assert.Equal("Show All Processed Files (5)|Show All Successfully Auto-Rotated Images (1)|Show Files Skipped - Target Already Exists (1)|Show Files Skipped - Previously Deleted by Photo Manager (1)|Show Images That Filed Watermaking (1)|Show Images That Failed Resizing (1)", sCounts)
    End Sub

    <Fact>
    Public Sub ReviewRowShowsSourceAndTargetWithItsMessagesAndActions()
        MakeReviewSet()
        Dim sTargetA As String = Path.Combine(sWork, "out", "2015", "03", "a.jpg")
        Dim sMsgs As String = "", sFull As String = "", sExif As String = ""
        Dim bPreviews As Boolean
        RunModal(Sub() ClickOn(fMain.picProcessChecked), RunEnded(),
                 Act(Sub()
                         ' d's target was registered as deleted, so its detail window shows that
                         ' note.
                         SelectRow("d")
                         Later(rv, Sub() ClickOn(rv.picShowDetail))
                     End Sub),
                 OnForm(Of picManager.fReviewMsgs)(Sub(f)
                                                       sMsgs = f.txMessages.Text
                                                       ClickOn(f.picOK)
                                                   End Sub),
                 Act(Sub()
                         SelectRow("a")
                         ' The target preview is a's result: 400x200 scaled to 100x50 and turned
                         ' to 50x100.
                         bPreviews = rv.picSource.Image IsNot Nothing AndAlso rv.picTarget.Image.Size = New Size(50, 100) AndAlso rv.picRotateRight.Visible
                         ' Turning the target right rewrites it, so full screen and the file on
                         ' disk both show 100x50.
                         ClickOn(rv.picRotateRight)
                         Later(rv, Sub() ClickOn(rv.picFScreenTarget))
                     End Sub),
                 OnForm(Of picManager.fFullScreen)(Sub(f)
                                                       sFull = f.picFullScreen.Image.Size.ToString
                                                       ClickOn(f.picFullScreen)
                                                   End Sub),
                 Act(Sub() Later(rv, Sub() ClickOn(rv.picExifInfoSource))),
                 OnForm(Of picManager.fExifInfo)(Sub(f)
                                                     ' The EXIF window is opened first for the source,
                                                     ' then for the target; the two paths are joined with
                                                     ' '|'.
                                                     sExif = f.sImgPath & "|"
                                                     ClickOn(f.picClose)
                                                 End Sub),
                 Act(Sub() Later(rv, Sub() ClickOn(rv.picExifInfoTarget))),
                 OnForm(Of picManager.fExifInfo)(Sub(f)
                                                     sExif &= f.sImgPath
                                                     ClickOn(f.picClose)
                                                 End Sub),
                 Act(Sub()
                         ' After marking a reviewed, c is reprocessed. The following step waits
                         ' until c's row reads "Watermarked, OK".
                         ClickOn(rv.picMarkReviewed)
                         SelectRow("c")
                         ClickOn(rv.picReProcess)
                     End Sub),
                 Function() Rows().Contains("c.jpg:Watermarked, OK"),
                 CloseReview())

        Assert.StartsWith("File with the same name had been previously marked for deletion with Photo Manager.", sMsgs)
        Assert.True(bPreviews)
        Assert.Equal(New Size(100, 50).ToString, sFull)
        Using bmp As New Bitmap(sTargetA)
            Assert.Equal(New Size(100, 50), bmp.Size)
        End Using
        Assert.Equal(Path.Combine(sWork, "src", "a.jpg") & "|" & sTargetA, sExif)
        ' The codes are sorted before comparing, so the order they were added in does not matter.
        Assert.Equal(New Integer() {1, 2, 7, 9, 11}, rv.ProcessedFiles(Path.Combine(sWork, "src", "a.jpg").ToLower).ProcessingResults.OrderBy(Function(i) i))
        Assert.Equal("b.jpg:Watermarked, OK:1,c.jpg:Watermarked, OK:3,d.jpg:Skipped (Deleted):1,e.jpg:Resize Failed, Watermark Failed, OK:2", sRows)
        Using bmp As New Bitmap(Path.Combine(sWork, "out", "2016", "11", "c.jpg"))
            ' Reprocessing c overwrote the 10x10 file already in its target with the 100x60 photo.
            ' It was not resized, because its long edge is already 100.
            Assert.Equal(New Size(100, 60), bmp.Size)
        End Using
    End Sub

#End Region

#Region "Share set"

    <Fact>
    Public Sub ShareSetWritesTheCheckedPhotosFlatWithTheChosenOptions()
        ' Tag 315 is the artist, used here to check that EXIF removal drops it too.
        MakePhoto("src/a.jpg", 400, 200, Tag(36867, "2015:03:04 10:11:12"), Tag(274, CUShort(6)), Tag(315, "Bob"))
        MakePhoto("src/b.jpg", 100, 60, Tag(36867, "2016:11:12 10:11:12"))
        StartAndCheck()
        Dim sShare As String = Path.Combine(sWork, "share")
        Directory.CreateDirectory(sShare)
        Dim sRefused As String = ""
        ' The first OK is refused because no share folder is set yet. After the folder is chosen,
        ' the prep form opens again and its OK starts the run.
        RunModal(Sub() ClickOn(fMain.picShare),
                 OnForm(Of picManager.fUploadSetPrep)(Sub(f)
                                                          ClickOn(f.picFixRotation)
                                                          ClickOn(f.picReducePicSize)
                                                          f.txMaxPicWidth.Text = "100"
                                                          ClickOn(f.picWatermark)
                                                          f.txWMText.Text = "WM"
                                                          ClickOn(f.picRemoveEXIF)
                                                          Later(f, Sub() ClickOn(f.picOK))
                                                      End Sub),
                 OnForm(Of picManager.fCustomMsg)(Sub(f)
                                                      sRefused = f.lbMsg01.Text
                                                      f.Close()
                                                  End Sub),
                 OnDialog(Of FolderBrowserDialog)(Sub(d) d.SelectedPath = sShare),
                 OnForm(Of picManager.fUploadSetPrep)(Sub(f) Later(f, Sub() ClickOn(f.picOK))),
                 RunEnded(),
                 Act(Sub()
                         SelectRow("a")
                         Assert.True(rv.picTarget.Image IsNot Nothing)
                     End Sub),
                 CloseReview())

        Assert.StartsWith("Target Folder Missing", sRefused)
        Assert.Equal("a.jpg:Resized, Rotated, Watermarked, OK:1,b.jpg:Watermarked, OK:2", sRows)
        ' Files are written flat: exactly two in the share folder, with no year or month folders.
        Assert.Equal(2, Directory.GetFiles(sShare).Length)
        Using bmp As New Bitmap(Path.Combine(sShare, "a.jpg"))
            Assert.Equal(New Size(50, 100), bmp.Size)
            Assert.True(Stamped(bmp))
        End Using
        ' Remove EXIF leaves no EXIF properties in the shared copy.
        Assert.Equal(0, ExifReader.GetExifData(Path.Combine(sShare, "a.jpg")).Count)
        ' The main window is shown again once the share run and review are over.
        Assert.True(fMain.Visible)
    End Sub

    <Fact>
    Public Sub ShareSetRemovesOnlyTheGPSDataWhenThatIsChosen()
        ' Tag 1 is the GPS latitude reference and 29 the GPS date stamp, beside the artist tag
        ' 315.
        MakePhoto("src/a.jpg", 40, 20, Tag(315, "Bob"), Tag(1, "N"), Tag(29, "2015:03:04"))
        StartAndCheck()
        fMain.ProcessingOptions.Sharing.TargetFolder = sWork
        RunModal(Sub() ClickOn(fMain.picShare),
                 OnForm(Of picManager.fUploadSetPrep)(Sub(f)
                                                          ClickOn(f.picRemoveGPS)
                                                          Later(f, Sub() ClickOn(f.picOK))
                                                      End Sub),
                 RunEnded(), CloseReview())

        Dim cProps As ExifPropertyCollection = ExifReader.GetExifData(Path.Combine(sWork, "a.jpg"))
        ' The artist survives while both GPS tags read empty.
        Assert.Equal("Bob||", cProps(ExifTag.Artist).DisplayValue & "|" & cProps(ExifTag.GPSLatitudeRef).DisplayValue & "|" & cProps(ExifTag.GPSDateStamp).DisplayValue)
    End Sub

#End Region

#Region "Aids"

    ''' <summary>Starts the program, scans the "src" folder of the test (any file size, JPEG and PNG) and checks every photo.</summary>
    Private Sub StartAndCheck()
        StartApp()
        ' Minimum size 0 keeps the tiny test photos from being skipped by the scan; PNG is added
        ' so b.png style files are found.
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 0
        fMain.ConfigOptions.FileSearchOptions.AddExtension("png")
        ScanFolder(Path.Combine(sWork, "src"))
        ' Checking the root node checks every scanned photo below it.
        fMain.trvSourceFiles.Nodes(0).Checked = True
    End Sub

    ''' <summary>Makes iCount photos p1.jpg, p2.jpg ... in the "src" folder, then StartAndCheck.</summary>
    Private Sub StartAndCheckPhotos(iCount As Integer, iWidth As Integer, iHeight As Integer)
        For i As Integer = 1 To iCount
            MakePhoto("src/p" & i & ".jpg", iWidth, iHeight)
        Next
        StartAndCheck()
    End Sub

    ''' <summary>
    ''' Five checked photos for the review: a turned and resized, b plain, c whose target exists,
    ''' d whose target was deleted before, e a broken JPEG that fails resizing and watermarking.
    ''' </summary>
    Private Sub MakeReviewSet()
        MakePhoto("src/a.jpg", 400, 200, Tag(36867, "2015:03:04 10:11:12"), Tag(274, CUShort(6)))
        For Each s As String In {"b", "c", "d"}
            MakePhoto("src/" & s & ".jpg", 100, 60, Tag(36867, "2016:11:12 10:11:12"))
        Next
        File.WriteAllBytes(Path.Combine(sWork, "src", "e.jpg"), New Byte() {&HFF, &HD8, &HFF, &HD9, 1, 2, 3, 4})
        ' c is dated 2016-11, so its target is made in advance at out\2016\11 and counts as
        ' already existing.
        MakePhoto("out/2016/11/c.jpg", 10, 10)
        StartAndCheck()
        ' d's would-be target is registered as deleted, keyed by its lowercased path like the
        ' program's own entries.
        fMain.DeletedPhotos(Path.Combine(sWork, "out", "2016", "11", "d.jpg").ToLower) = New clsDeletedPic
        With fMain.ProcessingOptions
            .TargetFolder = Path.Combine(sWork, "out")
            .FixRotation = True
            .ReduceImageSize = True
            .MaxLongEdge = 100
        End With
        fMain.ProcessingOptions.WatermarkOptions.CustomText = "WM"
    End Sub

    ''' <summary>A step that waits for the review window's run to end, for 20 seconds at most.</summary>
    Private Function RunEnded() As Func(Of Boolean)
        ' The stopwatch starts the first time the review is seen visible, so the 20 seconds count
        ' from then, not from when the step was built.
        Dim swWait As Stopwatch = Nothing
        Return Function()
                   ' The newest review window, if several have been opened.
                   rv = Application.OpenForms.OfType(Of picManager.fReview).LastOrDefault
                   If rv Is Nothing OrElse Not rv.Visible Then Return False
                   If swWait Is Nothing Then swWait = Stopwatch.StartNew
                   ' Also returns True after 20 seconds, so a run that never reports "Ready" does
                   ' not hold the test; the assertions then fail instead.
                   Return rv.sbarStatus.Text = "Ready" OrElse swWait.Elapsed.TotalSeconds > 20
               End Function
    End Function

    ''' <summary>A step that waits for the first row of the review's run, then runs oAct.</summary>
    Private Function OnFirstRow(oAct As Action) As Func(Of Boolean)
        Return Function()
                   rv = Application.OpenForms.OfType(Of picManager.fReview).LastOrDefault
                   If rv Is Nothing OrElse rv.lstPicList.Items.Count = 0 Then Return False
                   oAct()
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' A step that keeps the review's rows and status, then closes it; a run still going asks
    ''' first, and is stopped.
    ''' </summary>
    Private Function CloseReview() As Func(Of Boolean)
        ' Rows and status are taken and the close requested only on the first call. Later calls
        ' just answer any message box and poll.
        Dim bClosing As Boolean = False
        Return Function()
                   If Not bClosing Then
                       sRows = Rows()
                       sStats = rv.sbarProcStats.Text
                       Later(rv, Sub() rv.Close())
                       bClosing = True
                   End If
                   ' The stop confirmation shows as a message box, found by its form type name.
                   ' Setting DialogResult to Yes closes it with that answer.
                   Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.GetType.Name = "MessageBoxForm" AndAlso o.Visible)
                   If f IsNot Nothing Then f.DialogResult = DialogResult.Yes
                   Return Not rv.Visible
               End Function
    End Function

    ''' <summary>The review rows as "name:status:messages", or only the names without extension.</summary>
    Private Function Rows(Optional bNames As Boolean = False) As String
        ' For example, a row gives "a.jpg:OK:0" in full form and "a" with bNames.
        Return String.Join(If(bNames, " ", ","), rv.lstPicList.Items.Cast(Of ListViewItem).Select(
            Function(i) If(bNames, Path.GetFileNameWithoutExtension(i.Text), i.Text & ":" & i.SubItems(1).Text & ":" & i.SubItems(2).Text)))
    End Function

    ''' <summary>Selects the review row of src\sName.jpg alone, as a click on it does.</summary>
    Private Sub SelectRow(sName As String)
        rv.lstPicList.SelectedItems.Clear()
        ' Items are looked up by key, which is the lowercased full source path.
        rv.lstPicList.Items(Path.Combine(sWork, "src", sName & ".jpg").ToLower).Selected = True
    End Sub

    ''' <summary>True when the default watermark (light text, bottom right) lies on the blue part of the picture.</summary>
    Private Shared Function Stamped(bmp As Bitmap) As Boolean
        ' Scans from 70% of the width to the right edge over the lower half. For a 50x100 picture
        ' that is x 35..49 and y 50..99, which lies on blue.
        For x As Integer = bmp.Width * 7 \ 10 To bmp.Width - 1
            For y As Integer = bmp.Height \ 2 To bmp.Height - 1
                ' Blue has little red, so a pixel with red above 100 there is taken as the light
                ' watermark.
                If bmp.GetPixel(x, y).R > 100 Then Return True
            Next
        Next
        Return False
    End Function

#End Region

End Class
