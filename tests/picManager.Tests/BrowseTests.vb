Imports System.IO
Imports Xunit
Imports ExifUtils

''' <summary>
''' Browse: scan a folder into the photo tree, check photos, show a photo and its details, full
''' screen, grid view and the photo index, each from the program's start on a folder the test makes.
''' </summary>
Public Class BrowseTests
    Inherits AppTestBase

    ''' <summary>
    ''' Lake.JPG (landscape, details, GPS), b.jpg (portrait), tiny.jpg (below the minimum size),
    ''' notes.txt, Sub\c.jpg (orientation 6: mismatch), Sub\deeper\D.JPG and an empty folder.
    ''' </summary>
    Private Sub MakeFolder()
        ' The GPS tags give N 48°30'0" and W 2°15'0", which the geo button later shows as 48.5,
        ' -2.25. The exposure rationals 1/250 and 28/10 show as 1/250 and f/2.8 in the details.
        MakePhoto("Lake.JPG", 480, 320, Tag(36867, "2015:06:01 10:20:30"), Tag(315, "Ann Author"), Tag(800, "Lake Title"),
                  Tag(274, CUShort(1)), Tag(271, "Canon"), Tag(272, "EOS 5D"), Tag(42036, "EF 50mm"),
                  Tag(33434, New Rational(Of UInteger)(1, 250)), Tag(33437, New Rational(Of UInteger)(28, 10)), Tag(34855, CUShort(200)),
                  Tag(1, "N"), Tag(2, {New Rational(Of UInteger)(48, 1), New Rational(Of UInteger)(30, 1), New Rational(Of UInteger)(0, 1)}),
                  Tag(3, "W"), Tag(4, {New Rational(Of UInteger)(2, 1), New Rational(Of UInteger)(15, 1), New Rational(Of UInteger)(0, 1)}))
        ' Portrait-shaped at 320 x 480 with orientation 1, so the grid lists it as Portrait.
        MakePhoto("b.jpg", 320, 480, Tag(36867, "2019:01:02 03:04:05"), Tag(315, "Bob"), Tag(274, CUShort(1)))
        ' An 8 x 8 JPEG with no tags stays under the MinimumSize of 1000 that StartAndScan sets.
        ' It is left out until the search options drop the size limit.
        MakePhoto("tiny.jpg", 8, 8)
        ' At 5000 bytes it passes the size limit, so its absence from the tree shows that the
        ' extension filter drops it, not the size.
        File.WriteAllText(Path.Combine(sWork, "notes.txt"), New String("x"c, 5000))
        ' Landscape pixels with orientation 6 give the grid's Mismatch state.
        MakePhoto(Path.Combine("Sub", "c.jpg"), 480, 320, Tag(36867, "2010:03:04 05:06:07"), Tag(274, CUShort(6)))
        MakePhoto(Path.Combine("Sub", "deeper", "D.JPG"), 480, 320, Tag(36867, "2016:07:08 09:10:11"), Tag(274, CUShort(1)))
        ' No tree node is expected for this folder: the folder count covers only the root, Sub and
        ' deeper.
        Directory.CreateDirectory(Path.Combine(sWork, "empty"))
    End Sub

    ''' <summary>Starts the program, makes the folder and scans it with the given options.</summary>
    Private Sub StartAndScan(bSubFolders As Boolean)
        StartApp()
        MakeFolder()
        ' The options are set on the running window's ConfigOptions, so they can only be set after
        ' StartApp has created fMain.
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 1000
        fMain.ConfigOptions.FileSearchOptions.IncludeSubFolders = bSubFolders
        ScanFolder(sWork)
    End Sub

    ''' <summary>The tree as text: each node's Text with its children in brackets, the root as ROOT.</summary>
    Private Function TreeText(Optional nd As TreeNode = Nothing) As String
        ' The scan root is node 0. An empty tree gives "".
        If nd Is Nothing Then Return If(fMain.trvSourceFiles.Nodes.Count = 0, "", TreeText(fMain.trvSourceFiles.Nodes(0)))
        ' The root's Text is the full temporary path, asserted separately, so it is replaced to
        ' keep the expected strings independent of that path.
        Dim sText As String = If(nd.Level = 0, "ROOT", nd.Text)
        If nd.Nodes.Count = 0 Then Return sText
        ' Children are joined in tree order, so the expected strings also check order. For
        ' example, in "ROOT[Sub[deeper[D.JPG] c.jpg] b.jpg Lake.JPG]" folders come before files at
        ' each level.
        Return sText & "[" & String.Join(" ", nd.Nodes.Cast(Of TreeNode).Select(Function(n) TreeText(n))) & "]"
    End Function

    Private Function Node(sRelPath As String) As TreeNode
        ' Find matches node keys with searchAllChildren on. Keys are full paths, so the relative
        ' path is joined to sWork. Single fails the test if no node or several nodes match.
        Return fMain.trvSourceFiles.Nodes.Find(Path.Combine(sWork, sRelPath), True).Single
    End Function

    ' ---- Job 1: select a folder and scan it -------------------------------------------------

    <Fact>
    Public Sub ScanShowsFoldersAndMatchingPhotosWithCounts()
        StartAndScan(True)

        ' notes.txt, tiny.jpg and the empty folder are all absent, and Sub is expanded down to
        ' deeper.
        Assert.Equal("ROOT[Sub[deeper[D.JPG] c.jpg] b.jpg Lake.JPG]", TreeText())
        Assert.Equal(sWork, fMain.trvSourceFiles.Nodes(0).Text)
        ' Four files (D.JPG, c.jpg, b.jpg and Lake.JPG) in three folders (the root, Sub and
        ' deeper).
        Assert.Equal("4 FILES IN 3 FOLDERS", fMain.lbTrvFolderFile01.Text)
        Assert.Equal("Ready", fMain.sbarStatus.Text)

        ' The source button's folder dialog, cancelled, keeps the folder.
        RunModal(Sub() ClickOn(fMain.picSourceSelect),
                 Function()
                     ' The folder dialog is found by its caption while visible. Setting
                     ' DialogResult closes it as Cancel, and the step reports whether a dialog was
                     ' there to answer.
                     Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Text = "Browse For Folder" AndAlso o.Visible)
                     If f IsNot Nothing Then f.DialogResult = DialogResult.Cancel
                     Return f IsNot Nothing
                 End Function)
        ' The cancel is reported with code 423 in the exception status panel, not as an error
        ' dialog.
        Assert.Equal("Operation Canceled By User (423)", fMain.sbarExMsg.Text)
        Assert.Equal(sWork, fMain.txSourcePath.Text)
    End Sub

    <Fact>
    Public Sub SubFoldersOptionAndSearchOptionsRescan()
        StartAndScan(False)
        ' Without sub-folders only the two root photos that pass the size and extension filters
        ' are listed.
        Assert.Equal("ROOT[b.jpg Lake.JPG]", TreeText())
        ' e.jpg is created after the scan, under a folder name containing a dot. It can only
        ' appear through a fresh scan, and it must be treated as a folder, not as a file with
        ' extension ".5".
        MakePhoto(Path.Combine("Sub", "v1.5", "e.jpg"), 480, 320)

        ' The label toggles IncludeSubFolders, which starts a new scan. The title text together
        ' with a hidden wait indicator marks the end of that scan.
        ClickOn(fMain.lbSubFoldersInclude)
        WaitFor(Function() fMain.lbTrvTitle.Text = "FOLDER / FILE COUNT:" AndAlso Not fMain.sbarWait.Visible)
        Assert.Equal("ROOT[Sub[deeper[D.JPG] v1.5[e.jpg] c.jpg] b.jpg Lake.JPG]", TreeText())

        ' Search options: no size limit brings in the tiny photo.
        RunModal(Sub() ClickOn(fMain.picSrchOptions),
                 OnForm(Of picManager.srchOptions)(Sub(f)
                                                       ' The custom size choice lifts the size limit, which
                                                       ' lets the 8 x 8 tiny.jpg in, while notes.txt stays
                                                       ' out.
                                                       ClickOn(f.lbSizeCustom)
                                                       ClickOn(f.picSave)
                                                   End Sub))
        WaitFor(Function() fMain.lbTrvTitle.Text = "FOLDER / FILE COUNT:" AndAlso Not fMain.sbarWait.Visible)
        Assert.Equal("ROOT[Sub[deeper[D.JPG] v1.5[e.jpg] c.jpg] b.jpg Lake.JPG tiny.jpg]", TreeText())
    End Sub

    <Fact>
    Public Sub RefreshScansAgain()
        StartAndScan(False)
        ' Created after the first scan, so only the refresh can add it.
        MakePhoto("new.jpg", 480, 320)

        ClickOn(fMain.picRefreshSearch)
        WaitFor(Function() fMain.lbTrvTitle.Text = "FOLDER / FILE COUNT:" AndAlso Not fMain.sbarWait.Visible)

        Assert.Equal("ROOT[b.jpg Lake.JPG new.jpg]", TreeText())
        ' Subfolders stay off, so the three root photos are counted in one folder.
        Assert.Equal("3 FILES IN 1 FOLDERS", fMain.lbTrvFolderFile01.Text)
    End Sub

    ''' <summary>
    ''' Cancel while the file scan runs: it is clicked the moment the folder pass ends, when the
    ''' sub-folders' files are not scanned yet.
    ''' </summary>
    <Fact>
    Public Sub CancelStopsTheFileScan()
        StartApp()
        MakeFolder()
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 1000
        fMain.ConfigOptions.FileSearchOptions.IncludeSubFolders = True
        ' The click fires the moment the status turns to the file pass, on the UI thread that
        ' raises TextChanged.
        AddHandler fMain.sbarStatus.TextChanged, Sub()
                                                     If fMain.sbarStatus.Text = "Searching For Files ..." Then ClickOn(fMain.picCancel)
                                                 End Sub
        fMain.iLicLevel = 1
        ' Typing the path into the box starts the scan here; no ScanFolder call is made.
        fMain.txSourcePath.Text = sWork
        ' "Ready" with the wait indicator hidden is the end state after a cancel.
        WaitFor(Function() fMain.sbarStatus.Text = "Ready" AndAlso Not fMain.sbarWait.Visible)

        Assert.Equal("Search Canceled", fMain.lbTrvFolderFile01.Text)
        ' Only the absence of Sub is asserted; the root photos may or may not have been listed
        ' before the cancel.
        Assert.DoesNotContain("Sub", TreeText())
    End Sub

    ''' <summary>Also changing the search options while a scan runs cancels it and scans again.</summary>
    <Fact>
    Public Sub ChangedOptionsRestartARunningScan()
        StartApp()
        MakeFolder()
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 1000
        ' The restarted scan sets the same status again. Without this flag the handler would click
        ' a second time and switch sub-folders back off.
        Dim bDone As Boolean = False
        AddHandler fMain.sbarStatus.TextChanged, Sub()
                                                     If fMain.sbarStatus.Text = "Searching For Files ..." AndAlso Not bDone Then
                                                         bDone = True
                                                         ' IncludeSubFolders starts off here, so this click
                                                         ' turns it on mid-scan. The final tree therefore
                                                         ' contains Sub.
                                                         ClickOn(fMain.lbSubFoldersInclude)
                                                     End If
                                                 End Sub
        ScanFolder(sWork)
        ' Waiting for Sub to appear keeps the end of the cancelled first scan, which also meets
        ' the other two conditions, from ending the wait too early.
        WaitFor(Function() TreeText().Contains("Sub") AndAlso fMain.lbTrvTitle.Text = "FOLDER / FILE COUNT:" AndAlso Not fMain.sbarWait.Visible)

        ' The restarted scan gives the same tree as a full scan with sub-folders.
        Assert.Equal("ROOT[Sub[deeper[D.JPG] c.jpg] b.jpg Lake.JPG]", TreeText())
    End Sub

    ''' <summary>The saved start folder of the defaults is typed in at start.</summary>
    <Fact>
    Public Sub StartTakesTheSavedSourceFolder()
        ' AppTestBase moved the application data folder away, so its folder is created before the
        ' defaults file is written into it.
        Directory.CreateDirectory(Path.GetDirectoryName(AppFile("datDefaults.bin")))
        Dim oDefaults As New clsConfigOptions
        oDefaults.FileSearchOptions.SourceFolder = sWork
        ' Written before StartApp, so the program finds it when it starts.
        clsConfigOptions.SerializeOptions(oDefaults, AppFile("datDefaults.bin"))

        StartApp()

        Assert.Equal(sWork, fMain.txSourcePath.Text)
    End Sub

    ' ---- Job 2: check photos ----------------------------------------------------------------

    <Fact>
    Public Sub CheckingAFolderChecksItsPhotosAndCounts()
        StartAndScan(True)

        ' Checking a folder node cascades to the photos beneath it, including those in nested
        ' folders.
        Node("Sub").Checked = True

        Assert.True(Node(Path.Combine("Sub", "deeper", "D.JPG")).Checked)
        Assert.True(Node(Path.Combine("Sub", "c.jpg")).Checked)
        ' Only part of the root's photos are checked, so the root shows the intermediate state.
        Assert.Equal(clsTrvTag.STATE_INTERMEDIATE, CType(fMain.trvSourceFiles.Nodes(0).Tag, clsTrvTag).NodeState)
        ' Two photos are checked: c.jpg and D.JPG.
        Assert.Equal("Selected File Count: 2", fMain.lbCheckedCount.Text)
        Assert.True(fMain.picProcessChecked.Enabled)

        ' Date filter from 2012: only D.JPG (2016) counts.
        ClickOn(fMain.lbFilterByDate)
        fMain.dtpickStartDate.Value = New Date(2012, 1, 1)
        ' Setting Value alone does not raise CloseUp, and the count is recomputed on CloseUp, so
        ' the event is raised directly.
        Fire(fMain.dtpickStartDate, "OnCloseUp", EventArgs.Empty)
        ' c.jpg (2010) falls before the start date of 2012 and D.JPG (2016) does not, giving 1.
        Assert.Equal("Selected File Count: 1", fMain.lbCheckedCount.Text)

        ' Processing extension .jpg off: none counts.
        fMain.lstProcExt.Items(".jpg").Checked = False
        Assert.Equal("Selected File Count: 0", fMain.lbCheckedCount.Text)
        Assert.False(fMain.picProcessChecked.Enabled)
    End Sub

    ''' <summary>A right-click on a date box opens the presets; a preset sets the range and counts again.</summary>
    <Fact>
    Public Sub DateBoxPresetsSetTheRangeAndCount()
        StartAndScan(True)
        Node("Sub").Checked = True
        ClickOn(fMain.lbFilterByDate)
        Assert.Equal("Selected File Count: 2", fMain.lbCheckedCount.Text)

        ' The same right-click preset is applied to the start box and then to the end box.
        For Each oBox In {fMain.txStartDate, fMain.txEndDate}
            XClick(oBox, 3)
            Assert.True(fMain.mnuDRangeContext.Visible, oBox.Name)
            ' The item is clicked at the centre of its bounds, taken relative to the context menu.
            Dim rItem As Rectangle = fMain.mnuThisMonth.Bounds
            XClick(fMain.mnuDRangeContext, 1, New Point(rItem.X + rItem.Width \ 2, rItem.Y + rItem.Height \ 2))
        Next

        ' The This Month preset starts one month before today.
        Assert.Equal(Now.AddMonths(-1).ToShortDateString, fMain.txStartDate.Text)
        ' Neither the 2010 nor the 2016 photo falls in the last month, so nothing counts.
        Assert.Equal("Selected File Count: 0", fMain.lbCheckedCount.Text)
    End Sub

    ' ---- Job 3: show a photo, More Info, EXIF, geo -------------------------------------------

    <Fact>
    Public Sub SelectingAPhotoShowsItWithItsDetails()
        StartAndScan(False)
        Dim sDrawn As New List(Of String)
        ' Clearing on AfterSelect leaves only the nodes drawn after the selection in the list.
        ' DrawNode is raised only while the tree is owner-drawn.
        AddHandler fMain.trvSourceFiles.AfterSelect, Sub() sDrawn.Clear()
        AddHandler fMain.trvSourceFiles.DrawNode, Sub(s, e) sDrawn.Add(e.Node.Text)

        fMain.trvSourceFiles.SelectedNode = Node("Lake.JPG")

        ' Once the photo shows, the whole tree is drawn again, not only the selected row.
        WaitFor(Function() sDrawn.Contains("b.jpg"), 5)
        Assert.NotNull(fMain.picPhoto.Image)
        Assert.Equal("Lake Title", fMain.lbPicTitle.Text)
        ' The info line shows the taken date without its time, and it combines make and model with
        ' the lens after a slash.
        Assert.Equal("Author: Ann Author | Camera/Lens: Canon EOS 5D/EF 50mm" & vbCrLf & "Date Taken: " & New Date(2015, 6, 1).ToShortDateString &
                     " | Dimensions: 480 x 320 | Shutter Speed: 1/250 | Aperture: f/2.8 | ISO: 200", fMain.lbPicInfo.Text)
        For Each pic In {fMain.picExifInfo, fMain.picFullScreen, fMain.picGeoLocation, fMain.picRotateLeft, fMain.picRotateRight,
                         fMain.picDateTaken, fMain.picAuthor, fMain.picTitle, fMain.picWatermark, fMain.picMoreInfo, fMain.picDelete}
            Assert.True(pic.Enabled, pic.Name)
        Next
    End Sub

    <Fact>
    Public Sub MoreInfoExifAndGeoButtons()
        StartAndScan(False)
        fMain.trvSourceFiles.SelectedNode = Node("Lake.JPG")

        Dim sMore As String = "", sExif As String = "", sExif2 As String = ""
        ' The steps run in order: the More Info dialog is read and opens the EXIF dialog from its
        ' own button, then the EXIF dialog is read and closed.
        RunModal(Sub() ClickOn(fMain.picMoreInfo),
                 OnForm(Of picManager.fMoreInfo)(Sub(f)
                                                     sMore = String.Join("|", f.lbTitle.Text, f.lbAuthor.Text, f.lbCamera.Text, f.lbLens.Text, f.lbTaken.Text,
                                                                         f.lbDimensions.Text, f.lbShutterSpeed.Text, f.lbAperture.Text, f.lbISO.Text, f.lbLUQuality.Text)
                                                     ClickOn(f.picExifInfo)
                                                 End Sub),
                 OnForm(Of picManager.fExifInfo)(Sub(f)
                                                     sExif = ExifRows(f)
                                                     ClickOn(f.picClose)
                                                 End Sub))
        ' Unlike the main window's info line, More Info shows the taken date with its time.
        Assert.Equal("Lake Title|Ann Author|Canon EOS 5D|EF 50mm|" & New Date(2015, 6, 1, 10, 20, 30).ToString &
                     "|480 x 320|1/250|f/2.8|200|90%", sMore)
        ' The author written under tag 315 is listed as Artist.
        Assert.Contains("Artist=Ann Author", sExif)

        RunModal(Sub() ClickOn(fMain.picExifInfo),
                 OnForm(Of picManager.fExifInfo)(Sub(f)
                                                     sExif2 = ExifRows(f)
                                                     ClickOn(f.picClose)
                                                 End Sub))
        ' The EXIF dialog opened from the main window must list exactly the same rows as the one
        ' opened from More Info.
        Assert.Equal(sExif, sExif2)

        ClickOn(fMain.picGeoLocation)
        ' Opened() holds what the program has opened since the last RecordOpened call; the geo
        ' button opens a map link.
        WaitFor(Function() Opened().Length > 0)
        ' 48 + 30/60 = 48.5 north, and 2 + 15/60 = 2.25 made negative for W.
        Assert.Equal("https://maps.google.com/maps?q=48.5, -2.25", Opened().Trim)
    End Sub

    ''' <summary>
    ''' The geo button on photos whose EXIF is big-endian and little-endian, in a first-level folder
    ''' with capitals: 43°44'18.24" N, 7°25'28.56" E.
    ''' </summary>
    <Fact>
    Public Sub GeoReadsBigEndianExif()
        StartApp()
        ' The pairs are numerator and denominator per part. Latitude: 43 + 44/60 + (456/25 =
        ' 18.24)/3600 = 43.7384. Longitude: 7 + 25/60 + (714/25 = 28.56)/3600 = 7.4246.
        MakeBigEndianGpsPhoto(Path.Combine("Trip", "Motorola.jpg"), "N", {43, 1, 44, 1, 456, 25}, "E", {7, 1, 25, 1, 714, 25})
        MakePhoto(Path.Combine("Trip", "intel.jpg"), 480, 320,
                  Tag(1, "N"), Tag(2, {New Rational(Of UInteger)(43, 1), New Rational(Of UInteger)(44, 1), New Rational(Of UInteger)(456, 25)}),
                  Tag(3, "E"), Tag(4, {New Rational(Of UInteger)(7, 1), New Rational(Of UInteger)(25, 1), New Rational(Of UInteger)(714, 25)}))
        fMain.ConfigOptions.FileSearchOptions.MinimumSize = 1000
        fMain.ConfigOptions.FileSearchOptions.IncludeSubFolders = True
        ScanFolder(sWork)

        For Each sName In {"Motorola.jpg", "intel.jpg"}
            ' Recording is reset for each photo, so Opened() holds only this photo's link.
            RecordOpened()
            fMain.trvSourceFiles.SelectedNode = Node(Path.Combine("Trip", sName))
            ClickOn(fMain.picGeoLocation)
            WaitFor(Function() Opened().Length > 0)
            ' The coordinates after the last "=" are split at the comma. Val reads each number,
            ' skipping the leading space, and the result is rounded to 4 places so both byte
            ' orders must decode to the same position.
            Dim aPos() As Decimal = Opened().Trim.Split("="c).Last.Split(","c).Select(Function(s) Math.Round(CDec(Val(s)), 4)).ToArray
            Assert.Equal({43.7384D, 7.4246D}, aPos)
        Next
    End Sub

    Private Shared Function ExifRows(f As picManager.fExifInfo) As String
        ' One "name=value" per EXIF row, from the item text and its first sub-item, joined by ";".
        Return String.Join(";", f.lstExif.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text))
    End Function

    ''' <summary>With "show photo" off a photo shows its details only, and no preview actions.</summary>
    <Fact>
    Public Sub ShowPhotoOffShowsDetailsWithoutPreview()
        StartAndScan(False)
        ' Clicking the button turns photo display off before anything is selected.
        ClickOn(fMain.picShowPhoto)

        fMain.trvSourceFiles.SelectedNode = Node("Lake.JPG")

        ' No image is loaded, yet the title and EXIF button still work from the photo's details.
        Assert.Null(fMain.picPhoto.Image)
        Assert.Equal("Lake Title", fMain.lbPicTitle.Text)
        Assert.False(fMain.picFullScreen.Enabled)
        Assert.False(fMain.picRotateLeft.Enabled)
        Assert.True(fMain.picExifInfo.Enabled)
    End Sub

    ' ---- Job 4: full screen -----------------------------------------------------------------

    <Fact>
    Public Sub FullScreenOpensAndClosesOnAClick()
        StartAndScan(False)
        fMain.trvSourceFiles.SelectedNode = Node("b.jpg")

        Dim oSize As Size
        RunModal(Sub() ClickOn(fMain.picFullScreen),
                 OnForm(Of picManager.fFullScreen)(Sub(f)
                                                       ' The image keeps the file's own 320 x 480 size,
                                                       ' unscaled.
                                                       oSize = f.picFullScreen.Image.Size
                                                       Assert.Equal(Screen.PrimaryScreen.Bounds, f.Bounds)
                                                       ' A click on the image closes the full-screen form.
                                                       ClickOn(f.picFullScreen)
                                                   End Sub))

        Assert.Equal(New Size(320, 480), oSize)
        Assert.Empty(Application.OpenForms.OfType(Of picManager.fFullScreen))
    End Sub

    ' ---- Job 5: grid view -------------------------------------------------------------------

    <Fact>
    Public Sub GridListsSortsAndSynchsChecks()
        StartAndScan(True)
        Node("Sub").Checked = True
        ' The grid loads in the background. Four rows means every photo of the sub-folder scan is
        ' in it before it is opened.
        WaitFor(Function() fMain.fGrid IsNot Nothing AndAlso fMain.fGrid.lstPicList.Items.Count = 4)

        Dim sRows As String = "", sSorted As String = "", sMenu As String = "", sShown As String = ""
        Dim bStatusBar As Boolean = False
        OpenGrid(Sub(f)
                     sRows = GridRows(f)
                     bStatusBar = f.sbarStatus.Visible
                     ' Column 4 holds the taken date, so the sort gives c.jpg (2010), Lake.JPG
                     ' (2015), D.JPG (2016), b.jpg (2019).
                     Fire(f.lstPicList, "OnColumnClick", New ColumnClickEventArgs(4))
                     sSorted = String.Join(" ", f.lstPicList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                     ' Grid rows are keyed by the lower-cased full path.
                     f.lstPicList.Items(Path.Combine(sWork, "b.jpg").ToLower).Checked = True
                     ' The menu's counts are filled in when it opens, so Opening is raised before
                     ' its item texts are read.
                     Fire(f.ctmnuGridMenu, "OnOpening", New ComponentModel.CancelEventArgs)
                     ' Portrait 1 (b.jpg), Mismatch 1 (c.jpg), Landscape 2 (Lake.JPG, D.JPG).
                     sMenu = f.mnuCheckAllPortrait.Text & "|" & f.mnuCheckAllMismatch.Text & "|" & f.mnuCheckAllLandscape.Text
                     ' Unchecks c.jpg, the only mismatch.
                     f.mnuUnCheckAllMismatch.PerformClick()
                     f.lstPicList.Items(Path.Combine(sWork, "Lake.JPG").ToLower).Selected = True
                     ' Checks the selected Lake.JPG. Selecting the row has also shown it in the
                     ' main window, whose title is read next.
                     f.mnuCheckAllSelected.PerformClick()
                     sShown = fMain.lbPicTitle.Text
                 End Sub)

        ' The folder column is relative to the scanned folder: ".." for the root, then the
        ' sub-path, built with the platform separator.
        Dim sRoot As String = ".." & Path.DirectorySeparatorChar
        ' c.jpg and D.JPG carry the checks from the earlier Sub node check. The author column is
        ' empty where tag 315 was never written.
        Assert.Equal(String.Join(vbLf,
            "|b.jpg|..|Portrait|" & New Date(2019, 1, 2, 3, 4, 5).ToString & "|Bob",
            "x|c.jpg|" & sRoot & "Sub|Mismatch|" & New Date(2010, 3, 4, 5, 6, 7).ToString & "|",
            "x|D.JPG|" & sRoot & Path.Combine("Sub", "deeper") & "|Landscape|" & New Date(2016, 7, 8, 9, 10, 11).ToString & "|",
            "|Lake.JPG|..|Landscape|" & New Date(2015, 6, 1, 10, 20, 30).ToString & "|Ann Author"), sRows)
        Assert.True(bStatusBar)
        Assert.Equal("c.jpg Lake.JPG D.JPG b.jpg", sSorted)
        Assert.Equal("Check All 'Portrait' (1)|Check All 'Mismatch' (1)|Check All 'Landscape' (2)", sMenu)
        Assert.Equal("Lake Title", sShown)
        ' The grid's check changes reach the tree: b.jpg and Lake.JPG are added and c.jpg is
        ' removed, leaving three.
        Assert.True(Node("b.jpg").Checked)
        Assert.False(Node(Path.Combine("Sub", "c.jpg")).Checked)
        Assert.True(Node(Path.Combine("Sub", "deeper", "D.JPG")).Checked)
        Assert.True(Node("Lake.JPG").Checked)
        Assert.Equal("Selected File Count: 3", fMain.lbCheckedCount.Text)
    End Sub

    ''' <summary>Opens the grid from its button once it has loaded, runs oAct on it and closes it.</summary>
    Private Sub OpenGrid(oAct As Action(Of picManager.fGridView))
        ' Set by the grid step; it also stops the clicking loop.
        Dim bSeen As Boolean = False
        RunModal(Sub()
                     ' The button opens the grid only once it has loaded.
                     Dim swWait As Stopwatch = Stopwatch.StartNew
                     ' The button opens nothing until the grid has loaded, so it is clicked every
                     ' 20 ms for up to 60 seconds.
                     Do Until bSeen OrElse swWait.Elapsed.TotalSeconds > 60
                         ClickOn(fMain.picGridView)
                         Application.DoEvents()
                         Threading.Thread.Sleep(20)
                     Loop
                 End Sub,
                 OnForm(Of picManager.fGridView)(Sub(f)
                                                     bSeen = True
                                                     oAct(f)
                                                     ClickOn(f.picClose)
                                                 End Sub))
    End Sub

    ''' <summary>The grid's rows by name: check mark, name, folder, orientation, taken date, author.</summary>
    Private Shared Function GridRows(f As picManager.fGridView) As String
        ' Rows are sorted case-insensitively by name, so the text does not depend on the grid's
        ' current sort. Column 5 is left out.
        Return String.Join(vbLf, f.lstPicList.Items.Cast(Of ListViewItem).OrderBy(Function(i) i.SubItems(1).Text, StringComparer.OrdinalIgnoreCase).
                           Select(Function(i) If(i.Checked, "x", "") & "|" & String.Join("|", i.SubItems(1).Text, i.SubItems(2).Text, i.SubItems(3).Text, i.SubItems(4).Text, i.SubItems(6).Text)))
    End Function

    ' ---- Job 6: the photo index -------------------------------------------------------------

    <Fact>
    Public Sub PhotoIndexKeepsBasicInfoAcrossStartsAndDropsGoneFiles()
        StartAndScan(False)
        ' The first run has indexed the folder. Files are then removed and added while the program
        ' is closed.
        CloseApp()
        Dim sLake As String = Path.Combine(sWork, "Lake.JPG"), sB As String = Path.Combine(sWork, "b.jpg")
        File.Delete(sB)
        Dim sNew As String = MakePhoto("new.jpg", 480, 320)

        StartApp()
        ' The index has loaded once a new photo joins it, and is synched once the gone one has left.
        WaitFor(Function() fMain.GetBasicInfo(sNew, False).FullPath = sNew AndAlso fMain.GetBasicInfo(sB, False).FullPath = "")
        ' The program is closed before its index file is read.
        CloseApp()

        ' Index keys are lower-cased full paths.
        Dim cIndex = EXIF_Helper.exifBasicInfo.DeSerializeBInfo(AppFile("phManPicIDX.bin"))
        Assert.Equal({sLake.ToLower, sNew.ToLower}, cIndex.Keys.OrderBy(Function(k) k))
        Assert.Equal("Ann Author", cIndex(sLake.ToLower).Author)
        ' The taken date is parsed from the EXIF text "2015:06:01 10:20:30".
        Assert.Equal(New Date(2015, 6, 1, 10, 20, 30), cIndex(sLake.ToLower).TakenDate)
    End Sub

End Class
