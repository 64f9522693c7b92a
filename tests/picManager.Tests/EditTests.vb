Imports System.IO
Imports System.Reflection
Imports ExifUtils.Exif
Imports ExifUtils.Exif.IO
Imports Xunit

''' <summary>Single-photo edits of the main window and the grid: rotate, synch, date taken, title, author, delete.</summary>
Public Class EditTests
    Inherits AppTestBase

    <Fact>
    Public Sub RotateLeftAndRightTurnTheFileKeepItsExifAndThePreviewAndGridFollow()
        ' A 64 x 32 landscape photo with orientation 1.
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32, Tag(274, CUShort(1)), Tag(36867, "2020:01:02 03:04:05"))

        ' Press fails the test if the click shows any message box.
        Press(fMain.picRotateLeft)
        ' The pixels themselves are turned, 64 x 32 becoming 32 x 64, and the orientation tag
        ' stays 1.
        AssertTurned(sPhoto, 32, 64, Color.Blue)
        ' The rewrite keeps the other EXIF values.
        Assert.Equal("2020:01:02 03:04:05", Exif(sPhoto, ExifTag.DateTimeOriginal))
        Assert.Equal(New Size(32, 64), fMain.picPhoto.Image.Size)
        Assert.Equal("Portrait", GridRow(sPhoto).SubItems(3).Text)

        Press(fMain.picRotateRight)
        ' Turning right after turning left brings back the original size and corner colour.
        AssertTurned(sPhoto, 64, 32, Color.Red)
        Assert.Equal(New Size(64, 32), fMain.picPhoto.Image.Size)
        Assert.Equal("Landscape", GridRow(sPhoto).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub TheGridRotatesAPhotoAndSynchTurnsOneWhoseOrientationTagDisagrees()
        ' Made before the scan so it is listed too. Orientation 6 on landscape pixels makes it a
        ' Mismatch.
        Dim sTurned As String = MakePhoto("b.jpg", 64, 32, Tag(274, CUShort(6)))
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32, Tag(274, CUShort(1)))
        Assert.Equal("Mismatch", GridRow(sTurned).SubItems(3).Text)

        ' Each action runs in its own grid session, opened and closed by InGrid.
        InGrid(Sub(g)
                   SelectRow(g, sPhoto)
                   ClickOn(g.picRotateRight)
               End Sub)
        InGrid(Sub(g)
                   SelectRow(g, sTurned)
                   ' The fix gives the same 32 x 64 result with red top-left as a right turn, so
                   ' orientation 6 is applied as one clockwise turn and then reset to 1.
                   ClickOn(g.picFixExifMismatch)
               End Sub)

        AssertTurned(sPhoto, 32, 64, Color.Red)
        AssertTurned(sTurned, 32, 64, Color.Red)
        Assert.Equal("Portrait", GridRow(sTurned).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub DateTakenIsWrittenFromTheChosenTheFileOrTheOffsetDateAndCancelWritesNothing()
        Dim sPhoto As String = MakePhoto("a.jpg", 64, 32, Tag(36867, "2020:01:02 03:04:05"))
        ' The file's last-write time is the date the "use file date" choice reads.
        File.SetLastWriteTime(sPhoto, New Date(2018, 3, 4, 5, 6, 7))
        ScanAndSelect(sPhoto)

        SetDate(Sub(f)
                    f.optChangeDate.Checked = True
                    f.chkUseFileDate.Checked = True
                    f.chkOffset.Checked = False
                End Sub)
        Assert.Equal("2018:03:04 05:06:07", Exif(sPhoto, ExifTag.DateTimeOriginal))

        SetDate(Sub(f)
                    f.chkUseFileDate.Checked = False
                    ' The offset adds 1 day and 2 hours to 2018:03:04 05:06:07, giving 2018:03:05
                    ' 07:06:07.
                    f.chkOffset.Checked = True
                    f.txDays.Text = "1"
                    f.txHours.Text = "2"
                End Sub)
        Assert.Equal("2018:03:05 07:06:07", Exif(sPhoto, ExifTag.DateTimeOriginal))

        SetDate(Sub(f)
                    f.optNewDate.Checked = True
                    f.dtpicNewDate.Value = New Date(2019, 5, 6, 7, 8, 9)
                End Sub)
        Assert.Equal("2019:05:06 07:08:09", Exif(sPhoto, ExifTag.DateTimeOriginal))
        ' The info line follows the new date, shown without its time.
        Assert.Contains("Date Taken: " & New Date(2019, 5, 6).ToShortDateString, fMain.lbPicInfo.Text)

        ' Cancel must close the dialog without writing; the EXIF date stays as set before.
        RunModal(Sub() ClickOn(fMain.picDateTaken),
                 Answer(Of picManager.fTakenDateSet)(Sub(f)
                                                         f.dtpicNewDate.Value = New Date(2001, 1, 1)
                                                         ClickOn(f.picCancel)
                                                     End Sub), Settled())
        Assert.Equal("2019:05:06 07:08:09", Exif(sPhoto, ExifTag.DateTimeOriginal))
    End Sub

    <Fact>
    Public Sub TitleIsBuiltFromBaseDateAndNumberWrittenAndTheNumberAdvancesInWindowAndGrid()
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32, Tag(36867, "2020:01:02 03:04:05"))

        ' A year of 2020 from the taken date and a first picture number of 001 give "Trip 2020
        ' #001".
        RunModal(Sub() ClickOn(fMain.picTitle), Answer(Of picManager.fNewTitleSetup)(AddressOf TripTitle), Settled())
        Assert.Equal("Trip 2020 #001", Exif(sPhoto, ExifTag.ImageTitle))
        Assert.Equal("Trip 2020 #001", fMain.lbPicTitle.Text)

        InGrid(Sub(g)
                   SelectRow(g, sPhoto)
                   ClickOn(g.picTitle)
               End Sub,
               Answer(Of picManager.fNewTitleSetup)(Sub(f)
                                                        ' The dialog opened from the grid remembers the base
                                                        ' text from the last use.
                                                        Assert.Equal("Trip", f.txTitleBase.Text)
                                                        ClickOn(f.picOK)
                                                    End Sub))
        Assert.Equal("Trip 2020 #002", Exif(sPhoto, ExifTag.ImageTitle))
        ' The last picture number is kept in ConfigOptions and used as the next title's number.
        Assert.Equal(2, fMain.ConfigOptions.EXIFOptions.TitleLastPicNumber)
    End Sub

    <Fact>
    Public Sub AuthorIsWrittenAsArtistAndAnEmptyNameClearsIt()
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32, Tag(315, "Old"))
        ' The batch author box must not be changed by the single-photo author dialog.
        fMain.txAuthor.Text = "Batch Author"

        SetAuthor("Ann Lee")
        Assert.Equal("Ann Lee", Exif(sPhoto, ExifTag.Artist))
        Assert.Contains("Author: Ann Lee", fMain.lbPicInfo.Text)
        Assert.Equal("Batch Author", fMain.ProcessingOptions.EXIFOptions.Author)

        ' An empty name writes an empty Artist, and the info line then drops its Author part.
        SetAuthor("")
        Assert.Equal("", Exif(sPhoto, ExifTag.Artist))
        Assert.DoesNotContain("Author:", fMain.lbPicInfo.Text)
    End Sub

    <Fact>
    Public Sub DeleteRenamesRecordsAndRemovesThePhotoWhichIsNotScannedAgain()
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32)
        ' Recorded before the delete, to compare with the date kept in the delete record.
        Dim dWritten As Date = File.GetLastWriteTime(sPhoto)

        Press(fMain.picDelete)

        Assert.False(File.Exists(sPhoto))
        Assert.True(File.Exists(sPhoto & ".del"))
        ' Deleted photos are keyed by lower-cased path.
        Dim oDel As clsDeletedPic = fMain.DeletedPhotos(sPhoto.ToLower)
        Assert.Equal(sPhoto, oDel.DeletedPath)
        Assert.Equal(dWritten, oDel.PhotoDate)
        ' The record holds exactly one restore entry, whose archive copy must exist on disk.
        Assert.True(File.Exists(oDel.RestoreInfos.Values.Single.ArchivePath))
        Assert.Empty(fMain.trvSourceFiles.Nodes.Find(sPhoto, True))
        ' The grid's string indexer returns Nothing for a missing key, so the row is gone.
        Assert.Null(GridRow(sPhoto))

        ' A rescan must not bring back the photo or list its ".del" file.
        Press(fMain.picRefreshSearch)
        WaitFor(Function() fMain.lbTrvTitle.Text = "FOLDER / FILE COUNT:" AndAlso Not fMain.sbarWait.Visible)
        Assert.Empty(fMain.trvSourceFiles.Nodes.Find(sPhoto, True))
        Assert.Empty(fMain.trvSourceFiles.Nodes.Find(sPhoto & ".del", True))
    End Sub

    <Fact>
    Public Sub ARotationBeforeTheGridIsLoadedShowsNoError()
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32, Tag(274, CUShort(1)))
        ' Clearing the grid reference makes the rotation run as if the grid had not loaded yet.
        fMain.fGrid = Nothing

        Press(fMain.picRotateRight)
        AssertTurned(sPhoto, 32, 64, Color.Red)
    End Sub

    <Fact>
    Public Sub AReadOnlyPhotoIsRefusedWithItsMessageAndLeftAlone()
        Dim sPhoto As String = ScanAndSelect("a.jpg", 64, 32, Tag(315, "Old"))
        File.SetAttributes(sPhoto, FileAttributes.ReadOnly)

        ' The author dialog is never reached; the read-only message with code 5815 is answered OK.
        RunModal(Sub() ClickOn(fMain.picAuthor), OnMsgBox("Read-Only (5815)", DialogResult.OK))
        Assert.Equal("Old", Exif(sPhoto, ExifTag.Artist))
    End Sub

    ' ---- aids ----

    ''' <summary>Makes the photo, starts the program, scans the test folder and selects the photo's node.</summary>
    Private Function ScanAndSelect(sRelPath As String, iWidth As Integer, iHeight As Integer, ParamArray aProps() As ExifProperty) As String
        Return ScanAndSelect(MakePhoto(sRelPath, iWidth, iHeight, aProps))
    End Function

    Private Function ScanAndSelect(sPhoto As String) As String
        StartApp()
        ' A limit of 0 lets the small 64 x 32 test files into the scan.
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 0
        ScanFolder(sWork)
        ' The private loading flag is read by reflection. Selecting a node while the grid still
        ' loads would race with it.
        Dim fLoading As FieldInfo = GetType(picManager.photoManager).GetField("bLoadingGrid", BindingFlags.Instance Or BindingFlags.NonPublic)
        WaitFor(Function() fMain.fGrid IsNot Nothing AndAlso Not CBool(fLoading.GetValue(fMain)))
        ' Node keys are full paths. The first match is taken.
        fMain.trvSourceFiles.SelectedNode = fMain.trvSourceFiles.Nodes.Find(sPhoto, True)(0)
        Return sPhoto
    End Function

    Private Shared Function Exif(sPhoto As String, eTag As ExifTag) As String
        ' The EXIF data is indexed by tag, and the value is returned as its display text.
        Return ExifReader.GetExifData(sPhoto)(eTag).DisplayValue
    End Function

    ''' <summary>The file is iWidth x iHeight with orientation 1 and cTopLeft in its top left corner.</summary>
    Private Shared Sub AssertTurned(sPhoto As String, iWidth As Integer, iHeight As Integer, cTopLeft As Color)
        ' Read through a MemoryStream so the Bitmap does not keep the file open for later edits.
        Using bmp As New Bitmap(New MemoryStream(File.ReadAllBytes(sPhoto)))
            Assert.Equal(New Size(iWidth, iHeight), bmp.Size)
            Dim cPixel As Color = bmp.GetPixel(4, 4)
            ' JPEG compression alters exact colours, so only which of red or blue dominates at (4,
            ' 4) is compared.
            Assert.True(If(cTopLeft = Color.Red, cPixel.R > cPixel.B, cPixel.B > cPixel.R), "top left " & cPixel.ToString)
        End Using
        Assert.Equal("1", Exif(sPhoto, ExifTag.Orientation))
    End Sub

    Private Function GridRow(sPhoto As String) As ListViewItem
        ' Rows are keyed by the lower-cased path. A missing key gives Nothing.
        Return fMain.fGrid.lstPicList.Items(sPhoto.ToLower)
    End Function

    Private Shared Sub SelectRow(g As picManager.fGridView, sPhoto As String)
        ' The selection is cleared first so the grid action applies only to this row.
        g.lstPicList.SelectedItems.Clear()
        g.lstPicList.Items(sPhoto.ToLower).Selected = True
    End Sub

    ''' <summary>Clicks c as a user does; a message box it shows fails the test.</summary>
    Private Shared Sub Press(c As Control)
        RunModal(Sub() ClickOn(c), Settled())
    End Sub

    ''' <summary>A step that waits until no dialog but the grid is open.</summary>
    Private Shared Function Settled() As Func(Of Boolean)
        Return Function()
                   FailOnMessage()
                   ' The grid itself is open as a modal dialog during InGrid, so it is not counted
                   ' as unsettled.
                   Return Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f.Modal AndAlso TypeOf f IsNot picManager.fGridView)
               End Function
    End Function

    ''' <summary>A step that answers the dialog T as OnForm does.</summary>
    Private Shared Function Answer(Of T As Form)(oAct As Action(Of T)) As Func(Of Boolean)
        ' The wrapped step fails at once if a message box appears instead of the expected dialog.
        Dim oStep As Func(Of Boolean) = OnForm(Of T)(oAct)
        Return Function()
                   FailOnMessage()
                   Return oStep()
               End Function
    End Function

    ''' <summary>An open message box fails the test with its text.</summary>
    Private Shared Sub FailOnMessage()
        ' The message box is found by its form type name, and its text is read from a private
        ' field by reflection.
        Dim fMsg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible)
        If fMsg IsNot Nothing Then Throw New Exception(CStr(fMsg.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(fMsg)))
    End Sub

    ''' <summary>Opens the grid, acts in it (aSteps answer the dialogs it opens) and closes it.</summary>
    Private Sub InGrid(oAct As Action(Of picManager.fGridView), ParamArray aSteps() As Func(Of Boolean))
        Dim bDone As Boolean = False
        Dim oSettled As Func(Of Boolean) = Settled()
        Dim cSteps As New List(Of Func(Of Boolean)) From {
            OnForm(Of picManager.fGridView)(Sub(g) Later(g, Sub()
                                                                oAct(g)
                                                                bDone = True
                                                            End Sub))}
        cSteps.AddRange(aSteps)
        cSteps.Add(Function()
                       ' The grid is closed only after oAct has run and no other modal dialog is
                       ' left open, so the dialogs answered by aSteps finish first.
                       If Not (oSettled() AndAlso bDone) Then Return False
                       ClickOn(fMain.fGrid.picClose)
                       Return True
                   End Function)
        ' The grid button opens the grid; the steps are then run for it in the order built above.
        RunModal(Sub() ClickOn(fMain.picGridView), cSteps.ToArray)
    End Sub

    Private Sub SetDate(oChoose As Action(Of picManager.fTakenDateSet))
        RunModal(Sub() ClickOn(fMain.picDateTaken),
                 Answer(Of picManager.fTakenDateSet)(Sub(f)
                                                         oChoose(f)
                                                         ClickOn(f.picOK)
                                                     End Sub), Settled())
    End Sub

    Private Shared Sub TripTitle(f As picManager.fNewTitleSetup)
        f.txTitleBase.Text = "Trip"
        ' Full date off and year on give only the year after the base text, then the picture
        ' number.
        f.chkFullDate.Checked = False
        f.chkYear.Checked = True
        f.chkPicNumber.Checked = True
        ClickOn(f.picOK)
    End Sub

    Private Sub SetAuthor(sName As String)
        RunModal(Sub() ClickOn(fMain.picAuthor),
                 Answer(Of picManager.fAuthor)(Sub(f)
                                                   f.txNewAuthor.Text = sName
                                                   ClickOn(f.picOK)
                                               End Sub), Settled())
    End Sub

End Class
