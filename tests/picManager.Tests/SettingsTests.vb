Imports System.IO
Imports System.Reflection
Imports Xunit
Imports picManager

''' <summary>The defaults dialog, the search options dialog and the help pop-ups.</summary>
Public Class SettingsTests
    Inherits AppTestBase

    ''' <summary>
    ''' Set by the first step Defaults puts in front of every run, so later steps in that run see
    ''' the dialog that is open now; it still points at the last dialog after that dialog closes.
    ''' </summary>
    Private fD As fDefaults

#Region "Defaults"

    ''' <summary>
    ''' The whole dialog session is one RunModal chain that runs in order: an Act works the source
    ''' tab on the dialog's oDefaults, and each Press is followed by an OnDialog that answers the
    ''' folder browser the press opens, then an Act checks what came back.
    ''' </summary>
    <Fact>
    Public Sub DefaultsSourceTabEditsACopyAndShowsItBack()
        StartApp()
        ' A real folder under sWork, so the browser returns an existing path; it differs from
        ' sWork, so the target and source results can be told apart.
        Dim sSource As String = Directory.CreateDirectory(Path.Combine(sWork, "src")).FullName
        Defaults(Act(Sub()
                         ' NotSame on both the options and the nested FileSearchOptions shows the
                         ' dialog edits its own copy down to the search options, which is why the
                         ' Cancel at the end can leave fMain.DefaultOptions untouched.
                         Assert.NotSame(fMain.DefaultOptions, fD.oDefaults)
                         Assert.NotSame(fMain.DefaultOptions.FileSearchOptions, fD.oDefaults.FileSearchOptions)
                         With fD.oDefaults
                             ' Media types map CD/DVD to 2, removable to 1 and hard drive to 0;
                             ' the source path picker is off for CD/DVD and comes back on for the
                             ' hard drive.
                             ClickOn(fD.lbCDVD)
                             Assert.Equal(2, .FileSearchOptions.MediaType)
                             Assert.Equal("optButtonChecked", Img(fD.picCDVD))
                             Assert.False(fD.picSourcePath.Enabled)
                             ClickOn(fD.lbRMedia)
                             Assert.Equal(1, .FileSearchOptions.MediaType)
                             Assert.Equal("optButtonChecked", Img(fD.picRMedia))
                             ClickOn(fD.lbHDrive)
                             Assert.Equal(0, .FileSearchOptions.MediaType)
                             Assert.Equal("optButtonChecked", Img(fD.picHDrive))
                             ' The option chosen before goes back to unchecked, so the three media
                             ' pictures act as one group.
                             Assert.Equal("optButtonUnchecked", Img(fD.picRMedia))
                             Assert.True(fD.picSourcePath.Enabled)
                             ClickOn(fD.lbSubFoldersInclude)
                             Assert.True(.FileSearchOptions.IncludeSubFolders)
                             Assert.Equal("chkBox18Check", Img(fD.picSubFoldersCheck))

                             ' Extensions: the +/- button adds, a pick from the list and Enter remove, nothing usable adds nothing.
                             fD.txAddExtension.Text = "PNG"
                             ' Typed text with no list pick shows the plus image; once a list item
                             ' is picked the button turns to minus, and Enter then removes instead
                             ' of adding.
                             Assert.Equal("btnPlus24", Img(fD.picPlusMinus))
                             ClickOn(fD.picPlusMinus)
                             ' "PNG" is stored as "*.png", lowercased with a wildcard prefix, and
                             ' in that same form in both the options and the list.
                             Assert.Equal({"*.png"}, .FileSearchOptions.Extensions)
                             Assert.Equal({"*.png"}, fD.lstExtensions.Items.Cast(Of String))
                             fD.lstExtensions.SelectedIndex = 0
                             ' Picking a list entry puts the bare extension back in the box,
                             ' without the "*." prefix.
                             Assert.Equal("png", fD.txAddExtension.Text)
                             Assert.Equal("btnMinus24", Img(fD.picPlusMinus))
                             Enter(fD.txAddExtension)
                             Assert.Empty(.FileSearchOptions.Extensions)
                             Assert.Equal(0, fD.lstExtensions.Items.Count)
                             ' Only a dot and spaces counts as nothing usable: the button is
                             ' disabled and Enter adds no entry.
                             fD.txAddExtension.Text = " . "
                             Assert.False(fD.picPlusMinus.Enabled)
                             Enter(fD.txAddExtension)
                             Assert.Empty(.FileSearchOptions.Extensions)

                             ' Presets give whole kilobytes in bytes: tiny is 5 × 1024 = 5120 and
                             ' mid is 40 × 1024 = 40960; the custom box shows the number formatted
                             ' and read-only, and choosing Custom resets to 0 and makes it
                             ' editable.
                             ClickOn(fD.lbSizeTiny)
                             Assert.Equal(5120, .FileSearchOptions.MinimumSize)
                             Assert.Equal("5,120", fD.txCustomSize.Text)
                             Assert.True(fD.txCustomSize.ReadOnly)
                             ClickOn(fD.lbSizeMid)
                             Assert.Equal(40960, .FileSearchOptions.MinimumSize)
                             Assert.Equal("optButtonChecked", Img(fD.picSizeMid))
                             ClickOn(fD.lbSizeCustom)
                             Assert.Equal(0, .FileSearchOptions.MinimumSize)
                             Assert.False(fD.txCustomSize.ReadOnly)
                             ' Setting Text alone is enough to update MinimumSize, and the box is
                             ' reformatted with a thousands separator.
                             fD.txCustomSize.Text = "20000"
                             Assert.Equal(20000, .FileSearchOptions.MinimumSize)
                             Assert.Equal("20,000", fD.txCustomSize.Text)

                             ' Reduce size is what unlocks the max width box; its number goes into
                             ' MaxLongEdge and is reformatted like the size box.
                             ClickOn(fD.lbFixRotation)
                             Assert.True(.FixRotation)
                             Assert.Equal("chkBox18Check", Img(fD.picFixRotation))
                             ClickOn(fD.lbReducePicSize)
                             Assert.True(.ReduceImageSize)
                             Assert.False(fD.txMaxPicWidth.ReadOnly)
                             fD.txMaxPicWidth.Text = "1600"
                             Assert.Equal(1600, .MaxLongEdge)
                             Assert.Equal("1,600", fD.txMaxPicWidth.Text)

                             ' While date filtering is off, the click leaves UseDateType at 1.
                             ' Once filtering is on, file date gives 2 and taken date gives 1.
                             ClickOn(fD.lbUseFileDate)
                             Assert.Equal(1, .UseDateType)
                             ClickOn(fD.lbFilterByDate)
                             Assert.True(.FilterFilesByDate)
                             Assert.True(fD.dtpickStartDate.Enabled)
                             ClickOn(fD.lbUseFileDate)
                             Assert.Equal(2, .UseDateType)
                             Assert.Equal("optButtonChecked", Img(fD.picUseFileDate))
                             Assert.Equal("optButtonUnchecked", Img(fD.picUseTakenDate))
                             ClickOn(fD.lbUseTakenDate)
                             Assert.Equal(1, .UseDateType)
                             Assert.Equal("optButtonChecked", Img(fD.picUseTakenDate))
                             ' The picker's value flows into FilterStartDate and is echoed as the
                             ' culture's short date text.
                             fD.dtpickStartDate.Value = New Date(2020, 5, 1)
                             Assert.Equal(New Date(2020, 5, 1), .FilterStartDate)
                             Assert.Equal(New Date(2020, 5, 1).ToShortDateString, fD.txStartDate.Text)

                             ' ShowHelp starts on here, so one click turns it off and shows the
                             ' unchecked box.
                             ClickOn(fD.lbExtraHelp)
                             Assert.False(.ShowHelp)
                             Assert.Equal("chkBox18UnCheck", Img(fD.picExtraHelp))
                         End With
                     End Sub),
                 Press(Function() fD.picTargetRoot),
                 OnDialog(Of FolderBrowserDialog)(Sub(d) d.SelectedPath = sWork),
                 Act(Sub()
                         ' The target root came from the folder browser answered in the step
                         ' before, and it is shown in the text box too.
                         Assert.Equal(sWork, fD.oDefaults.TargetFolder)
                         Assert.Equal(sWork, fD.txTargetRoot.Text)
                     End Sub),
                 Press(Function() fD.txSourcePath),
                 OnDialog(Of FolderBrowserDialog)(Sub(d) d.SelectedPath = sSource),
                 Act(Sub()
                         Assert.Equal(sSource, fD.oDefaults.FileSearchOptions.SourceFolder)
                         Assert.Equal(sSource, fD.txSourcePath.Text)
                         ' Cancel closes the dialog, which ends this chain with nothing saved.
                         ClickOn(fD.picCancel)
                     End Sub))
    End Sub

    ''' <summary>
    ''' Same pattern on the second tab: an Act edits the EXIF and watermark fields, then each Press
    ''' and OnForm or OnDialog pair works a helper window and checks the copy afterwards.
    ''' </summary>
    <Fact>
    Public Sub DefaultsExifAndWatermarkTabEditsACopyAndShowsItBack()
        StartApp()
        ' A small real image on disk, for the file dialog to return as the watermark graphic.
        Dim sMark As String = MakePhoto("mark.jpg", 40, 40)
        ' Only the name and italic style of this font are checked after the font dialog returns
        ' it.
        Dim oFont As New Font(FontFamily.GenericSerif, 10, FontStyle.Italic)
        Defaults(Act(Sub()
                         ' The tab label swaps which panel is visible.
                         ClickOn(fD.lbStab02)
                         Assert.True(fD.panDefaults02.Visible)
                         Assert.False(fD.panDefaults01.Visible)
                         With fD.oDefaults.EXIFOptions
                             ' The offset waits for an overwritten or file taken date.
                             ClickOn(fD.lbOffSetTD)
                             Assert.False(.OffsetCurrentDate)
                             ' Clicking the offset with no date source leaves it off and shows the
                             ' third, undecided box image.
                             Assert.Equal("chkBox18NotSure", Img(fD.picOffsetTDate))
                             ClickOn(fD.lbUseFDateAsTD)
                             Assert.True(.UseFileDate)
                             ClickOn(fD.lbOffSetTD)
                             Assert.True(.OffsetCurrentDate)
                             Assert.True(fD.cmbSeconds.Enabled)
                             ClickOn(fD.lbTDateOverwrite)
                             Assert.True(.OverwriteCurrentDate)
                             ' Typed writes into each combo's edit box, so the offsets come from
                             ' free text, including the negative hours, rather than a list pick.
                             Typed(fD.cmbDays, "2")
                             Typed(fD.cmbHours, "-3")
                             Typed(fD.cmbMinutes, "4")
                             Typed(fD.cmbSeconds, "5")
                             Assert.Equal({2, -3, 4, 5}, {.DaysOffset, .HoursOffset, .MinutesOffset, .SecondsOffset})

                             ClickOn(fD.lbAuthorOverwrite)
                             fD.txAuthor.Text = "Ann Lee"
                             ClickOn(fD.lbTitleOverwrite)
                             ClickOn(fD.lbDescriptionOverwrite)
                             fD.txDescription.Text = "Beach day"
                             ClickOn(fD.lbRemoveGPS)
                             ' One click each turns on the author, title and description
                             ' overwrites and GPS removal.
                             Assert.Equal({True, True, True, True}, {.OverwriteCurrentAuthor, .OverwriteCurrentTitle, .OverwriteCurrentDescription, .RemoveGPSData})
                             Assert.Equal("chkBox18Check", Img(fD.picRemoveGPS))
                             Assert.Equal({"Ann Lee", "Beach day"}, {.Author, .PhotoDescription})
                         End With
                         With fD.oDefaults.WatermarkOptions
                             ' Size max is 1 and small is 3; picking one size unchecks the one
                             ' before.
                             ClickOn(fD.lbWMMax)
                             Assert.Equal(1, .WatermarkSize)
                             Assert.Equal({"optButtonChecked", "optButtonUnchecked"}, {Img(fD.picWMMax), Img(fD.picWMLarge)})
                             ClickOn(fD.lbWMSmall)
                             Assert.Equal(3, .WatermarkSize)
                             Assert.Equal({"optButtonUnchecked", "optButtonChecked"}, {Img(fD.picWMMax), Img(fD.picWMSmall)})
                             ' The top-centre tile sets location 2 and takes the selected image,
                             ' while an unpicked tile such as bottom-right shows no image at all,
                             ' so Img gives "".
                             ClickOn(fD.picTC)
                             Assert.Equal(2, .WatermarkLocation)
                             Assert.Equal("picWM_TC_Select", Img(fD.picTC))
                             Assert.Equal("", Img(fD.picBR))
                             ClickOn(fD.lbWMUseGlow)
                             Assert.True(.UseGlow)
                             fD.trackOpacity.Value = 80
                             ' Setting Value does not raise Scroll, so the protected OnScroll is
                             ' invoked by reflection to run the dialog's scroll handler; 80 then
                             ' becomes 0.8 opacity and the label text.
                             GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(fD.trackOpacity, {EventArgs.Empty})
                             Assert.Equal(0.8F, .Opacity)
                             Assert.Equal("(Current: 80%)", fD.lbWMOpacity.Text)
                             fD.txWMText.Text = "Hi"
                             Assert.Equal("Hi", .CustomText)
                         End With
                     End Sub),
                 Press(Function() fD.picHelpTDate),
                 OnForm(Of fDateOffsetCalc)(Sub(c)
                                                ' The calculator opens with the camera date set to
                                                ' now minus the offsets: with +2 d, −3 h, +4 min, +5
                                                ' s that is now −2 d +3 h −4 min −5 s. Setting the
                                                ' camera to now −1 d −2 h −3 min −4 s and pressing
                                                ' OK gives the offsets 1, 2, 3, 4 checked next.
                                                Assert.Equal(c.dtpicNowDate.Value.AddDays(-2).AddHours(3).AddMinutes(-4).AddSeconds(-5), c.dtpicCameraDate.Value)
                                                c.dtpicCameraDate.Value = c.dtpicNowDate.Value.AddDays(-1).AddHours(-2).AddMinutes(-3).AddSeconds(-4)
                                                ClickOn(c.picOK)
                                            End Sub),
                 Act(Sub()
                         With fD.oDefaults.EXIFOptions
                             Assert.Equal({1, 2, 3, 4}, {.DaysOffset, .HoursOffset, .MinutesOffset, .SecondsOffset})
                         End With
                         ' The calculator's result also reaches the combo boxes, shown here by the
                         ' seconds box.
                         Assert.Equal("4", fD.cmbSeconds.Text)
                     End Sub),
                 Press(Function() fD.picSetTitle),
                 OnForm(Of fNewTitleSetup)(Sub(t)
                                               ' A base of "Trip" with the year box ticked builds
                                               ' the macro "Trip[^Y]", which lands in both
                                               ' SetTitleMacro and the title box.
                                               t.txTitleBase.Text = "Trip"
                                               t.chkYear.Checked = True
                                               ClickOn(t.picOK)
                                           End Sub),
                 Act(Sub() Assert.Equal({"Trip[^Y]", "Trip[^Y]"}, {fD.oDefaults.EXIFOptions.SetTitleMacro, fD.txTitle.Text})),
                 Press(Function() fD.picWMTextWizard),
                 OnForm(Of wmTextWizard)(Sub(w)
                                             ' The wizard opens with the current custom text, and
                                             ' whatever it returns replaces it in both the options
                                             ' and the box.
                                             Assert.Equal("Hi", w.txWMMacro.Text)
                                             w.txWMMacro.Text = "(c) [^A]"
                                             ClickOn(w.picOK)
                                         End Sub),
                 Act(Sub() Assert.Equal({"(c) [^A]", "(c) [^A]"}, {fD.oDefaults.WatermarkOptions.CustomText, fD.txWMText.Text})),
                 Press(Function() fD.picWMGetGraphic),
                 OnDialog(Of OpenFileDialog)(Sub(d) d.FileName = sMark),
                 Act(Sub()
                         ' The file dialog's path is stored and shown; using the graphic is a
                         ' separate toggle, turned on after that.
                         Assert.Equal(sMark, fD.oDefaults.WatermarkOptions.GraphicsFilePath)
                         Assert.Equal(sMark, fD.txWMGraphicPath.Text)
                         ClickOn(fD.lbWMUseGraphic)
                         Assert.True(fD.oDefaults.WatermarkOptions.UseGraphicsFile)
                         Assert.Equal("chkBox18Check", Img(fD.picWMUseGraphic))
                     End Sub),
                 Press(Function() fD.picWMFontSelect),
                 OnDialog(Of FontDialog)(Sub(d) d.Font = oFont),
                 Act(Sub()
                         ' The chosen font is kept as fntFont, and the label starts with its name
                         ' and style.
                         Assert.Equal({oFont.Name, "Italic"}, {fD.oDefaults.WatermarkOptions.fntFont.Name, fD.oDefaults.WatermarkOptions.fntFont.Style.ToString})
                         Assert.StartsWith(oFont.Name & " Italic", fD.lbWMFont.Text)
                     End Sub),
                 Press(Function() fD.lbFontColor),
                 OnDialog(Of ColorDialog)(Sub(d) d.Color = Color.Red),
                 Press(Function() fD.lbGlowColor),
                 OnDialog(Of ColorDialog)(Sub(d) d.Color = Color.Yellow),
                 Act(Sub()
                         ' Colours are compared with ToArgb because Color equality also takes
                         ' account of whether a colour is a named one.
                         Assert.Equal({Color.Red.ToArgb, Color.Yellow.ToArgb}, {fD.oDefaults.WatermarkOptions.FontColor.ToArgb, fD.oDefaults.WatermarkOptions.GlowColor.ToArgb})
                         Assert.Equal({Color.Red.ToArgb, Color.Yellow.ToArgb}, {fD.panFontColor.BackColor.ToArgb, fD.panGlowColor.BackColor.ToArgb})
                         ClickOn(fD.picCancel)
                     End Sub))
    End Sub

    ''' <summary>
    ''' Saving writes datDefaults.bin. The same session shows the values through a menu restart, and
    ''' a full close and start loads them again into the config, processing and default options.
    ''' </summary>
    <Fact>
    Public Sub DefaultsSaveWritesTheFileTheNextStartUses()
        StartApp()
        Defaults(Act(Sub()
                         ClickOn(fD.lbSizeMid)
                         ClickOn(fD.lbSubFoldersInclude)
                         ClickOn(fD.lbFixRotation)
                         fD.txAuthor.Text = "Ann Lee"
                         ClickOn(fD.lbWMMax)
                         ' Typed and clicked with the real keyboard and mouse.
                         ClickOn(fD.lbStab02)
                         ' XClick and XType drive the real input devices rather than setting Text.
                         XClick(fD.txWMText)
                         XType("(c) Jane")
                         XClick(fD.txTitle)
                         XType("Trip")
                         Assert.Equal({"(c) Jane", "Trip"}, {fD.oDefaults.WatermarkOptions.CustomText, fD.oDefaults.EXIFOptions.SetTitleMacro})
                         XClick(fD.picSave)
                         ' Save closes the dialog with OK.
                         Assert.Equal(DialogResult.OK, fD.DialogResult)
                     End Sub))
        Assert.True(File.Exists(AppFile("datDefaults.bin")))
        Assert.True(fMain.Visible)
        ' After a restart from the menu, ConfigOptions already carries the saved watermark text
        ' and title macro.
        StartOverFromMenu()
        Assert.Equal({"(c) Jane", "Trip"}, {fMain.ConfigOptions.WatermarkOptions.CustomText, fMain.ConfigOptions.EXIFOptions.SetTitleMacro})

        ' A full close and fresh start reads the file back: 40960 bytes shows as "40 KB", and each
        ' option set gets its part.
        CloseApp()
        StartApp()
        Assert.Equal(40960, fMain.ConfigOptions.FileSearchOptions.MinimumSize)
        Assert.True(fMain.ConfigOptions.FileSearchOptions.IncludeSubFolders)
        Assert.Equal("40 KB", fMain.lbMinSize.Text)
        Assert.True(fMain.ProcessingOptions.FixRotation)
        Assert.Equal("Ann Lee", fMain.ProcessingOptions.EXIFOptions.Author)
        Assert.Equal(1, fMain.DefaultOptions.WatermarkOptions.WatermarkSize)
    End Sub

    ''' <summary>
    ''' Neither leaving button may save: a Cancel after edits and a close with the window's own
    ''' button leave the options byte for byte as before and write no file.
    ''' </summary>
    <Fact>
    Public Sub DefaultsCancelAndCloseChangeNothing()
        StartApp()
        ' The options are snapshotted as serialized bytes, so every field is compared, not just
        ' the ones edited.
        Dim sBefore As String = Saved(fMain.DefaultOptions)
        Defaults(Act(Sub()
                         ClickOn(fD.lbSizeMid)
                         ClickOn(fD.lbExtraHelp)
                         fD.txAuthor.Text = "Ann Lee"
                         ClickOn(fD.picCancel)
                     End Sub))
        Defaults(Act(Sub()
                         ' The second opening still shows small size checked, so the mid pick from
                         ' the cancelled session was dropped.
                         Assert.Equal("optButtonChecked", Img(fD.picSizeSmall))
                         ClickOn(fD.lbWMMax)
                         ClickOn(fD.picClose)
                     End Sub))

        Assert.Equal(sBefore, Saved(fMain.DefaultOptions))
        Assert.False(File.Exists(AppFile("datDefaults.bin")))
        Assert.True(fMain.Visible)
    End Sub

    ' Under Mono Environment.SystemDirectory is "", and the dialog refuses a chosen folder only when
    ' that path is found inside it, so the system-folder refusal can't be shown on this machine.

#End Region

#Region "Search options"

    ''' <summary>
    ''' The search options dialog edits a copy; on save the main window's labels and processing
    ''' extension list update, and a rescan picks up the wider set.
    ''' </summary>
    <Fact>
    Public Sub SearchOptionsSaveUpdatesTheMainWindowAndScansAgain()
        ' Four photos: a large and a small jpg, a png and a jpg in a sub folder. The starting
        ' options (jpg only, no sub folders, a minimum size) let only big.jpg through.
        MakePhoto("big.jpg", 2000, 1500)
        MakePhoto("small.jpg", 200, 150)
        MakePhoto("b.png", 200, 150)
        MakePhoto(Path.Combine("sub", "c.jpg"), 200, 150)
        StartApp()
        ScanFolder(sWork)
        Assert.Equal({"big.jpg"}, Found())

        RunModal(Sub() ClickOn(fMain.picSrchOptions),
                 OnForm(Of srchOptions)(Sub(f)
                                            ' o is the dialog's own copy, not the main window's
                                            ' object.
                                            Dim o As clsFlSrchOptions = f.oFileSearchOptions
                                            Assert.NotSame(fMain.ConfigOptions.FileSearchOptions, o)
                                            Assert.Equal({"*.jpg"}, f.lstExts.Items.Cast(Of String))
                                            f.txNewExt.Text = "png"
                                            Assert.Equal("btnPlus24", Img(f.picPlusMinus))
                                            ClickOn(f.picPlusMinus)
                                            f.txNewExt.Text = ".GIF"
                                            Enter(f.txNewExt)
                                            ' ".GIF" entered with Enter becomes "*.gif", and the
                                            ' list keeps the entries sorted.
                                            Assert.Equal({"*.gif", "*.jpg", "*.png"}, f.lstExts.Items.Cast(Of String))
                                            ' Picking the first entry (gif) and pressing Enter
                                            ' removes it; the " . " click after that adds nothing,
                                            ' which leaves jpg and png.
                                            f.lstExts.SelectedIndex = 0
                                            Assert.Equal("btnMinus24", Img(f.picPlusMinus))
                                            Enter(f.txNewExt)
                                            f.txNewExt.Text = " . "
                                            ClickOn(f.picPlusMinus)
                                            Assert.Equal({"*.jpg", "*.png"}, o.Extensions)

                                            ClickOn(f.lbSizeTiny)
                                            Assert.Equal(5120, o.MinimumSize)
                                            Assert.Equal({"optButtonChecked", "5,120", "True"}, {Img(f.picSizeTiny), f.txCustomSize.Text, f.txCustomSize.ReadOnly.ToString})
                                            ' Clicking the picture works as well as its label.
                                            ClickOn(f.picSizeMid)
                                            Assert.Equal(40960, o.MinimumSize)
                                            ClickOn(f.lbSizeCustom)
                                            Assert.False(f.txCustomSize.ReadOnly)
                                            f.txCustomSize.Text = "1000"
                                            Assert.Equal(1000, o.MinimumSize)
                                            Assert.Equal("1,000", f.txCustomSize.Text)

                                            ClickOn(f.lbIncludeSubs)
                                            Assert.True(o.IncludeSubFolders)
                                            Assert.Equal("chkBox18Check", Img(f.picIncludeSubs))
                                            ' Save applies the copy to the main window and starts
                                            ' the rescan checked below.
                                            ClickOn(f.picSave)
                                        End Sub))

        ' The main window joins extensions with "; ", and a size under a kilobyte shows in bytes
        ' as "1,000B".
        Assert.Equal("*.jpg; *.png", fMain.lbExtList.Text)
        Assert.Equal("1,000B", fMain.lbMinSize.Text)
        Assert.Equal(1000, fMain.ConfigOptions.FileSearchOptions.MinimumSize)
        ' The new extension is also keyed as ".png", without the wildcard, in the processing
        ' extension list and its list view.
        Assert.True(fMain.ProcessingOptions.ProcessingExtensionList.ContainsKey(".png"))
        Assert.True(fMain.lstProcExt.Items.ContainsKey(".png"))
        ' The rescan runs in the background, so the test waits until all four files are in the
        ' tree and the wait bar is gone. The result is sorted because the tree's order is not
        ' fixed.
        WaitFor(Function() Found().Count = 4 AndAlso Not fMain.sbarWait.Visible)
        Assert.Equal({"b.png", "big.jpg", "c.jpg", "small.jpg"}, Found().OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub SearchOptionsCancelAndCloseChangeNothing()
        StartApp()
        Dim sBefore As String = Saved(fMain.ConfigOptions)
        Dim sExtList As String = fMain.lbExtList.Text
        For Each sClose As String In {"picCancel", "picClose"}
            RunModal(Sub() ClickOn(fMain.picSrchOptions),
                     OnForm(Of srchOptions)(Sub(f)
                                                f.txNewExt.Text = "png"
                                                Enter(f.txNewExt)
                                                ClickOn(f.lbSizeMid)
                                                ClickOn(f.lbIncludeSubs)
                                                ' Controls.Find with searchAllChildren set finds the
                                                ' button by name inside nested panels.
                                                ClickOn(f.Controls.Find(sClose, True)(0))
                                            End Sub))
            Assert.Equal("Operation Canceled By User.", fMain.sbarExMsg.Text)
        Next

        Assert.Equal(sBefore, Saved(fMain.ConfigOptions))
        Assert.Equal(sExtList, fMain.lbExtList.Text)
        ' "15 KB" is the starting minimum size, unchanged by the discarded mid pick.
        Assert.Equal("15 KB", fMain.lbMinSize.Text)
    End Sub

#End Region

#Region "Help pop-ups"

    <Fact>
    Public Sub EachHelpButtonShowsItsMessage()
        StartApp()
        Dim cShown As New List(Of String)
        ' The opening action is empty because the steps from HelpSteps do all the pressing.
        RunModal(Sub()
                 End Sub,
                 HelpSteps(cShown, Function() fMain.picHelpDescription, Function() fMain.picHelpAuthor, Function() fMain.picHelpProcExten,
                           Function() fMain.picHelpFixRotation, Function() fMain.picHelpWMark, Function() fMain.picHelpGPS))
        ' Each recorded entry is title and message joined by "|", so Contains can match text from
        ' either part.
        Assert.Collection(cShown,
                          Sub(s) Assert.Contains("Picture Description Help", s),
                          Sub(s) Assert.Contains("photographer's name", s),
                          Sub(s) Assert.Contains("exclude file extensions", s),
                          Sub(s) Assert.Contains("orientation sensor", s),
                          Sub(s) Assert.Contains("WATERMARK TEXT HELP", s),
                          Sub(s) Assert.Contains("GPS Info Removal Help", s))

        cShown.Clear()
        ' A final Cancel step is appended to the help steps, and the result is turned into an
        ' array to fill the ParamArray.
        Defaults(HelpSteps(cShown, Function() fD.picHelpSource, Function() fD.picHelpFSize, Function() fD.picHelpFixRotation, Function() fD.picHelpDateFilter,
                           Function() fD.picHelpAuthor, Function() fD.picHelpTitle, Function() fD.picHelpDescription, Function() fD.picHelpGPS,
                           Function() fD.picHelpWMark).Concat({Act(Sub() ClickOn(fD.picCancel))}).ToArray)
        ' Only the title, the part before "|", is compared for the defaults dialog's pop-ups.
        Assert.Equal({"MEDIA SELECTION HELP", "FILE SIZE FILTER HELP", "FIX IMAGE ROTATION HELP", "SOURCE LOAD FILTER BY DATE HELP", "EXIF PHOTO AUTHOR HELP",
                      "EXIF PHOTO TITLE HELP", "EXIF PHOTO DESCRIPTION HELP", "EXIF PHOTO GPS INFORMATION HELP", "WATERMARK DEFAULT TEXT HELP"},
                     cShown.Select(Function(s) s.Split("|"c)(0)))
    End Sub

    ''' <summary>
    ''' The box shows on the removable-drive warning only, which needs a drive-letter path (Windows);
    ''' every pop-up carries it and saves it on closing, so it is ticked here on a help pop-up.
    ''' </summary>
    <Fact>
    Public Sub DontShowAgainTurnsExtraHelpOffAndTheDefaultsFileKeepsIt()
        ' Closing a help pop-up without ticking writes nothing. Ticking "no more warnings" turns
        ' ShowHelp off and writes datDefaults.bin at once, and after a fresh start both the
        ' options and the defaults dialog still show it off.
        StartApp()
        RunModal(Sub() ClickOn(fMain.picHelpGPS), OnForm(Of fCustomMsg)(Sub(m) m.Close()))
        Assert.False(File.Exists(AppFile("datDefaults.bin")))
        RunModal(Sub() ClickOn(fMain.picHelpGPS),
                 OnForm(Of fCustomMsg)(Sub(m)
                                           ClickOn(m.lbNoMoreWarnings)
                                           Assert.Equal("chkBox18Check", Img(m.picNoMoreWarnings))
                                           m.Close()
                                       End Sub))
        Assert.False(fMain.ProcessingOptions.ShowHelp)
        Assert.True(File.Exists(AppFile("datDefaults.bin")))

        CloseApp()
        StartApp()
        Assert.False(fMain.DefaultOptions.ShowHelp)
        Defaults(Act(Sub()
                         Assert.Equal("chkBox18UnCheck", Img(fD.picExtraHelp))
                         ClickOn(fD.picCancel)
                     End Sub))
    End Sub

#End Region

#Region "Aids"

    ''' <summary>Opens the defaults dialog from the main window (kept in fD) and plays the steps on it.</summary>
    Private Sub Defaults(ParamArray aSteps() As Func(Of Boolean))
        ' The step that captures the dialog into fD goes first, so every step passed in can use
        ' fD; the run starts by clicking the main window's defaults button.
        Dim cSteps As New List(Of Func(Of Boolean)) From {OnForm(Of fDefaults)(Sub(f) fD = f)}
        cSteps.AddRange(aSteps)
        RunModal(Sub() ClickOn(fMain.picDefaults), cSteps.ToArray)
    End Sub

    ''' <summary>A step that clicks a control whose click opens a modal window.</summary>
    Private Shared Function Press(oCtrl As Func(Of Control)) As Func(Of Boolean)
        ' The control is fetched only when the step runs, since fD is set only once the dialog
        ' opens. Later defers the click, so the modal window it opens comes up after this step
        ' returns and the next step can handle it.
        Return Act(Sub()
                       Dim c As Control = oCtrl()
                       Later(c, Sub() ClickOn(c))
                   End Sub)
    End Function

    ''' <summary>The steps that press each help button and note the title and text of the pop-up it shows.</summary>
    Private Shared Function HelpSteps(cShown As List(Of String), ParamArray aHelp() As Func(Of Control)) As Func(Of Boolean)()
        ' Each help button becomes two steps: press it, then record and close the pop-up it shows.
        Dim cSteps As New List(Of Func(Of Boolean))
        For Each oHelp As Func(Of Control) In aHelp
            cSteps.Add(Press(oHelp))
            cSteps.Add(OnForm(Of fCustomMsg)(Sub(m)
                                                 ' Title and message text are joined with "|" for the
                                                 ' checks to split or search.
                                                 cShown.Add(m.lbDragBar.Text & "|" & m.lbMsg01.Text)
                                                 m.Close()
                                             End Sub))
        Next
        Return cSteps.ToArray
    End Function

    Private Shared Sub Enter(c As Control)
        ' Raises the control's protected key-down handler with Enter, as a keypress would.
        Raise(c, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Types into a drop-down combo box's edit box, as a user does (no list item gets picked).</summary>
    Private Shared Sub Typed(cmb As ComboBox, sText As String)
        ' Reads the combo box's private inner edit box by reflection; setting its Text behaves
        ' like typing and does not select a list item.
        CType(GetType(ComboBox).GetField("textbox_ctrl", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(cmb), TextBox).Text = sText
    End Sub

    ''' <summary>Options as the defaults file holds them, to compare.</summary>
    Private Shared Function Saved(o As clsConfigOptions) As String
        ' Serializes through a temporary file that is deleted afterwards, and Base64 turns the
        ' bytes into a string that can be compared.
        Dim sFile As String = Path.GetTempFileName
        clsConfigOptions.SerializeOptions(o, sFile)
        Dim sSaved As String = Convert.ToBase64String(File.ReadAllBytes(sFile))
        File.Delete(sFile)
        Return sSaved
    End Function

    ''' <summary>The names of the photos the main window's tree lists.</summary>
    Private Function Found() As List(Of String)
        ' A breadth-first walk of the whole tree; only nodes tagged as files count, and the name
        ' is the file-name part of the node's Name.
        Dim cFound As New List(Of String)
        Dim cNodes As New Queue(Of TreeNode)(fMain.trvSourceFiles.Nodes.Cast(Of TreeNode))
        Do While cNodes.Count > 0
            Dim nd As TreeNode = cNodes.Dequeue
            If TypeOf nd.Tag Is clsTrvTag AndAlso CType(nd.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then cFound.Add(Path.GetFileName(nd.Name))
            For Each ndSub As TreeNode In nd.Nodes : cNodes.Enqueue(ndSub) : Next
        Loop
        Return cFound
    End Function

    ''' <summary>
    ''' The placeholder bitmaps all look alike, so each image the program takes from its resources is
    ''' tagged with its resource name, which Img reads back.
    ''' </summary>
    Private Class TaggedResources
        Inherits Resources.ResourceManager
        ''' <summary>
        ''' Reads the program's own resource set, found through the assembly of a type from the
        ''' program.
        ''' </summary>
        Public Sub New()
            MyBase.New("picManager.Resources", GetType(photoManager).Assembly)
        End Sub
        Public Overrides Function GetObject(sName As String, oCulture As Globalization.CultureInfo) As Object
            ' Every image handed out is tagged with the resource name it was asked for.
            Dim o As Object = MyBase.GetObject(sName, oCulture)
            If TypeOf o Is Image Then CType(o, Image).Tag = sName
            Return o
        End Function
    End Class

    Shared Sub New()
        ' Replaces the cached resource manager of the generated Resources class before any test
        ' runs, so every later image lookup goes through TaggedResources and carries its name.
        GetType(picManager.My.Resources.Resources).GetField("resourceMan", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, New TaggedResources)
    End Sub

    ''' <summary>The resource name of the image a picture box shows.</summary>
    Private Shared Function Img(p As PictureBox) As String
        ' A picture box with no image reads as "", so a blank tile can be asserted too.
        Return If(p.Image Is Nothing, "", CStr(p.Image.Tag))
    End Function

#End Region

End Class
