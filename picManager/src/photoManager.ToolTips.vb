' Assigns hover help text to the photo manager form's controls through the ttipPhManager tooltip
' component, at one of two detail levels chosen by the caller. SetToolTips is the only method
' here. With bShort True it gives each control a one-line caption shown for 1000 ms. Otherwise it
' gives most controls a heading, a blank line and an explanatory body, shown for 10000 ms. It also
' reads the form's CancelSearch flag to decide whether the cancel button gets a tip, so it has to
' run again whenever that flag or the chosen detail level changes.
#Region " Imports "

Imports cdwImageClass40
Imports System.IO
Imports ExifLib

Imports PhotoBranding
Imports velbeVel
Imports Newtonsoft.Json

#End Region ' Imports

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region " Generic Methods "

    ''' <summary>
    ''' Rewrites the tip of every listed control on each call, so switching detail levels is just
    ''' calling it again with the other flag. Nothing is cleared beforehand. A control set in only
    ''' one branch would therefore keep the last text it received, which is why both branches walk
    ''' the same set of controls.
    ''' </summary>
    Private Sub SetToolTips(ByVal bShort As Boolean)

        ' Any exception raised while tips are being set is caught and dropped by the empty Catch,
        ' so the method never throws to its caller. If one SetToolTip call fails, the controls
        ' handled before it already carry the new text, while every control after it keeps
        ' whatever tip it had before this call.
        Try

            ' ----- Short Version.
            With ttipPhManager

                ' bShort picks the detail level. The True branch sets AutoPopDelay to 1000 ms and
                ' gives plain one-line captions. The Else branch sets it to 10000 ms, ten times
                ' longer, because its multi-line bodies need more reading time. Both branches
                ' visit the controls in the same order and group them under the same headings, so
                ' a control added to one branch should be added to the other at the matching
                ' place.
                If bShort Then

                    ' AutoPopDelay belongs to the whole ToolTip component, not to one control.
                    ' This one-second display time therefore applies to every tip set below, and
                    ' to any tip on the form served by ttipPhManager, until a later call in long
                    ' mode replaces it.
                    .AutoPopDelay = 1000

                    ' ----- First the simple control,
                    '       no real message.

                    ' ----- File Search Start Folder
                    .SetToolTip(txSourcePath, "Source Folder")
                    ' An empty caption leaves the label with no visible tip, so in short mode only
                    ' the text box above answers to hovering. The long branch instead gives the
                    ' label and the text box the same full body.
                    .SetToolTip(lbSourcePath, "")

                    ' ----- Include Sub-Folders checkbox
                    .SetToolTip(picSubFoldersCheck, "Include Sub-Folders")
                    ' The picture box and label of an option get identical text, so hovering over
                    ' either the icon or its caption shows the same tip. This icon-plus-label
                    ' pairing repeats through the rest of both branches, and both members of a
                    ' pair need editing together to stay consistent.
                    .SetToolTip(lbSubFoldersInclude, "Include Sub-Folders")

                    ' ----- File Search Options
                    .SetToolTip(picSrchOptions, "Photo Search Options")
                    ' Both search option labels stay blank in short mode, leaving picSrchOptions
                    ' as the only tip for this group. In long mode the two labels share one body
                    ' that points the user to the options button, rather than repeating that
                    ' button's own description.
                    .SetToolTip(lbSrch01, "")

                    .SetToolTip(lbSrch02, "")

                    ' ----- File Size Search Limit
                    .SetToolTip(lbMinSize, "")

                    ' ----- File Type (Extensions)
                    .SetToolTip(lbExtList, "")

                    ' ----- Image Transform Commands.
                    .SetToolTip(picRotateLeft, "Rotate Left")
                    ' Only captions are set for the transform buttons in short mode. Their
                    ' long-mode bodies add the 90-degree direction: counterclockwise for left and
                    ' clockwise for right.
                    .SetToolTip(picRotateRight, "Rotate Right")

                    ' The buttons from here to the EXIF info button act on the current photo.
                    ' Their long-mode tips reuse each caption as the heading line, so a caption
                    ' changed here has to be changed in the Else branch as well, or the two modes
                    ' will show different titles.
                    .SetToolTip(picDateTaken, "Set Picture Taken Date")

                    .SetToolTip(picAuthor, "Set Picture Author")

                    .SetToolTip(picTitle, "Set Picture Title")

                    .SetToolTip(picWatermark, "Watermark Current Photo")

                    .SetToolTip(picDelete, "Mark Current Photo As Deleted")

                    .SetToolTip(picMoreInfo, "Show More EXIF Info")

                    ' ----- Displays the current selected
                    .SetToolTip(picShowPhoto, "Show Picture")
                    ' lbShowPhoto mirrors picShowPhoto. The long body describes this option as
                    ' switching the photo viewer on or off while the user browses the file list.
                    .SetToolTip(lbShowPhoto, "Show Picture")

                    ' ----- Stops the file system search.

                    If CancelSearch Then
                        ' picCancel only gets a caption while CancelSearch is True. Because the
                        ' flag is read once per call, the tip does not follow later changes to the
                        ' flag until SetToolTips is called again.
                        .SetToolTip(picCancel, "Stop Current File Scan")
                    Else
                        ' Clearing the text matters when a search has ended since the last call.
                        ' Without it, the "Stop Current File Scan" caption set earlier would stay
                        ' attached to an idle cancel button.
                        .SetToolTip(picCancel, "")
                    End If

                    ' ----- Launches Folder select dialog.
                    .SetToolTip(picSourceSelect, "Browse For Source Folder")

                    ' ----- Launches New search.
                    .SetToolTip(picRefreshSearch, "Search Refresh")

                    ' ----- View/Edit EXIF Info.
                    .SetToolTip(picExifInfo, "View/Edit EXIF Info")

                    ' ----- Full Screen.
                    .SetToolTip(picFullScreen, "Show In Full Screen")

                    ' ----- Grid Display.
                    .SetToolTip(picGridView, "Show Photos In Table View")

                    ' ----- Remove EXIF.
                    .SetToolTip(picExifScrub, "Remove All EXIF")

                    ' ----- Share Photos
                    .SetToolTip(picShare, "Share Photos")

                    ' ----- Tweet Photo
                    .SetToolTip(picTweet, "Tweet Photo")

                    ' ----- Show Current GPS
                    .SetToolTip(picGeoLocation, "Show Photo Location On Google Maps")

                    ' ----- Show Default Picture Pocessing Setings
                    .SetToolTip(picDefaults, "View/Edit Default Settings")

                    ' ---- Target File Folder Location Text Box and Browse for Target Button
                    .SetToolTip(lbTargetRoot, "")

                    ' In short mode the target text box and browse button get different captions,
                    ' "Select" against "Browse", while lbTargetRoot just above stays blank in both
                    ' modes. In long mode the box and the button share one body.
                    .SetToolTip(txTargetRoot, "Select Target Root Folder")

                    .SetToolTip(picTargetRoot, "Browse For Target Root Folder")

                    ' ----- Extensions Filter (list box)
                    .SetToolTip(lstProcExt, "")

                    ' ----- File Date Filter.
                    .SetToolTip(picFilterByDate, "Filter Pictures By Date")
                    ' The date filter group is three option pairs: the general filter and the two
                    ' date sources below it, file date and taken date. Each pair gives its icon
                    ' and label the same caption.
                    .SetToolTip(lbFilterByDate, "Filter Pictures By Date")

                    .SetToolTip(picUseFileDate, "Filter Pictures By File Date")
                    .SetToolTip(lbUseFileDate, "Filter Pictures By File Date")

                    .SetToolTip(picUseTakenDate, "Filter Pictures By Taken Date")
                    .SetToolTip(lbUseTakenDate, "Filter Pictures By Taken Date")

                    ' The start and end dates each have a text box and a date picker with
                    ' different captions, the text box using the "Photo Date Filter" wording and
                    ' the picker the "Select" wording. The lbStartDate and lbEndDate labels below
                    ' copy the picker wording.
                    .SetToolTip(txStartDate, "Photo Date Filter Start Date")
                    .SetToolTip(dtpickStartDate, "Select Photo Date Filter Start Date")

                    .SetToolTip(txEndDate, "Photo Date Filter End Date")
                    .SetToolTip(dtpickEndDate, "Select Photo Date Filter End Date")

                    .SetToolTip(lbStartDate, "Select Photo Date Filter Start Date")
                    .SetToolTip(lbEndDate, "Select Photo Date Filter End Date")

                    ' ----- Auto rotate option
                    .SetToolTip(picFixRotation, "Auto-Rotate Portrait Photos")
                    ' The auto-rotate and resize options keep the icon-plus-label pairing. The
                    ' long body for auto-rotate says that the EXIF orientation value decides which
                    ' rotation is applied.
                    .SetToolTip(lbFixRotation, "Auto-Rotate Portrait Photos")

                    ' ----- Resize Pic Option
                    .SetToolTip(picReducePicSize, "Resize Processed Photos")
                    .SetToolTip(lbReducePicSize, "Resize Processed Photos")
                    ' lbMaxLongEdge and txMaxPicWidth share one caption. The long body calls the
                    ' value a maximum long-edge size in pixels, so as worded, a limit of 1600 on a
                    ' 4000 by 3000 photo would bound the 4000 side, whether the photo is landscape
                    ' or portrait.
                    .SetToolTip(lbMaxLongEdge, "Set Maximum Photo Pixel Size")
                    .SetToolTip(txMaxPicWidth, "Set Maximum Photo Pixel Size")


                    ' -----
                    .SetToolTip(picProcessChecked, "Process Selected Photos")

                    ' ----- Overwrite Taken Date with File Dates
                    .SetToolTip(picTDateOverwrite, "Overwrite Current Taken Date")
                    ' The overwrite and use-file-date options work together. As the long body for
                    ' use-file-date words it, the file date fills in a missing Taken Date, and
                    ' replaces an existing one only when the overwrite option is also checked.
                    .SetToolTip(lbTDateOverwrite, "Overwrite Current Taken Date")

                    .SetToolTip(picUseFDateAsTD, "Use File Date As Taken Date")
                    .SetToolTip(lbUseFDateAsTD, "Use File Date As Taken Date")

                    ' ----- Offset Taken Date
                    .SetToolTip(picOffsetTDate, "Offset Taken Date By ... ")
                    ' The offset option pair is followed by four combo boxes, one each for days,
                    ' hours, minutes and seconds. Each box's caption names only its own unit.
                    .SetToolTip(lbOffSetTD, "Offset Taken Date By ... ")
                    .SetToolTip(cmbDays, "Offset Days")
                    .SetToolTip(cmbHours, "Offset Hours")
                    .SetToolTip(cmbMinutes, "Offset Minutes")
                    .SetToolTip(cmbSeconds, "Offset Seconds")

                    ' ----- Overwrite Author
                    .SetToolTip(picAuthorOverwrite, "Overwrite Current Photo Author")
                    ' Author, title and description each use the same layout. An overwrite picture
                    ' box and label share one caption, and a text box holds the new value, with
                    ' its own caption.
                    .SetToolTip(lbAuthorOverwrite, "Overwrite Current Photo Author")
                    .SetToolTip(txAuthor, "New Photo Author")

                    ' ----- Overwrite Title
                    .SetToolTip(picTitleOverwrite, "Overwrite Current Photo Title")
                    .SetToolTip(lbTitleOverwrite, "Overwrite Current Photo Title")
                    .SetToolTip(txTitle, "New Photo Title")

                    ' ----- Overwrite Description
                    .SetToolTip(picDescriptionOverwrite, "Overwrite Current Photo Description")
                    .SetToolTip(lbDescriptionOverwrite, "Overwrite Current Photo Description")
                    .SetToolTip(txDescription, "New Photo Description")

                    ' ----- Remove GSP info
                    .SetToolTip(picRemoveGPS, "Remove GPS Information")
                    ' The GPS removal option is a single icon-plus-label pair. Both halves carry
                    ' the same caption in short mode and the same body in long mode.
                    .SetToolTip(lbRemoveGPS, "Remove GPS Information")

                    ' ----- Watermark Graphic Selector
                    .SetToolTip(picWMUseGraphic, "Use Graphics As Watermark")
                    ' The watermark graphic group has four controls: the option pair, the path
                    ' text box and the browse button. In long mode all four share one body that
                    ' refers the user to the SIZE AND OPACITY settings.
                    .SetToolTip(lbWMUseGraphic, "Use Graphic As Watermark")

                    .SetToolTip(txWMGraphicPath, "Select Graphic File For Watermark")
                    .SetToolTip(picWMGetGraphic, "Browse For Watermark Graphic File")

                    ' ----- Our Font Style and Color Pickers
                    .SetToolTip(picWMFontSelect, "Select Watermark Text Font")

                    ' lbFontColor and lbGlowColor stand alone without a picture box partner, while
                    ' the glow option between them is an ordinary icon-plus-label pair.
                    .SetToolTip(lbFontColor, "Watermark Text Color")

                    .SetToolTip(picWMUseGlow, "Create Watermark Text Contrast Glow Effect")
                    .SetToolTip(lbWMUseGlow, "Create Watermark Text Contrast Glow Effect")

                    .SetToolTip(lbGlowColor, "Watermark Text Glow Color")

                    ' ----- Watermark Text Box
                    .SetToolTip(txWMText, "Watermark Text and/or Macro")
                    .SetToolTip(lbWMText, "")
                    ' picSetTitle sits with the watermark text controls, but its caption names the
                    ' title wizard. Its long body speaks of the title field and its macros.
                    .SetToolTip(picSetTitle, "Title Text Wizard")

                    ' ----- Watermark Text Wizard
                    .SetToolTip(picWMTextWizard, "Watermark Text Wizard")

                    ' ----- Watermark Size Selector
                    .SetToolTip(picWMMax, "Watermark Size: Max - Full Picture Width")
                    ' The four size choices are icon-plus-label pairs, and their captions scale
                    ' the watermark against the picture's short edge. For a 6000 by 4000 photo,
                    ' Large means 4000 pixels, Medium 2000 and Small 1000. Max follows the full
                    ' width instead, 6000 in landscape and 4000 in portrait.
                    .SetToolTip(lbWMMax, "Watermark Size: Max - Full Picture Width")

                    .SetToolTip(picWMLarge, "Watermark Size: Large - Short Edge Width")
                    .SetToolTip(lbWMLarge, "Watermark Size: Large - Short Edge Width")

                    .SetToolTip(picWMMedium, "Watermark Size: Medium - 1/2 Short Edge Width")
                    .SetToolTip(lbWMMedium, "Watermark Size: Medium - 1/2 Short Edge Width")

                    .SetToolTip(picWMSmall, "Watermark Size: Small - 1/4 Short Edge Width")
                    .SetToolTip(lbWMSmall, "Watermark Size: Small - 1/4 Short Edge Width")

                    ' ----- Oppacity (transparency)
                    .SetToolTip(trackOpacity, "Watermark Opacity")

                    ' ----- Watermark Location Selector
                    .SetToolTip(picTL, "")
                    ' picTL above and the eight buttons from here on get empty text, so the
                    ' location grid shows no tips at all in short mode. Only the long branch names
                    ' their positions.
                    .SetToolTip(picTC, "")
                    .SetToolTip(picTR, "")
                    .SetToolTip(picML, "")
                    .SetToolTip(picMC, "")
                    .SetToolTip(picMR, "")
                    .SetToolTip(picBL, "")
                    .SetToolTip(picBC, "")
                    .SetToolTip(picBR, "")

                    ' The help buttons get the same captions in both modes. In the long branch
                    ' only picHelpTDate gains a body.
                    .SetToolTip(picHelpAuthor, "Show More Author Info")
                    .SetToolTip(picHelpDescription, "Show More Description Info")
                    .SetToolTip(picHelpFixRotation, "Show More Auto-Rotation Info")
                    .SetToolTip(picHelpGPS, "Show More GPS Info")
                    .SetToolTip(picHelpProcExten, "Show More Extension Filter Info")
                    .SetToolTip(picHelpTDate, "Show More Taken Date Info")
                    .SetToolTip(picHelpWMark, "Show More Watermark Text Info")

                Else

                    ' ----- Show Long Version info.
                    .AutoPopDelay = 10000

                    ' ----- File Search Start Folder
                    .SetToolTip(txSourcePath, "Source Folder" & vbCrLf & vbCrLf &
                               "Select a root folder with your photos. " &
                               "If 'Search Sub-Folders' is selected, all subdirectories will be scanned." &
                               vbCrLf &
                               "For 'NI-PLACE' batch processing select" &
                               " the same folder as Source and Target folders.")
                    ' Each full tip from here on is built with & as one string: the heading, two
                    ' vbCrLf breaks (each a carriage return plus line feed) giving one blank line,
                    ' then the body. Explicit vbCrLf inside the body decides where its lines end.
                    ' AutoPopDelay has just been raised to ten seconds for the whole component.
                    .SetToolTip(lbSourcePath, "Source Folder" & vbCrLf & vbCrLf &
                               "Select a root folder with your photos. " &
                               "If 'Search Sub-Folders' is selected, all subdirectories will be scanned." &
                               vbCrLf &
                               "For 'NI-PLACE' batch processing select" &
                               " the same folder as Source and Target folders.")

                    ' ----- Include Sub-Folders checkbox
                    .SetToolTip(picSubFoldersCheck, "Include Sub-Folders" & vbCrLf & vbCrLf &
                                "Check this option to scan all subdirectories in the selected root folder.")
                    ' The text is the same for the checkbox icon and its label. The body is typed
                    ' out twice, so a wording change needs both copies.
                    .SetToolTip(lbSubFoldersInclude, "Include Sub-Folders" & vbCrLf & vbCrLf &
                                "Check this option to scan all subdirectories in the selected root folder.")

                    ' ----- File Search Options
                    .SetToolTip(picSrchOptions, "Photo Search Options" & vbCrLf & vbCrLf &
                                "Modify your file search settings. " &
                                "The options include: File Size; " & vbCrLf &
                                "File Extension and Sub-Folder option.")

                    ' lbSrch01 and lbSrch02 receive identical text. picSrchOptions above has a
                    ' different body that lists the size, extension and sub-folder settings.
                    .SetToolTip(lbSrch01, "Photo Search Options" & vbCrLf & vbCrLf &
                                "Use Search Options Wizard button to modify your files search settings.")

                    .SetToolTip(lbSrch02, "Photo Search Options" & vbCrLf & vbCrLf &
                                "Use Search Options Wizard button to modify your files search settings.")

                    ' ----- File Size Search Limit
                    .SetToolTip(lbMinSize, "")

                    ' ----- File Type (Extensions)
                    .SetToolTip(lbExtList, "")

                    ' ----- Image Transform Commands.
                    .SetToolTip(picRotateLeft, "Rotate Left" & vbCrLf & vbCrLf &
                                "Rotate the current image 90 degrees counterclockwise.")
                    .SetToolTip(picRotateRight, "Rotate Right" & vbCrLf & vbCrLf &
                                "Rotate the current image 90 degrees clockwise.")
                    ' The taken-date body names the three ways the date can change: picking a new
                    ' date, copying the file date, or offsetting the current value. These match
                    ' the option groups further down this branch.
                    .SetToolTip(picDateTaken, "Set Picture Taken Date" & vbCrLf & vbCrLf &
                                "Adjust the current photo Taken Date, either by selecting a new date, " & vbCrLf &
                                "copying file date or offsetting the current Taken Date.")

                    .SetToolTip(picAuthor, "Set Picture Author" & vbCrLf & vbCrLf &
                                "Modify / Add an author to the current image EXIF record.")
                    .SetToolTip(picTitle, "Set Picture Title" & vbCrLf & vbCrLf &
                                "Modify / Add a photo title to the current image EXIF record.")

                    ' Watermark and delete act on the current file. Their long bodies carry the
                    ' warning about working on originals and explain the deleted-record marking,
                    ' while the short branch gives only the action name.
                    .SetToolTip(picWatermark, "Watermark Current Photo" & vbCrLf & vbCrLf &
                                "Create a watermark on the current image with a graphic file or a text." & vbCrLf &
                                "We do not recommend to do this on your original photos without creating a backup copy")
                    .SetToolTip(picDelete, "Mark Current Photo As Deleted" & vbCrLf & vbCrLf &
                                "Delete the current file and mark it's record as 'Deleted' to avoid " & vbCrLf &
                                "creating another copy of the photo in the future.")
                    .SetToolTip(picMoreInfo, "Show More EXIF Info" & vbCrLf & vbCrLf &
                                "Show additional EXIF (metadata) information for the current photo.")

                    ' ----- Displays the current selected
                    .SetToolTip(picShowPhoto, "Show Picture" & vbCrLf & vbCrLf &
                                "Enable / Disable photo viewer while browsing the file list.")
                    .SetToolTip(lbShowPhoto, "Show Picture" & vbCrLf & vbCrLf &
                                "Enable / Disable photo viewer while browsing the file list.")

                    ' ----- Stops the file system search.
                    If CancelSearch Then
                        ' The long cancel tip is built only while CancelSearch is True. Its body
                        ' says that stopping keeps whatever has been found so far, and that a
                        ' search restarts either by selecting a directory again or through the
                        ' refresh button.
                        .SetToolTip(picCancel, "Stop Current File Scan" & vbCrLf & vbCrLf &
                                   "Click here to interrupt the current file search. " & vbCrLf &
                                   "Only folders/files found so far will be shown in the source tree." & vbCrLf &
                                   "To restart the search you can either select a directory again or " &
                                   "click on the 'Search Refresh' button")
                    Else
                        ' Same clearing rule as in the short branch, so an idle cancel button
                        ' shows no tip in either mode.
                        .SetToolTip(picCancel, "")
                    End If

                    ' ----- Launches Folder select dialog.
                    .SetToolTip(picSourceSelect, "Browse For Source Folder" & vbCrLf & vbCrLf &
                                "Find a root folder with pictures on your computer.")

                    ' ----- Launches New search.
                    .SetToolTip(picRefreshSearch, "Search Refresh" & vbCrLf & vbCrLf &
                                "Click here to either re-run interrupted file search or " & vbCrLf &
                                "to search for to search for new files added after the last scan")

                    ' ----- View/Edit EXIF Info.
                    .SetToolTip(picExifInfo, "View/Edit EXIF Info" & vbCrLf & vbCrLf &
                                "Start EXIF data editor to view and/or edit " &
                                " photo metadata" & vbCrLf &
                                " stored in the photo EXIF record.")

                    ' ----- Full Screen.
                    .SetToolTip(picFullScreen, "Full Screen" & vbCrLf & vbCrLf &
                                "Display the current photo in a full screen mode.")

                    ' ----- Grid Display.
                    .SetToolTip(picGridView, "Grid View" & vbCrLf & vbCrLf &
                                "Show files in a table view.")

                    ' ----- Remove EXIF.
                    .SetToolTip(picExifScrub, "Remove EXIF" & vbCrLf & vbCrLf &
                                "Remove all metadate stored in the file EXIF record.")

                    ' ----- Share Photos
                    .SetToolTip(picShare, "Share Photos" & vbCrLf & vbCrLf &
                                "Create a photo collection for sharing. You can add watermark, resize your photos " & vbCrLf &
                                "and remove EXIF information.")

                    ' ----- Tweet Photo
                    .SetToolTip(picTweet, "Tweet Photo" & vbCrLf & vbCrLf &
                                "Post the selected photo on Twitter, add text overlay/watermark, remove EXIF/GPS data." & vbCrLf &
                                "If the selected file is too large (> 3MB Twitter's limit) it will be " &
                                "autmaticaly resized to a an acceptable size.")

                    ' ----- Show Current GPS
                    .SetToolTip(picGeoLocation, "Show Photo Location On Google Maps" & vbCrLf & vbCrLf &
                                "Start you default internet browser and navigate to " & vbCrLf &
                                "the GPS coordinates stored in the photo metadata.")

                    ' ----- Show Default Picture Pocessing Setings
                    .SetToolTip(picDefaults, "View/Edit Default Settings" & vbCrLf & vbCrLf &
                                "Start 'Default Wizard' to modify default application settings.")

                    ' ---- Target File Folder Location Text Box and Browse for Target Button
                    .SetToolTip(lbTargetRoot, "")

                    ' The target text box and browse button share this body, which says copied
                    ' files are sorted into year and month subfolders. Unlike in short mode, the
                    ' heading is the only part that differs between them.
                    .SetToolTip(txTargetRoot, "Select Target Root Folder" & vbCrLf & vbCrLf &
                               "Destination folder where you photos will be copied." & vbCrLf &
                               "The files will be automatically sorted into Year/Month folders " &
                               "(e.g. 2013\01)" & vbCrLf & "For 'NI-PLACE' batch processing" &
                               " select the same folder as Source and Target folders.")

                    .SetToolTip(picTargetRoot, "Browse For Target Root Folder" & vbCrLf & vbCrLf &
                               "Destination folder where you photos will be copied." & vbCrLf &
                               "The files will be automatically sorted into Year/Month folders " &
                               "(e.g. 2013\01)" & vbCrLf & "For 'NI-PLACE' batch processing " &
                               "select the same folder as Source and Target folders.")

                    ' ----- Extensions Filter (list box)
                    .SetToolTip(lstProcExt, "Extention Filter" & vbCrLf & vbCrLf &
                                "Filter selected files by file extension." & vbCrLf &
                                "To exclude any file type, un-check the extension on a list.")

                    ' ----- File Date Filter.
                    .SetToolTip(picFilterByDate, "Filter Pictures By Date" & vbCrLf & vbCrLf &
                                "Using the drop-down date picker select date range for the photos " &
                                "to be processed." & vbCrLf & "You can also use context menu " &
                                "(right-buton click) to set the date to 'Today', 'Last Week' " &
                                "or 'Last Month'.")
                    ' The three date option pairs and the six date fields below all reuse one body
                    ' about the drop-down picker and its context menu shortcuts. The body is typed
                    ' out separately for each control, so a wording change has to be repeated in
                    ' every copy.
                    .SetToolTip(lbFilterByDate, "Filter Pictures By Date" & vbCrLf & vbCrLf &
                                "Using the drop-down date picker select date range for the photos " &
                                "to be processed." & vbCrLf & "You can also use context menu " &
                                "(right-buton click) to set the date to 'Today', 'Last Week' " &
                                "or 'Last Month'.")

                    .SetToolTip(picUseFileDate, "Filter Pictures By File Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range " &
                               "for the photos to be processed." & vbCrLf & "You can also use context menu " &
                               "(right-buton click) to set the date to 'Today', 'Last Week' or " &
                               "'Last Month'.")
                    .SetToolTip(lbUseFileDate, "Filter Pictures By File Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range " &
                               "for the photos to be processed." & vbCrLf & "You can also use context menu " &
                               "(right-buton click) to set the date to 'Today', 'Last Week' or " &
                               "'Last Month'.")

                    .SetToolTip(picUseTakenDate, "Filter Pictures By Taken Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range " &
                               "for the photos to be processed." & vbCrLf & "You can also use context menu " &
                               "(right-buton click) to set the date to 'Today', 'Last Week' or " &
                               "'Last Month'.")
                    .SetToolTip(lbUseTakenDate, "Filter Pictures By Taken Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range " &
                               "for the photos to be processed." & vbCrLf & "You can also use context menu " &
                               "(right-buton click) to set the date to 'Today', 'Last Week' or " &
                               "'Last Month'.")

                    ' For the date text boxes and pickers, each heading keeps that control's
                    ' short-mode caption. Only the body is shared across the whole group.
                    .SetToolTip(txStartDate, "Photo Date Filter Start Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range for the photos to be processed." &
                               vbCrLf & "You can also use context menu (right-buton click) to " &
                               "set the date to " &
                               "'Today', 'Last Week' or " &
                               "'Last Month'.")
                    .SetToolTip(dtpickStartDate, "Select Photo Date Filter Start Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range for the photos to be processed." &
                               vbCrLf & "You can also use context menu (right-buton click) to " &
                               "set the date to " &
                               "'Today', 'Last Week' or " &
                               "'Last Month'.")

                    .SetToolTip(txEndDate, "Photo Date Filter End Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range for the photos to be processed." &
                               vbCrLf & "You can also use context menu (right-buton click) to " &
                               "set the date to " &
                               "'Today', 'Last Week' or " &
                               "'Last Month'.")
                    .SetToolTip(dtpickEndDate, "Select Photo Date Filter End Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range for the photos to be processed." &
                               vbCrLf & "You can also use context menu (right-buton click) to " &
                               "set the date to " &
                               "'Today', 'Last Week' or " &
                               "'Last Month'.")

                    .SetToolTip(lbStartDate, "Select Photo Date Filter Start Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range for the photos to be processed." &
                               vbCrLf & "You can also use context menu (right-buton click) to " &
                               "set the date to " &
                               "'Today', 'Last Week' or " &
                               "'Last Month'.")
                    .SetToolTip(lbEndDate, "Select Photo Date Filter End Date" & vbCrLf & vbCrLf &
                               "Using the drop-down date picker select date range for the photos to be processed." &
                               vbCrLf & "You can also use context menu (right-buton click) to " &
                               "set the date to " &
                               "'Today', 'Last Week' or " &
                               "'Last Month'.")


                    ' ----- Auto rotate option
                    .SetToolTip(picFixRotation, "Auto-Rotate Portrait Photos" & vbCrLf & vbCrLf &
                                "Read EXIF orientation info and rotate picture to reflect the camera position.")

                    .SetToolTip(lbFixRotation, "Auto-Rotate Portrait Photos" & vbCrLf & vbCrLf &
                                "Read EXIF orientation info and rotate picture to reflect the camera position.")

                    ' ----- Resize Pic Option
                    .SetToolTip(picReducePicSize, "Resize Processed Photos" & vbCrLf & vbCrLf &
                                "Reduce picture size by specifying a maximum long edge size in pixels.")

                    .SetToolTip(lbReducePicSize, "Resize Processed Photos" & vbCrLf & vbCrLf &
                                "Reduce picture size by specifying a maximum long edge size in pixels.")

                    ' The resize body appears four times: on the option pair, on lbMaxLongEdge and
                    ' on txMaxPicWidth. All four copies must be kept in step.
                    .SetToolTip(lbMaxLongEdge, "Set Maximum Photo Pixel Size" & vbCrLf & vbCrLf &
                                "Reduce picture size by specifying a maximum long edge size in pixels.")

                    .SetToolTip(txMaxPicWidth, "Set Maximum Photo Pixel Size" & vbCrLf & vbCrLf &
                                "Reduce picture size by specifying a maximum long edge size in pixels.")


                    ' -----
                    .SetToolTip(picProcessChecked, "Process Selected Photos" & vbCrLf & vbCrLf &
                                "You can select files for processing by 'checking' it " &
                                "either in file tree or in a table view.")

                    ' ----- Overwrite Taken Date with File Dates
                    .SetToolTip(picTDateOverwrite, "Overwrite Current Taken Date" & vbCrLf & vbCrLf &
                                "Change EXIF Taken Date. Use either the file date " &
                                "(Created/Modfied) or offset the current Taken Date.")

                    .SetToolTip(lbTDateOverwrite, "Overwrite Current Taken Date" & vbCrLf & vbCrLf &
                                "Change EXIF Taken Date. Use either the file date " &
                                "(Created/Modfied) or offset the current Taken Date.")

                    .SetToolTip(picUseFDateAsTD, "Use File Date As Taken Date" & vbCrLf & vbCrLf &
                                "Use the file date (Created/Modfied) as Taken Date if Taken Date not present or" &
                                vbCrLf & "overwrite the current Taken Date with file date if " &
                                "'Overwrite Current' is also checked.")

                    .SetToolTip(lbUseFDateAsTD, "Use File Date As Taken Date" & vbCrLf & vbCrLf &
                                "Use the file date (Created/Modfied) as Taken Date if Taken Date not present or" &
                                vbCrLf & "overwrite the current Taken Date with file date if " &
                                "'Overwrite Current' is also checked.")

                    ' ----- Offset Taken Date
                    .SetToolTip(picOffsetTDate, "Offset Taken Date By ... " & vbCrLf &
                                "Use the small help button above to show date offset calculator.")

                    ' The offset pair puts a single vbCrLf after its heading, so no blank line
                    ' separates heading and body here, unlike most long tips.
                    .SetToolTip(lbOffSetTD, "Offset Taken Date By ... " & vbCrLf &
                                "Use the small help button above to show date offset calculator.")

                    ' Each unit box has its own body naming the unit it adds or subtracts. The
                    ' last sentence, about the offset calculator button, is the same in all four.
                    .SetToolTip(cmbDays, "Offset Days" & vbCrLf & vbCrLf &
                                "Add/Subtract days from the current Taken Date." & vbCrLf &
                                "Use the small help button above to show date offset calculator.")

                    .SetToolTip(cmbHours, "Offset Hours" & vbCrLf & vbCrLf &
                                "Add/Subtract hours from the current Taken Date." & vbCrLf &
                                "Use the small help button above to show date offset calculator.")

                    .SetToolTip(cmbMinutes, "Offset Minutes" & vbCrLf & vbCrLf &
                                "Add/Subtract minutes from the current Taken Date." & vbCrLf &
                                "Use the small help button above to show date offset calculator.")

                    .SetToolTip(cmbSeconds, "Offset Seconds" & vbCrLf & vbCrLf &
                                "Add/Subtract seconds from the current Taken Date." & vbCrLf &
                                "Use the small help button above to show date offset calculator.")

                    ' ----- Overwrite Author
                    .SetToolTip(picAuthorOverwrite, "Overwrite Current Photo Author")
                    ' The author overwrite pair keeps its one-line caption in long mode. The
                    ' detail sits on txAuthor: without overwrite only photos lacking an author get
                    ' the new value, and overwrite with an empty box clears the author field.
                    .SetToolTip(lbAuthorOverwrite, "Overwrite Current Photo Author")
                    .SetToolTip(txAuthor, "New Photo Author" & vbCrLf & vbCrLf &
                                "Enter photo author to be used for processed photos. " & vbCrLf &
                                "If 'Overwrite Current With' is not checked " &
                                "only photos without author will get the new value." & vbCrLf &
                                "To clear author field for all processed files, check the " &
                                "'Overwrite Current With' option and clear the author name.")

                    ' ----- Overwrite Title
                    .SetToolTip(picTitleOverwrite, "Overwrite Current Photo Title" &
                                vbCrLf & vbCrLf &
                                "Use the small settup button on the right to show " &
                                "'Title Marcro Wizard'.")
                    ' The title pair's long body points to the setup button that opens the title
                    ' wizard. txTitle below repeats the same overwrite rules as the author box and
                    ' ends with the same pointer.
                    .SetToolTip(lbTitleOverwrite, "Overwrite Current Photo Title" &
                                vbCrLf & vbCrLf &
                                "Use the small settup button on the right to show " &
                                "'Title Marcro Wizard'.")
                    .SetToolTip(txTitle, "New Photo Title" & vbCrLf & vbCrLf &
                                "Enter photo title to be used for processed photos. " & vbCrLf &
                                "If 'Overwrite Current With' is not checked " &
                                "only photos without title will get the new value." & vbCrLf &
                                "To clear title field for all processed files, check the " &
                                "'Overwrite Current With' option and clear the title." & vbCrLf &
                                "Use the small settup button on the right to show " &
                                "'Title Marcro Wizard'.")

                    ' ----- Overwrite Description
                    .SetToolTip(picDescriptionOverwrite, "Overwrite Current Photo Description" & vbCrLf & vbCrLf)
                    ' The description pair gets only its heading followed by two line breaks. The
                    ' explanation of the overwrite rules is on txDescription below.
                    .SetToolTip(lbDescriptionOverwrite, "Overwrite Current Photo Description" & vbCrLf & vbCrLf)
                    .SetToolTip(txDescription, "New Photo Description" & vbCrLf & vbCrLf &
                                "Enter photo description to be used for processed photos. " & vbCrLf &
                                "If 'Overwrite Current With' is not checked " &
                                "only photos without description will get the new value." & vbCrLf &
                                "To clear description field for all processed files, check the " &
                                "'Overwrite Current With' option and clear the description.")


                    ' ----- Remove GSP info
                    .SetToolTip(picRemoveGPS, "Remove GPS Information" & vbCrLf & vbCrLf &
                                "Some digital cameras (e.g. smart phone) are capable of recording the GPS coordinates" & vbCrLf &
                                "of the place where the picture was taken. Check this option to " &
                                "remove this information from all processed photos.")
                    ' The GPS body is the same for the option icon and its label, as in short
                    ' mode, and applies the removal to all processed photos.
                    .SetToolTip(lbRemoveGPS, "Remove GPS Information" & vbCrLf & vbCrLf &
                                "Some digital cameras (e.g. smart phone) are capable of recording the GPS coordinates" & vbCrLf &
                                "of the place where the picture was taken. Check this option to " &
                                "remove this information from all processed photos.")

                    ' ----- Watermark Graphic Selector
                    .SetToolTip(picWMUseGraphic, "Use Graphics As Watermark" & vbCrLf & vbCrLf &
                                "Browse to select a graphic file to be used as watermark." & vbCrLf &
                                "Selected image size and transparency will be set by your 'SIZE AND OPACITY'" &
                                " settings.")
                    ' The label's body matches the option picture's body word for word. The text
                    ' box and browse button below carry the same body again.
                    .SetToolTip(lbWMUseGraphic, "Use Graphic As Watermark" & vbCrLf & vbCrLf &
                                "Browse to select a graphic file to be used as watermark." & vbCrLf &
                                "Selected image size and transparency will be set by your 'SIZE AND OPACITY'" &
                                " settings.")

                    .SetToolTip(txWMGraphicPath, "Select Graphic File For Watermark" & vbCrLf & vbCrLf &
                                "Browse to select a graphic file to be used as watermark." & vbCrLf &
                                "Selected image size and transparency will be set by your 'SIZE AND OPACITY'" &
                                " settings.")
                    .SetToolTip(picWMGetGraphic, "Browse For Watermark Graphic File" & vbCrLf & vbCrLf &
                                "Browse to select a graphic file to be used as watermark." & vbCrLf &
                                "Selected image size and transparency will be set by your 'SIZE AND OPACITY'" &
                                " settings.")

                    ' ----- Our Font Style and Color Pickers
                    .SetToolTip(picWMFontSelect, "Select Watermark Text Font" & vbCrLf & vbCrLf &
                                "You only can control the font type and style (Bold, Italic etc), " &
                                "the text size will be managed by the SIZE setting.")

                    ' The text color, glow option and glow color tips all end with the same
                    ' sentence recommending contrasting colors for text and glow.
                    .SetToolTip(lbFontColor, "Watermark Text Color" & vbCrLf & vbCrLf &
                                "Select a color to be used for your watermark text. " & vbCrLf &
                                "For maximum readability we recomend to use contrasting colors " &
                                "for text and glow effect.")
                    .SetToolTip(picWMUseGlow, "Create Watermark Text Contrast Glow Effect" & vbCrLf & vbCrLf &
                                "Check this option to create a 'Glow Effect' around the watermark text. " & vbCrLf &
                                "For maximum readability we recomend to use contrasting colors " &
                                "for text and glow effect.")
                    .SetToolTip(lbWMUseGlow, "Create Watermark Text Contrast Glow Effect" & vbCrLf & vbCrLf &
                                "Check this option to create a 'Glow Effect' around the watermark text. " & vbCrLf &
                                "For maximum readability we recomend to use contrasting colors " &
                                "for text and glow effect.")

                    .SetToolTip(lbGlowColor, "Watermark Text Glow Color" & vbCrLf & vbCrLf &
                                "Select a color to be used for your watermark text 'Glow Effect'. " & vbCrLf &
                                "For maximum readability we recomend to use contrasting colors " &
                                "for text and glow effect.")

                    ' ----- Watermark Text Box
                    .SetToolTip(txWMText, "Watermark Text and/or Macros" & vbCrLf & vbCrLf &
                                "Type the text that you want to use as watermark." & vbCrLf &
                                "Entered text will not auto-wrap so to create a multi-line watermark " &
                                "please use enter key to create multi-line text watermark." & vbCrLf &
                                "Use context menu (right-button click) to add copyright character " &
                                Chr(169) & " or a copy right notice.")
                    ' Chr(169) converts the code through the current ANSI code page, so the symbol
                    ' shown depends on that page. lbWMText repeats the full body of txWMText.
                    .SetToolTip(lbWMText, "Watermark Text and/or Macros" & vbCrLf & vbCrLf &
                                "Type the text that you want to use as watermark." & vbCrLf &
                                "Entered text will not auto-wrap so to create a multi-line watermark " &
                                "please use enter key to create multi-line text watermark." & vbCrLf &
                                "Use context menu (right-button click) to add copyright character " &
                                Chr(169) & " or a copy right notice.")
                    ' The title wizard button keeps a short body, while the text wizard below
                    ' reuses part of the watermark text instructions.
                    .SetToolTip(picSetTitle, "Title Text Wizard" & vbCrLf & vbCrLf &
                                "Show more help with setting up title field, including macros.")

                    ' ----- Watermark Text Wizard
                    .SetToolTip(picWMTextWizard, "Watermark Text Wizard" & vbCrLf & vbCrLf &
                                "Type the text that you want to use as watermark." & vbCrLf &
                                "Entered text will not auto-wrap so to create a multi-line watermark " &
                                "please use enter key ")

                    ' ----- Watermark Size Selector
                    .SetToolTip(picWMMax, "Watermark Size: Max - Full Picture Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to fill the entire " &
                                "picture width." & vbCrLf &
                                "With this setting watermark will have a different size for " &
                                "portrait and landscape photos")
                    ' Each size option's body is duplicated on its label. Max differs from the
                    ' other three by stating that portrait and landscape photos end up with
                    ' different watermark sizes.
                    .SetToolTip(lbWMMax, "Watermark Size: Max - Full Picture Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to fill the entire " &
                                "picture width." & vbCrLf &
                                "With this setting watermark will have a different size for " &
                                "portrait and landscape photos")

                    .SetToolTip(picWMLarge, "Watermark Size: Large - Short Edge Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to the width of " &
                                "a short edge of a picture." & vbCrLf &
                                "With this setting watermark will have sime size for " &
                                "portrait and landscape photos")
                    .SetToolTip(lbWMLarge, "Watermark Size: Large - Short Edge Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to the width of " &
                                "a short edge of a picture." & vbCrLf &
                                "With this setting watermark will have sime size for " &
                                "portrait and landscape photos")

                    .SetToolTip(picWMMedium, "Watermark Size: Medium - 1/2 Short Edge Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to the 1/2 width of " &
                                "a short edge of a picture." & vbCrLf &
                                "With this setting watermark will have sime size for " &
                                "portrait and landscape photos")
                    .SetToolTip(lbWMMedium, "Watermark Size: Medium - 1/2 Short Edge Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to the 1/2 width of " &
                                "a short edge of a picture." & vbCrLf &
                                "With this setting watermark will have sime size for " &
                                "portrait and landscape photos")

                    .SetToolTip(picWMSmall, "Watermark Size: Small - 1/4 Short Edge Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to the 1/4 width of " &
                                "a short edge of a picture." & vbCrLf &
                                "With this setting watermark will have sime size for " &
                                "portrait and landscape photos")
                    .SetToolTip(lbWMSmall, "Watermark Size: Small - 1/4 Short Edge Width" & vbCrLf & vbCrLf &
                                "Watermark image or text will be sized to the 1/4 width of " &
                                "a short edge of a picture." & vbCrLf &
                                "With this setting watermark will have sime size for " &
                                "portrait and landscape photos")

                    ' ----- Oppacity (transparency)
                    .SetToolTip(trackOpacity, "Watermark Opacity" & vbCrLf & vbCrLf &
                                "Use this setting to control the watermark (image or text) " &
                                "opacity.")

                    ' ----- Watermark Location Selector
                    .SetToolTip(picTL, "Watermark Location: Top - Left")
                    ' In long mode each location button names its row (top, middle, bottom) and
                    ' column (left, center, right), matching the T, M, B and L, C, R letters in
                    ' the control names.
                    .SetToolTip(picTC, "Watermark Location: Top - Center")
                    .SetToolTip(picTR, "Watermark Location: Top - Right")
                    .SetToolTip(picML, "Watermark Location: Middle - Left")
                    .SetToolTip(picMC, "Watermark Location: Middle - Center")
                    .SetToolTip(picMR, "Watermark Location: Middle - Right")
                    .SetToolTip(picBL, "Watermark Location: Bottom - Left")
                    .SetToolTip(picBC, "Watermark Location: Bottom - Center")
                    .SetToolTip(picBR, "Watermark Location: Bottom - Right")

                    ' The help buttons reuse their short captions unchanged, so only the longer
                    ' display time distinguishes the two modes for these controls.
                    .SetToolTip(picHelpAuthor, "Show More Author Info")
                    .SetToolTip(picHelpDescription, "Show More Description Info")
                    .SetToolTip(picHelpFixRotation, "Show More Auto-Rotation Info")
                    .SetToolTip(picHelpGPS, "Show More GPS Info")
                    .SetToolTip(picHelpProcExten, "Show More Extension Filter Info")
                    ' picHelpTDate is the only help button with a body. The body points to the
                    ' offset calculation help.
                    .SetToolTip(picHelpTDate, "Show More Taken Date Info" & vbCrLf & vbCrLf &
                               "See more info on calculating Taken Date offset and get help with " &
                               "the offset calculation.")

                    ' Last control in the long branch. It mirrors the last one in the short
                    ' branch, so both branches end on the same control.
                    .SetToolTip(picHelpWMark, "Show More Watermark Text Info")

                End If
            End With

        Catch ex As Exception

        End Try

    End Sub

#End Region ' Generic Methods

End Class
