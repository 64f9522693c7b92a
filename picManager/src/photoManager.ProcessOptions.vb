' Keeps the form's processing-option controls in step with the shared ProcessingOptions object,
' which holds target folder, date filter, resize, EXIF and watermark settings. SynchProcOptions
' works one way, from ProcessingOptions to the controls: it repaints checkbox and option images,
' enables or greys controls and fills text boxes. Most handlers change one setting on
' ProcessingOptions and then call SynchProcOptions, so the screen is rebuilt from the object
' rather than patched; the date-filter handlers also call UpdateCheckedCount. The author and title
' text handlers store text without a resync. Every handler ends in an empty Catch, so a failure
' stops that handler silently.
Imports System.IO
Imports helperClasses
Imports velbeVel
Imports cdwPhotoMgr

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region "Synch"

    ''' <summary>
    ''' Pushes every setting into the controls in one pass. Several assignments here (txMaxPicWidth,
    ''' the offset combos, txAuthor) raise those controls' TextChanged or SelectedIndexChanged
    ''' handlers, which write the value back and may call this method again; the nested pass writes
    ''' the same text, so it settles. An exception midway leaves the later controls showing stale
    ''' values.
    ''' </summary>
    Private Sub SynchProcOptions()
        Try
            With ProcessingOptions

                'Target Folder
                If .TargetFolder.Length > 0 AndAlso IO.Directory.Exists(.TargetFolder) Then
                    ' An existing folder is shown in a regular dark font, and focus moves to
                    ' picTargetRoot.
                    txTargetRoot.Font = New System.Drawing.Font(txTargetRoot.Font.Name, txTargetRoot.Font.Size, System.Drawing.FontStyle.Regular)
                    txTargetRoot.ForeColor = Color.DarkSlateGray
                    txTargetRoot.Text = .TargetFolder
                    picTargetRoot.Focus()
                Else
                    ' A missing or empty folder shows an italic silver placeholder;
                    ' ProcessingOptions.TargetFolder itself is left unchanged.
                    txTargetRoot.Font = New System.Drawing.Font(txTargetRoot.Font.Name, txTargetRoot.Font.Size, System.Drawing.FontStyle.Italic)
                    txTargetRoot.ForeColor = Color.Silver
                    txTargetRoot.Text = "[ Please select a Target Folder ]"
                End If

                'Enable/Disable operations based on Date Filter
                dtpickEndDate.Enabled = .FilterFilesByDate
                dtpickStartDate.Enabled = .FilterFilesByDate

                'Filter by Date
                If .FilterFilesByDate Then
                    picFilterByDate.Image = My.Resources.chkBox18Check
                    'Start Date
                    If Not dtpickStartDate.Value = .FilterStartDate Then
                        dtpickStartDate.Value = .FilterStartDate
                    End If

                    'End Date
                    If Not dtpickEndDate.Value = .FilterEndDate Then
                        dtpickEndDate.Value = .FilterEndDate
                    End If

                    ' The text boxes show the dates in the current culture's short date format.
                    txStartDate.Text = .FilterStartDate.ToShortDateString
                    txEndDate.Text = .FilterEndDate.ToShortDateString

                    'UseDateType
                    picUseFileDate.Enabled = True
                    lbUseFileDate.Enabled = True
                    lbUseFileDate.ForeColor = Color.WhiteSmoke

                    picUseTakenDate.Enabled = True
                    lbUseTakenDate.Enabled = True
                    lbUseTakenDate.ForeColor = Color.WhiteSmoke

                    ' Works as a two-way radio choice. Any UseDateType other than DateTaken is
                    ' written back as FileModifiedDate, so this sync can change the stored
                    ' options, not just the display.
                    If .UseDateType = UseType.DateTaken Then
                        picUseFileDate.Image = My.Resources.optButtonUnchecked
                        picUseTakenDate.Image = My.Resources.optButtonChecked
                    Else
                        If Not .UseDateType = UseType.FileModifiedDate Then
                            .UseDateType = UseType.FileModifiedDate
                        End If
                        picUseFileDate.Image = My.Resources.optButtonChecked
                        picUseTakenDate.Image = My.Resources.optButtonUnchecked
                    End If
                Else
                    ' With filtering off, the date texts are cleared and both date-type choices
                    ' get the disabled image; the labels are only greyed through ForeColor.
                    txStartDate.Clear()
                    txEndDate.Clear()
                    picFilterByDate.Image = My.Resources.chkBox18UnCheck
                    picUseFileDate.Image = My.Resources.optButtonDisabled
                    picUseTakenDate.Image = My.Resources.optButtonDisabled

                    picUseFileDate.Enabled = False
                    lbUseFileDate.ForeColor = Color.Silver

                    picUseTakenDate.Enabled = False
                    lbUseTakenDate.ForeColor = Color.Silver
                End If

                'Rotate portrait pictures
                If .FixRotation Then
                    picFixRotation.Image = My.Resources.chkBox18Check
                Else
                    picFixRotation.Image = My.Resources.chkBox18UnCheck
                End If

                'Max Long Edge
                If .ReduceImageSize Then
                    picReducePicSize.Image = My.Resources.chkBox18Check
                    txMaxPicWidth.Text = .MaxLongEdge.ToString
                    txMaxPicWidth.ReadOnly = False
                    txMaxPicWidth.BackColor = Color.White
                    txMaxPicWidth.SelectionStart = txMaxPicWidth.Text.Length
                Else
                    picReducePicSize.Image = My.Resources.chkBox18UnCheck
                    ' ReadOnly is set before Clear on purpose. Clear raises
                    ' txMaxPicWidth_TextChanged, which only zeroes MaxLongEdge when the box is
                    ' editable, so the stored size survives turning resize off and reappears when
                    ' it is turned back on.
                    txMaxPicWidth.ReadOnly = True
                    txMaxPicWidth.BackColor = Color.White
                    txMaxPicWidth.Clear()
                End If

                'EXIF-Date Taken Overwrite with File Date
                If .EXIFOptions.OverwriteCurrentDate Then
                    picTDateOverwrite.Image = My.Resources.chkBox18Check
                    If .EXIFOptions.UseFileDate Then
                        picUseFDateAsTD.Image = My.Resources.chkBox18Check
                    Else
                        picUseFDateAsTD.Image = My.Resources.chkBox18UnCheck
                    End If
                    If .EXIFOptions.OffsetCurrentDate Then
                        picOffsetTDate.Image = My.Resources.chkBox18Check
                        cmbDays.Enabled = True
                        ' Assigning cmbDays.Text raises cmbDays_TextChanged, which parses the
                        ' value back into DaysOffset and resyncs.
                        cmbDays.Text = .EXIFOptions.DaysOffset.ToString
                        cmbHours.Enabled = True
                        cmbHours.Text = .EXIFOptions.HoursOffset.ToString
                        cmbMinutes.Enabled = True
                        cmbMinutes.Text = .EXIFOptions.MinutesOffset
                        cmbSeconds.Enabled = True
                        cmbSeconds.Text = .EXIFOptions.SecondsOffset
                    Else
                        picOffsetTDate.Image = My.Resources.chkBox18UnCheck
                        cmbDays.Enabled = False
                        cmbHours.Enabled = False
                        cmbMinutes.Enabled = False
                        cmbSeconds.Enabled = False
                    End If
                Else
                    picTDateOverwrite.Image = My.Resources.chkBox18UnCheck
                    If .EXIFOptions.UseFileDate Then
                        picUseFDateAsTD.Image = My.Resources.chkBox18Check
                        If .EXIFOptions.OffsetCurrentDate Then
                            picOffsetTDate.Image = My.Resources.chkBox18Check
                        Else
                            picOffsetTDate.Image = My.Resources.chkBox18UnCheck
                        End If
                    Else
                        picUseFDateAsTD.Image = My.Resources.chkBox18UnCheck
                        ' Without the file date, the offset checkbox shows the undecided image,
                        ' while the stored OffsetCurrentDate flag is kept as is.
                        picOffsetTDate.Image = My.Resources.chkBox18NotSure
                    End If
                    cmbDays.Text = .EXIFOptions.DaysOffset.ToString
                    cmbHours.Text = .EXIFOptions.HoursOffset.ToString
                    cmbMinutes.Text = .EXIFOptions.MinutesOffset.ToString
                    cmbSeconds.Text = .EXIFOptions.SecondsOffset.ToString

                    If .EXIFOptions.UseFileDate AndAlso .EXIFOptions.OffsetCurrentDate Then
                        cmbDays.Enabled = True
                        cmbHours.Enabled = True
                        cmbMinutes.Enabled = True
                        cmbSeconds.Enabled = True
                    Else
                        cmbDays.Enabled = False
                        cmbHours.Enabled = False
                        cmbMinutes.Enabled = False
                        cmbSeconds.Enabled = False
                    End If
                End If

                'EXIF-Author Overwrite
                If .EXIFOptions.OverwriteCurrentAuthor Then
                    picAuthorOverwrite.Image = My.Resources.chkBox18Check
                Else
                    picAuthorOverwrite.Image = My.Resources.chkBox18UnCheck
                End If
                ' Assigning the text raises txAuthor_TextChanged, which stores the same string
                ' back without resyncing.
                txAuthor.Text = .EXIFOptions.Author
                'EXIF-Title Overwrite
                If .EXIFOptions.OverwriteCurrentTitle Then
                    picTitleOverwrite.Image = My.Resources.chkBox18Check
                Else
                    picTitleOverwrite.Image = My.Resources.chkBox18UnCheck
                End If
                ' The title box holds the raw SetTitleMacro string, not an expanded title.
                txTitle.Text = .EXIFOptions.SetTitleMacro

                'EXIF-Description Overwrite
                If .EXIFOptions.OverwriteCurrentDescription Then
                    picDescriptionOverwrite.Image = My.Resources.chkBox18Check
                Else
                    picDescriptionOverwrite.Image = My.Resources.chkBox18UnCheck
                End If
                txDescription.Text = .EXIFOptions.PhotoDescription

                'Remove GPS
                If .EXIFOptions.RemoveGPSData Then
                    picRemoveGPS.Image = My.Resources.chkBox18Check
                Else
                    picRemoveGPS.Image = My.Resources.chkBox18UnCheck
                End If


                'Watermark - Font
                lbWMFont.Text = .WatermarkOptions.fntFont.Name & " " & .WatermarkOptions.fntFont.Style.ToString & vbCrLf & "( Sized to fit the selected watermark area )"

                'Watermark - Use Grapic File Checkbox
                If .WatermarkOptions.UseGraphicsFile Then
                    picWMUseGraphic.Image = My.Resources.chkBox18Check
                    'Watermark - graphic file path textbox
                    txWMGraphicPath.ForeColor = Color.DarkSlateGray
                    'Command buttons
                    'Watermark - Font Select
                    picWMFontSelect.Enabled = False
                    'Watermark - Font Color
                    lbFontColor.Enabled = False
                    panWMFontColor.BackColor = Color.Gray
                    'Watermark - Use Glow
                    picWMUseGlow.Enabled = False
                    picWMUseGlow.Image = My.Resources.chkBox18NotSure
                    lbWMUseGlow.Enabled = False
                    'Watermark - Glow Color
                    lbGlowColor.Enabled = False
                    panWMGlowColor.BackColor = Color.Gray
                    'Watermark - Custom Text
                    txWMText.ReadOnly = True
                    txWMText.ForeColor = Color.Silver
                    txWMText.BackColor = Color.White
                    'Watermark - Custom Text Wizard
                    picWMTextWizard.Enabled = False
                Else
                    picWMUseGraphic.Image = My.Resources.chkBox18UnCheck
                    'Watermark - graphic file path textbox
                    txWMGraphicPath.ForeColor = Color.Silver
                    'Command buttons
                    'Watermark - Font Select
                    picWMFontSelect.Enabled = True
                    'Watermark - Font Color
                    lbFontColor.Enabled = True
                    panWMFontColor.BackColor = .WatermarkOptions.FontColor
                    'Watermark - Use Glow
                    picWMUseGlow.Enabled = True
                    If .WatermarkOptions.UseGlow Then
                        picWMUseGlow.Image = My.Resources.chkBox18Check
                    Else
                        picWMUseGlow.Image = My.Resources.chkBox18UnCheck
                    End If
                    lbWMUseGlow.Enabled = True
                    'Watermark - Glow Color
                    lbGlowColor.Enabled = True
                    panWMGlowColor.BackColor = .WatermarkOptions.GlowColor

                    'Watermark - Custom Text
                    If txWMText.Text <> .WatermarkOptions.CustomText Then
                        txWMText.Text = .WatermarkOptions.CustomText
                    End If
                    txWMText.ReadOnly = False
                    txWMText.ForeColor = Color.DarkSlateGray
                    txWMText.BackColor = Color.White
                    'Watermark - Custom Text Wizard
                    picWMTextWizard.Enabled = True

                End If

                'Watermark - graphic file path textbox text
                If .WatermarkOptions.GraphicsFilePath.Length > 0 AndAlso File.Exists(.WatermarkOptions.GraphicsFilePath) Then
                    txWMGraphicPath.Text = .WatermarkOptions.GraphicsFilePath
                    txWMGraphicPath.Font = New System.Drawing.Font(txWMGraphicPath.Font.Name, txWMGraphicPath.Font.Size, System.Drawing.FontStyle.Regular)
                Else
                    txWMGraphicPath.Text = "[ Please select a graphic file to be used as watermark ]"
                    txWMGraphicPath.Font = New System.Drawing.Font(txWMGraphicPath.Font.Name, txWMGraphicPath.Font.Size, System.Drawing.FontStyle.Italic)
                    txWMGraphicPath.ForeColor = Color.Silver
                End If

                'Watermark - watermark size radiobutton
                Select Case .WatermarkOptions.WatermarkSize
                    Case 1 'max
                        picWMMax.Image = My.Resources.optButtonChecked
                        picWMLarge.Image = My.Resources.optButtonUnchecked
                        picWMMedium.Image = My.Resources.optButtonUnchecked
                        picWMSmall.Image = My.Resources.optButtonUnchecked
                    Case 0 'large
                        picWMMax.Image = My.Resources.optButtonUnchecked
                        picWMLarge.Image = My.Resources.optButtonChecked
                        picWMMedium.Image = My.Resources.optButtonUnchecked
                        picWMSmall.Image = My.Resources.optButtonUnchecked
                    Case 2 'medium
                        picWMMax.Image = My.Resources.optButtonUnchecked
                        picWMLarge.Image = My.Resources.optButtonUnchecked
                        picWMMedium.Image = My.Resources.optButtonChecked
                        picWMSmall.Image = My.Resources.optButtonUnchecked
                    Case 3 'small
                        picWMMax.Image = My.Resources.optButtonUnchecked
                        picWMLarge.Image = My.Resources.optButtonUnchecked
                        picWMMedium.Image = My.Resources.optButtonUnchecked
                        picWMSmall.Image = My.Resources.optButtonChecked
                    Case Else
                        picWMMax.Image = My.Resources.optButtonDisabled
                        picWMLarge.Image = My.Resources.optButtonDisabled
                        picWMMedium.Image = My.Resources.optButtonDisabled
                        picWMSmall.Image = My.Resources.optButtonDisabled
                End Select

                'Watermark - Opacity track bar
                If trackOpacity.Value <> (.WatermarkOptions.Opacity * 100) Then
                    trackOpacity.Value = (.WatermarkOptions.Opacity * 100)
                End If
                'Watermark - Opacity - set current label
                lbWMOpacity.Text = "(Current: " & ProcessingOptions.WatermarkOptions.Opacity.ToString("0%") & ")"

                ' Runs last, after every other control has been synced.
                SynchWMLocation()

            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Wired to both the picture and the label. It acts only while date filtering is on and the
    ''' choice actually changes, then recounts the files that pass the filter.
    ''' </summary>
    Private Sub lbUseTakenDate_Click(sender As Object, e As EventArgs) Handles picUseTakenDate.Click, lbUseTakenDate.Click
        Try
            If ProcessingOptions.FilterFilesByDate Then
                If Not ProcessingOptions.UseDateType = UseType.DateTaken Then
                    ProcessingOptions.UseDateType = UseType.DateTaken
                    SynchProcOptions()
                    UpdateCheckedCount()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking the read-only target display opens the folder picker.
    ''' </summary>
    Private Sub txTargetRoot_Click(sender As Object, e As EventArgs) Handles txTargetRoot.Click
        Try
            GetTargetPath()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts the folder picker at the current target if it exists, otherwise at C:\. It resyncs
    ''' only when the chosen path differs from the stored one.
    ''' </summary>
    Private Sub GetTargetPath()
        Try
            Dim mbDialog As New FolderBrowserDialog
            mbDialog.Description = "Please Select Your Target Folder"
            If ProcessingOptions.TargetFolder.Length > 0 AndAlso IO.Directory.Exists(ProcessingOptions.TargetFolder) Then
                mbDialog.SelectedPath = ProcessingOptions.TargetFolder
            Else
                Try
                    mbDialog.SelectedPath = "C:\"
                Catch ex As Exception

                End Try
            End If
            If mbDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The comparison uses ToLower, so a path differing only in letter case is not
                ' treated as a change and is not stored.
                If Not ProcessingOptions.TargetFolder.ToLower = mbDialog.SelectedPath.ToLower Then
                    ProcessingOptions.TargetFolder = mbDialog.SelectedPath
                    SynchProcOptions()
                End If
            End If
            mbDialog.Dispose()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Filter Files"

    ''' <summary>
    ''' Reacts only when the dropdown calendar closes. The stored start date changes only if the
    ''' pick differs, and the change triggers a resync and a recount.
    ''' </summary>
    Private Sub dtpickStartDate_CloseUp(sender As Object, e As EventArgs) Handles dtpickStartDate.CloseUp
        Try
            If Not IsNothing(ProcessingOptions) Then
                If Not ProcessingOptions.FilterStartDate.Equals(dtpickStartDate.Value) Then
                    ProcessingOptions.FilterStartDate = dtpickStartDate.Value
                    SynchProcOptions()
                    UpdateCheckedCount()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the start date: a different end date is stored, then the display and the
    ''' checked count are refreshed.
    ''' </summary>
    Private Sub dtpickEndDate_CloseUp(sender As Object, e As EventArgs) Handles dtpickEndDate.CloseUp
        Try
            If Not ProcessingOptions.FilterEndDate = dtpickEndDate.Value Then
                ProcessingOptions.FilterEndDate = dtpickEndDate.Value
                SynchProcOptions()
                UpdateCheckedCount()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the date-taken handler. It applies only while filtering is on and the type
    ''' actually changes.
    ''' </summary>
    Private Sub lbUseFileDate_Click(sender As Object, e As EventArgs) Handles picUseFileDate.Click, lbUseFileDate.Click
        Try
            If ProcessingOptions.FilterFilesByDate Then
                If Not ProcessingOptions.UseDateType = UseType.FileModifiedDate Then
                    ProcessingOptions.UseDateType = UseType.FileModifiedDate
                    SynchProcOptions()
                    UpdateCheckedCount()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the normal help image left pressed by MouseDown. It then shows an information-only
    ''' dialog, with the second message line and the OK button hidden.
    ''' </summary>
    Private Sub picProcExtenHelp_Click(sender As Object, e As EventArgs) Handles picHelpProcExten.Click
        Try
            Dim defPic As PictureBox = sender
            defPic.Image = My.Resources.btnHelp19
            Dim myCustMsgBox As New fCustomMsg
            myCustMsgBox.lbMsg01.Text = "To further filter files for processing, you can exclude file extensions from the list of loaded files by de-selecting them on the processing file type list. To incude addtional file types, please use 'Source' section located in the top-left portion of the main Photo Manager screen."

            myCustMsgBox.lbMsg02.Visible = False
            myCustMsgBox.picOK.Visible = False
            myCustMsgBox.ShowDialog()
            myCustMsgBox.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The help icon has three image states: pressed on MouseDown, hover on MouseEnter, and normal
    ''' on MouseLeave and Click.
    ''' </summary>
    Private Sub picProcExtenHelp_MouseDown(sender As Object, e As MouseEventArgs) Handles picHelpProcExten.MouseDown
        Try
            Dim defPic As PictureBox = sender
            defPic.Image = My.Resources.btnHelp19_MClick
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The hover image while the pointer is over the icon.
    ''' </summary>
    Private Sub picProcExtenHelp_MouseEnter(sender As Object, e As EventArgs) Handles picHelpProcExten.MouseEnter
        Try
            Dim defPic As PictureBox = sender
            defPic.Image = My.Resources.btnHelp19_MOver
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the icon returns it to the normal image.
    ''' </summary>
    Private Sub picProcExtenHelp_MouseLeave(sender As Object, e As EventArgs) Handles picHelpProcExten.MouseLeave
        Try
            Dim defPic As PictureBox = sender
            defPic.Image = My.Resources.btnHelp19
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Pic Options"
    ''' <summary>
    ''' Toggles the flag from the picture or its label, then repaints through the resync.
    ''' </summary>
    Private Sub lbFixRotation_Click(sender As Object, e As EventArgs) Handles picFixRotation.Click, lbFixRotation.Click
        Try
            ProcessingOptions.FixRotation = Not ProcessingOptions.FixRotation
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The OK button that lets the user enable auto-rotation is offered only while FixRotation is
    ''' off. An OK result turns it on and resyncs.
    ''' </summary>
    Private Sub picHelpFixRotation_Click(sender As Object, e As EventArgs) Handles picHelpFixRotation.Click
        Try
            Dim defPic As PictureBox = sender
            defPic.Image = My.Resources.btnHelp19
            Dim myCustMsgBox As New fCustomMsg
            myCustMsgBox.lbMsg01.Text = "Most of today's digital cameras have a built-in orientation sensor. The output of this sensor is used to set the EXIF orientation flag in the image file's metatdata to reflect the positioning of the camera with respect to the ground. This setting can be used to auto correct picture orientation when displayed on a screen."

            myCustMsgBox.lbMsg02.Text = "Do you want Photo Manager to auto-rotate portrait pictures?"
            If ProcessingOptions.FixRotation = False Then
                myCustMsgBox.lbMsg02.Visible = True
                myCustMsgBox.picOK.Visible = True
            Else
                myCustMsgBox.lbMsg02.Visible = False
                myCustMsgBox.picOK.Visible = False
            End If

            If myCustMsgBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                ProcessingOptions.FixRotation = True
                SynchProcOptions()
            End If
            myCustMsgBox.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggling resize on or off also makes the size box editable or read-only through
    ''' SynchProcOptions.
    ''' </summary>
    Private Sub picReducePicSize_Click(sender As Object, e As EventArgs) Handles picReducePicSize.Click, lbReducePicSize.Click
        Try
            ProcessingOptions.ReduceImageSize = Not ProcessingOptions.ReduceImageSize
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets through only key codes 48–57 (the digits 0–9), 8 (backspace) and 127; any other key is
    ''' swallowed by setting Handled. Pasted text does not pass through KeyPress.
    ''' </summary>
    Private Sub txMaxPicWidth_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txMaxPicWidth.KeyPress
        Try
            Dim s As Integer = Asc(e.KeyChar)
            'allow delete, backspace and numbers
            If (s >= 48 AndAlso s <= 57) OrElse s = 127 OrElse s = 8 Then Exit Sub
            e.Handled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parses the box into MaxLongEdge. An empty, editable box stores 0, and an empty read-only box
    ''' (the Clear during sync) keeps the old value. Non-digit or too-large text, for example
    ''' "99999999999", throws in CType and is ignored by the Catch.
    ''' </summary>
    Private Sub txMaxPicWidth_TextChanged(sender As Object, e As EventArgs) Handles txMaxPicWidth.TextChanged
        Try
            If txMaxPicWidth.Text.Length > 0 Then
                ProcessingOptions.MaxLongEdge = CType(txMaxPicWidth.Text, Integer)
            Else
                If Not txMaxPicWidth.ReadOnly Then
                    ProcessingOptions.MaxLongEdge = 0
                End If
            End If

            ' Records the caret's distance from the end, because the resync rewrites Text. For
            ' example, typing "0" in front of "800" gives "0800" with the caret 3 from the end;
            ' the sync writes "800", and the caret returns to 3 − 3 = 0.
            Dim myPos As Integer = txMaxPicWidth.Text.Length - txMaxPicWidth.SelectionStart

            SynchProcOptions()

            txMaxPicWidth.SelectionStart = txMaxPicWidth.Text.Length - myPos
            txMaxPicWidth.SelectionLength = 0

            'keep focus so cursor stays
            txMaxPicWidth.Focus()

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "EXIF"

#Region "Taken Date"

    ''' <summary>
    ''' Flipping date overwrite changes which offset and file-date controls the resync enables.
    ''' </summary>
    Private Sub lbTDateOverwrite_Click(sender As Object, e As EventArgs) Handles picTDateOverwrite.Click, lbTDateOverwrite.Click
        Try
            ProcessingOptions.EXIFOptions.OverwriteCurrentDate = Not ProcessingOptions.EXIFOptions.OverwriteCurrentDate
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flipping UseFileDate also decides whether the offset checkbox shows the undecided image
    ''' while overwrite is off.
    ''' </summary>
    Private Sub lbUseFDateAsTD_Click(sender As Object, e As EventArgs) Handles lbUseFDateAsTD.Click, picUseFDateAsTD.Click
        Try
            ProcessingOptions.EXIFOptions.UseFileDate = Not ProcessingOptions.EXIFOptions.UseFileDate
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flipping the offset flag enables or disables the four offset combos through the resync.
    ''' </summary>
    Private Sub lbOffSetTD_Click(sender As Object, e As EventArgs) Handles lbOffSetTD.Click, picOffsetTDate.Click
        Try
            ProcessingOptions.EXIFOptions.OffsetCurrentDate = Not ProcessingOptions.EXIFOptions.OffsetCurrentDate
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Days uses TextChanged, so typed text counts; the other three units react only to list
    ''' selection. IsNumeric accepts decimals that CType rounds, so "1.5" stores 2. Non-numeric text
    ''' is not stored, and the resync then writes the stored offset back over it where the combos
    ''' are filled.
    ''' </summary>
    Private Sub cmbDays_TextChanged(sender As Object, e As EventArgs) Handles cmbDays.TextChanged

        Try
            If IsNumeric(cmbDays.Text) Then
                ProcessingOptions.EXIFOptions.DaysOffset = CType(cmbDays.Text, Integer)
            End If
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores a numeric hour offset picked from the list, then resyncs.
    ''' </summary>
    Private Sub cmbHours_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHours.SelectedIndexChanged
        Try
            If IsNumeric(cmbHours.Text) Then
                ProcessingOptions.EXIFOptions.HoursOffset = CType(cmbHours.Text, Integer)
            End If
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as hours, for the minute offset.
    ''' </summary>
    Private Sub cmbMinutes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMinutes.SelectedIndexChanged
        Try
            If IsNumeric(cmbMinutes.Text) Then
                ProcessingOptions.EXIFOptions.MinutesOffset = CType(cmbMinutes.Text, Integer)
            End If
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as hours, for the second offset.
    ''' </summary>
    Private Sub cmbSeconds_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeconds.SelectedIndexChanged
        Try
            If IsNumeric(cmbSeconds.Text) Then
                ProcessingOptions.EXIFOptions.SecondsOffset = CType(cmbSeconds.Text, Integer)
            End If
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Author"
    ''' <summary>
    ''' Toggles whether the author text replaces an existing author, then repaints.
    ''' </summary>
    Private Sub lbAuthorOverwrite_Click(sender As Object, e As EventArgs) Handles picAuthorOverwrite.Click, lbAuthorOverwrite.Click
        Try
            ProcessingOptions.EXIFOptions.OverwriteCurrentAuthor = Not ProcessingOptions.EXIFOptions.OverwriteCurrentAuthor
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the text on every keystroke with no resync, so the box is never rewritten while
    ''' typing.
    ''' </summary>
    Private Sub txAuthor_TextChanged(sender As Object, e As EventArgs) Handles txAuthor.TextChanged
        Try
            ProcessingOptions.EXIFOptions.Author = txAuthor.Text
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Stores the title macro text as typed, with no resync, like the author box.
    ''' </summary>
    Private Sub txTitle_TextChanged(sender As Object, e As EventArgs) Handles txTitle.TextChanged
        Try
            ProcessingOptions.EXIFOptions.SetTitleMacro = txTitle.Text
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
