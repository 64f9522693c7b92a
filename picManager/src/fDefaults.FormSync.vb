' Keeps the defaults form in step with the shared oDefaults settings object, which is the single
' source of truth. SynchFormToDefaults reads each setting and redraws picture-box option buttons
' and check boxes, text, colours and enabled states from it. The click and key handlers each
' change one oDefaults field and then call SynchFormToDefaults, so the display is always rebuilt
' from the settings rather than patched control by control. Exceptions are caught and dropped in
' every handler that has a Try, so a failure leaves the form as it was at that point.
Imports System.IO
Imports helperClasses
Imports EXIF_Helper.ExifTool

Partial Public Class fDefaults
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Besides drawing, this writes back to oDefaults in three places: an unknown media type is
  ''' replaced, the date range is reset while date filtering is off, and the graphic watermark is
  ''' switched off when no file gets chosen. It can also open a dialog through GetGraphicFile, so
  ''' calling it is not purely cosmetic.
  ''' </summary>
  Private Sub SynchFormToDefaults()

    ' One Try covers the whole sync, so an exception in any section silently skips every section
    ' after it, and those controls keep stale values until the next call.
    Try
      With oDefaults
        'Source Options
        Select Case .FileSearchOptions.MediaType
          ' CD/DVD and removable modes both grey the source text, show the placeholder and disable
          ' the folder button, since only Folder mode uses a fixed source path.
          Case appEnums.enumMediaType.CDDVD 'CDDVD
            picCDVD.Image = My.Resources.optButtonChecked
            picHDrive.Image = My.Resources.optButtonUnchecked
            txSourcePath.Text = "[ Please make a folder selection ]"
            txSourcePath.BackColor = Color.White
            txSourcePath.ForeColor = Color.Silver
            picSourcePath.Enabled = False
            picRMedia.Image = My.Resources.optButtonUnchecked
          Case appEnums.enumMediaType.Folder 'Folder
            picCDVD.Image = My.Resources.optButtonUnchecked
            picHDrive.Image = My.Resources.optButtonChecked
            txSourcePath.BackColor = Color.White
            txSourcePath.ForeColor = Color.DarkSlateGray
            ' A stored folder is shown only if it is non-empty and still exists; otherwise the
            ' placeholder appears, but the stored path in oDefaults is left unchanged.
            If .FileSearchOptions.SourceFolder.Length > 0 AndAlso IO.Directory.Exists(.FileSearchOptions.SourceFolder) Then
              txSourcePath.Text = .FileSearchOptions.SourceFolder
            Else
              txSourcePath.Text = "[ Please make a folder selection ]"
            End If
            picSourcePath.Enabled = True
            picRMedia.Image = My.Resources.optButtonUnchecked
          Case appEnums.enumMediaType.RemoveMedia 'Removable
            picCDVD.Image = My.Resources.optButtonUnchecked
            picHDrive.Image = My.Resources.optButtonUnchecked
            txSourcePath.Text = "[ Please make a folder selection ]"
            txSourcePath.BackColor = Color.White
            txSourcePath.ForeColor = Color.Silver
            picSourcePath.Enabled = False
            picRMedia.Image = My.Resources.optButtonChecked
          ' An unrecognised media type is overwritten in the settings with the raw value 1, and
          ' the controls are drawn with the removable option checked.
          Case Else
            .FileSearchOptions.MediaType = 1
            picCDVD.Image = My.Resources.optButtonUnchecked
            picHDrive.Image = My.Resources.optButtonUnchecked
            txSourcePath.Text = "[ Please make a folder selection ]"
            txSourcePath.BackColor = Color.White
            txSourcePath.ForeColor = Color.Silver
            picSourcePath.Enabled = False
            picRMedia.Image = My.Resources.optButtonChecked
        End Select
        If .FileSearchOptions.IncludeSubFolders Then
          picSubFoldersCheck.Image = My.Resources.chkBox18Check
        Else
          picSubFoldersCheck.Image = My.Resources.chkBox18UnCheck
        End If

        'Extensions List
        Dim extsToRemove As New List(Of Integer)
        ' The list is reconciled in two passes: first drop items missing from the settings, then
        ' append settings entries not yet listed. Example: list [jpg, png] with settings [png,
        ' gif] loses index 0 to give [png], then gains gif to give [png, gif]. Surviving items
        ' keep their order.
        For i As Integer = 0 To lstExtensions.Items.Count - 1
          If Not (.FileSearchOptions.Extensions.Contains(lstExtensions.Items.Item(i).ToString) = True) Then 'proceed to select the customized list
            extsToRemove.Add(i)
          End If
        Next

        ' Example: indexes [0, 2] are removed as 2, then 0; removing 0 first would shift the old
        ' index 2 down to 1.
        extsToRemove.Reverse() 'remove from the end so the remaining indexes stay valid
        For Each reqRexIndex As Integer In extsToRemove
          lstExtensions.Items.RemoveAt(reqRexIndex)
        Next
        For Each rExt As String In .FileSearchOptions.Extensions
          ' The Contains check means a value repeated in the settings still appears only once in
          ' the list box.
          If (lstExtensions.Items.Contains(rExt)) = False Then
            lstExtensions.Items.Add(rExt)
          End If
        Next

        'Minimum File Size Limits details
        Dim ssize As Integer
        ' Only the exact byte counts 5120, 15360 and 40960 select a preset. Any other value, for
        ' example 10000, selects the custom option and leaves the box editable with the value
        ' shown as "10,000".
        ssize = .FileSearchOptions.MinimumSize
        If ssize = 5 * 1024 Then 'this is the bottom limit supported..
          picSizeTiny.Image = My.Resources.optButtonChecked
          picSizeSmall.Image = My.Resources.optButtonUnchecked
          picSizeMid.Image = My.Resources.optButtonUnchecked
          picSizeCustom.Image = My.Resources.optButtonUnchecked
          ' A preset still writes its value into the custom box, but in silver and read-only, so
          ' the box shows the active limit without accepting edits.
          txCustomSize.Text = (5 * 1024).ToString("#,##0")
          txCustomSize.ForeColor = Color.Silver
          txCustomSize.ReadOnly = True
        ElseIf ssize = 15 * 1024 Then 'lower default setting
          picSizeTiny.Image = My.Resources.optButtonUnchecked
          picSizeSmall.Image = My.Resources.optButtonChecked
          picSizeMid.Image = My.Resources.optButtonUnchecked
          picSizeCustom.Image = My.Resources.optButtonUnchecked
          txCustomSize.Text = (15 * 1024).ToString("#,##0")
          txCustomSize.ForeColor = Color.Silver
          txCustomSize.ReadOnly = True
        ElseIf ssize = 40 * 1024 Then 'above the default setting
          picSizeTiny.Image = My.Resources.optButtonUnchecked
          picSizeSmall.Image = My.Resources.optButtonUnchecked
          picSizeMid.Image = My.Resources.optButtonChecked
          picSizeCustom.Image = My.Resources.optButtonUnchecked
          txCustomSize.Text = (40 * 1024).ToString("#,##0")
          txCustomSize.ForeColor = Color.Silver
          txCustomSize.ReadOnly = True
        Else 'custom setting
          picSizeTiny.Image = My.Resources.optButtonUnchecked
          picSizeSmall.Image = My.Resources.optButtonUnchecked
          picSizeMid.Image = My.Resources.optButtonUnchecked
          picSizeCustom.Image = My.Resources.optButtonChecked
          txCustomSize.Text = .FileSearchOptions.MinimumSize.ToString("#,##0")
          txCustomSize.ForeColor = Color.DarkSlateGray
          txCustomSize.ReadOnly = False
        End If

        'Target Folder...
        If .TargetFolder.Length > 0 AndAlso IO.Directory.Exists(.TargetFolder) Then
          ' The target path is shown only when it exists on disk; otherwise a silver placeholder
          ' is shown and the setting itself is not cleared.
          txTargetRoot.Text = .TargetFolder
          txTargetRoot.ForeColor = Color.DarkSlateGray
        Else
          txTargetRoot.Text = "[ Please Select Processing Target Folder ]"
          txTargetRoot.ForeColor = Color.Silver
        End If

        If .FixRotation Then
          picFixRotation.Image = My.Resources.chkBox18Check
        Else
          picFixRotation.Image = My.Resources.chkBox18UnCheck
        End If

        'Reduce Image Size
        If .ReduceImageSize = True Then
          ' With reduction off, the width box keeps whatever text it already had; only its colour
          ' and read-only state change.
          picReducePicSize.Image = My.Resources.chkBox18Check
          txMaxPicWidth.Text = .MaxLongEdge.ToString("#,##0")
          txMaxPicWidth.ReadOnly = False
          txMaxPicWidth.ForeColor = Color.DarkSlateGray
          txMaxPicWidth.BackColor = Color.White
        Else
          picReducePicSize.Image = My.Resources.chkBox18UnCheck
          txMaxPicWidth.ReadOnly = True
          txMaxPicWidth.ForeColor = Color.Silver
          txMaxPicWidth.BackColor = Color.White
        End If

        'Filter based on dates details
        If .FilterFilesByDate = True Then
          ' With filtering on, the pickers and text boxes are loaded from the stored range, and
          ' the file-date or taken-date option is enabled. Any value other than FileDate is drawn
          ' as taken date.
          picFilterByDate.Image = My.Resources.chkBox18Check
          If dtpickStartDate.Value <> .FilterStartDate Then dtpickStartDate.Value = .FilterStartDate
          If dtpickEndDate.Value <> .FilterEndDate Then dtpickEndDate.Value = .FilterEndDate
          txStartDate.Text = .FilterStartDate.ToShortDateString
          txEndDate.Text = .FilterEndDate.ToShortDateString
          txStartDate.ForeColor = Color.DarkSlateGray
          txEndDate.ForeColor = Color.DarkSlateGray
          dtpickStartDate.Enabled = True
          dtpickEndDate.Enabled = True
          picUseFileDate.Enabled = True
          picUseTakenDate.Enabled = True
          If .UseDateType = appEnums.enumDateType.FileDate Then 'use FileDate
            picUseFileDate.Image = My.Resources.optButtonChecked
            picUseTakenDate.Image = My.Resources.optButtonUnchecked
          Else
            picUseFileDate.Image = My.Resources.optButtonUnchecked
            picUseTakenDate.Image = My.Resources.optButtonChecked
          End If
        Else
          ' With filtering off, the stored range is reset on every sync to 1 Jan 2000 through the
          ' current time. A previously chosen range is therefore lost as soon as the form is
          ' refreshed with the filter off.
          picFilterByDate.Image = My.Resources.chkBox18UnCheck
          picUseFileDate.Image = My.Resources.optButtonDisabled
          picUseTakenDate.Image = My.Resources.optButtonDisabled
          .FilterStartDate = New DateTime(2000, 1, 1)
          .FilterEndDate = Now
          dtpickStartDate.Value = .FilterStartDate
          dtpickEndDate.Value = .FilterEndDate
          txStartDate.Text = .FilterStartDate.ToShortDateString
          txEndDate.Text = .FilterEndDate.ToShortDateString
          txStartDate.ForeColor = Color.Silver
          dtpickStartDate.Enabled = False
          dtpickEndDate.Enabled = False
          txEndDate.ForeColor = Color.Silver
          picUseFileDate.Image = My.Resources.optButtonDisabled
          picUseTakenDate.Image = My.Resources.optButtonDisabled
          picUseFileDate.Enabled = False
          picUseTakenDate.Enabled = False
        End If

        'Show Help
        If .ShowHelp Then
          picExtraHelp.Image = My.Resources.chkBox18Check
        Else
          picExtraHelp.Image = My.Resources.chkBox18UnCheck
        End If

        'Date Taken (REAL) option
        If .EXIFOptions.OverwriteCurrentDate = True Then
          ' The offset combos are enabled when overwriting with the offset option on, or when not
          ' overwriting but with both UseFileDate and the offset option on. In the overwrite
          ' branch the combo texts are loaded only when the offset is on.
          picTDateOverwrite.Image = My.Resources.chkBox18Check
          If .EXIFOptions.UseFileDate Then
            picUseFDateAsTD.Image = My.Resources.chkBox18Check
          Else
            picUseFDateAsTD.Image = My.Resources.chkBox18UnCheck
          End If
          If .EXIFOptions.OffsetCurrentDate Then
            picOffsetTDate.Image = My.Resources.chkBox18Check
            cmbDays.Enabled = True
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
        Else 'NOT to be overwritten by FILE Date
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
            ' When neither overwriting nor using the file date, the offset check box is drawn with
            ' the not-sure image to show the option does not apply.
            picOffsetTDate.Image = My.Resources.chkBox18NotSure
          End If
          ' The stored offsets are always copied into the combos in this branch, even when they
          ' are disabled, so turning the offset on later shows the saved values.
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

        'Author
        If .EXIFOptions.OverwriteCurrentAuthor = True Then
          picAuthorOverwrite.Image = My.Resources.chkBox18Check
        Else
          picAuthorOverwrite.Image = My.Resources.chkBox18UnCheck
        End If
        If Me.txAuthor.Text <> .EXIFOptions.Author Then
          Me.txAuthor.Text = .EXIFOptions.Author
        End If

        'TITLE
        If .EXIFOptions.OverwriteCurrentTitle = True Then
          picTitleOverwrite.Image = My.Resources.chkBox18Check
        Else
          picTitleOverwrite.Image = My.Resources.chkBox18UnCheck
        End If
        If Me.txTitle.Text <> .EXIFOptions.SetTitleMacro Then
          Me.txTitle.Text = .EXIFOptions.SetTitleMacro
        End If

        'Description
        If .EXIFOptions.OverwriteCurrentDescription = True Then
          picDescriptionOverwrite.Image = My.Resources.chkBox18Check
        Else
          picDescriptionOverwrite.Image = My.Resources.chkBox18UnCheck
        End If
        If Me.txDescription.Text <> .EXIFOptions.PhotoDescription Then
          Me.txDescription.Text = .EXIFOptions.PhotoDescription
        End If


        'RemoveGPS
        If .EXIFOptions.RemoveGPSData = True Then
          picRemoveGPS.Image = My.Resources.chkBox18Check
        Else
          picRemoveGPS.Image = My.Resources.chkBox18UnCheck
        End If

        '********************************************************
        'Watermarking Options
        '********************************************************
        If .WatermarkOptions.UseGraphicsFile = True Then
          ' A graphic watermark that is switched on with no path makes the sync prompt for a file.
          ' If the path is still empty afterwards, the option is turned off in the settings rather
          ' than being left on without a file.
          If .WatermarkOptions.GraphicsFilePath.Length = 0 Then 'didn't get a graphics file details, ask for a selection
            GetGraphicFile()
            If .WatermarkOptions.GraphicsFilePath.Length = 0 Then 'hmm, didn't get a graphics file details..
              .WatermarkOptions.UseGraphicsFile = False
              picWMUseGraphic.Image = My.Resources.chkBox18UnCheck
            Else
              picWMUseGraphic.Image = My.Resources.chkBox18Check
            End If
          Else
            picWMUseGraphic.Image = My.Resources.chkBox18Check
          End If
        Else
          picWMUseGraphic.Image = My.Resources.chkBox18UnCheck
        End If
        ' The path box is greyed when the graphic is unused, but a stored path is still displayed.
        If .WatermarkOptions.UseGraphicsFile Then txWMGraphicPath.ForeColor = Color.DarkSlateGray Else txWMGraphicPath.ForeColor = Color.Silver
        If .WatermarkOptions.GraphicsFilePath.Length > 0 Then
          txWMGraphicPath.Text = .WatermarkOptions.GraphicsFilePath
        Else
          txWMGraphicPath.Text = "[ Please select a graphic file to be used as watermark ]"
        End If

        'Watermark Size
        Select Case .WatermarkOptions.WatermarkSize
          Case appEnums.enumWGrapicSize.SxXL
            picWMMax.Image = My.Resources.optButtonChecked
            picWMLarge.Image = My.Resources.optButtonUnchecked
            picWMMedium.Image = My.Resources.optButtonUnchecked
            picWMSmall.Image = My.Resources.optButtonUnchecked
          Case appEnums.enumWGrapicSize.SxL
            picWMMax.Image = My.Resources.optButtonUnchecked
            picWMLarge.Image = My.Resources.optButtonChecked
            picWMMedium.Image = My.Resources.optButtonUnchecked
            picWMSmall.Image = My.Resources.optButtonUnchecked
          Case appEnums.enumWGrapicSize.SxMd
            picWMMax.Image = My.Resources.optButtonUnchecked
            picWMLarge.Image = My.Resources.optButtonUnchecked
            picWMMedium.Image = My.Resources.optButtonChecked
            picWMSmall.Image = My.Resources.optButtonUnchecked
          Case appEnums.enumWGrapicSize.SxS
            picWMMax.Image = My.Resources.optButtonUnchecked
            picWMLarge.Image = My.Resources.optButtonUnchecked
            picWMMedium.Image = My.Resources.optButtonUnchecked
            picWMSmall.Image = My.Resources.optButtonChecked
          ' An unrecognised size value draws all four size options as disabled, with none
          ' selected.
          Case Else
            picWMMax.Image = My.Resources.optButtonDisabled
            picWMLarge.Image = My.Resources.optButtonDisabled
            picWMMedium.Image = My.Resources.optButtonDisabled
            picWMSmall.Image = My.Resources.optButtonDisabled
        End Select

        'Custom Text Options
        'Font
        lbWMFont.Text = .WatermarkOptions.fntFont.Name & " " & .WatermarkOptions.fntFont.Style.ToString & vbCrLf & "( Font size will be adjusted to fit the selected watermark area )"

        'Use Glow
        If .WatermarkOptions.UseGlow Then
          picWMUseGlow.Image = My.Resources.chkBox18Check
        Else
          picWMUseGlow.Image = My.Resources.chkBox18UnCheck
        End If

        'Font Color
        panFontColor.BackColor = .WatermarkOptions.FontColor
        ' Each channel of the label colour is 255 - (128 + c \ 2), that is 127 - c \ 2, which
        ' keeps it in the range 0 to 127. Example: a white font (255,255,255) gives black (0,0,0),
        ' and a black font gives grey (127,127,127). A darkened inverse keeps the label readable
        ' on the swatch behind it.
        lbFontColor.ForeColor = Color.FromArgb(255 - (128 + .WatermarkOptions.FontColor.R \ 2), 255 - (128 + .WatermarkOptions.FontColor.G \ 2), 255 - (128 + .WatermarkOptions.FontColor.B \ 2))

        'Glow Color
        panGlowColor.BackColor = .WatermarkOptions.GlowColor

        'Custom Text
        If Me.txWMText.Text <> .WatermarkOptions.CustomText Then
          Me.txWMText.Text = .WatermarkOptions.CustomText
        End If
        ' The glow label uses the same darkened-inverse formula against the glow colour swatch.
        lbGlowColor.ForeColor = Color.FromArgb(255 - (128 + .WatermarkOptions.GlowColor.R \ 2), 255 - (128 + .WatermarkOptions.GlowColor.G \ 2), 255 - (128 + .WatermarkOptions.GlowColor.B \ 2))

        'Opacity

        If trackOpacity.Value <> (.WatermarkOptions.Opacity * 100) Then
          ' Opacity is stored as a fraction and mapped to the 0–100 track, so 0.35 gives 35; CInt
          ' rounds half to even. A value outside the track's range throws, and the outer Catch
          ' then skips the remaining lines.
          trackOpacity.Value = CInt(.WatermarkOptions.Opacity * 100)
        End If
        ' The label shows the same rounded percentage as the track, so 0.35 displays as "(Current:
        ' 35%)".
        lbWMOpacity.Text = "(Current: " & CInt(.WatermarkOptions.Opacity * 100).ToString() & "%)"
      End With
      ' Every sync ends by moving focus to the opacity track, away from whichever control
      ' triggered it. The extension key handler re-focuses its text box afterwards for this
      ' reason.
      trackOpacity.Focus()
    Catch ex As Exception

    End Try
  End Sub

#Region "Source Folder Selection"

  ''' <summary>
  ''' Clicking the path text opens the folder dialog only in Folder mode; in the other modes the
  ''' click does nothing.
  ''' </summary>
  Private Sub txSourcePath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txSourcePath.Click
    Try
      If oDefaults.FileSearchOptions.MediaType = appEnums.enumMediaType.Folder Then
        SelectSource() 'if folder selection is on, select source folder
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub txSourcePath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txSourcePath.TextChanged

  End Sub

  Private Sub picSourcePath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picSourcePath.Click
    Try
      Dim s As PictureBox = sender
      ' MouseDown swapped in the pressed image, so the click restores the normal image before the
      ' dialog may open.
      s.Image = My.Resources.btnGetFiles30 'reset the button image || AddHandler programatically doesn't seem to work when simulating file selection process
      If oDefaults.FileSearchOptions.MediaType = appEnums.enumMediaType.Folder Then
        SelectSource() 'if folder selection is on, select source folder
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' The dialog starts at the stored folder if it still exists, otherwise at C:\. The setting
  ''' changes only on OK with a different path, and only if that path is not part of the system
  ''' directory.
  ''' </summary>
  Private Sub SelectSource()
    Try
      Dim sourceF As New FolderBrowserDialog
      sourceF.Description = "Please Select Default Source Folder"
      If oDefaults.FileSearchOptions.SourceFolder.Length > 0 AndAlso IO.Directory.Exists(oDefaults.FileSearchOptions.SourceFolder) Then
        sourceF.SelectedPath = oDefaults.FileSearchOptions.SourceFolder
      Else 'set default...
        Try
          sourceF.SelectedPath = "C:\"
        Catch ex As Exception

        End Try
      End If
      If sourceF.ShowDialog() = DialogResult.OK Then
        ' The comparison ignores case, so choosing the same folder with different casing changes
        ' nothing and does not resync.
        If oDefaults.FileSearchOptions.SourceFolder.ToLower <> sourceF.SelectedPath.ToLower Then
          Dim rPath As String = sourceF.SelectedPath
          ' The test checks whether the chosen path is contained in the system directory path.
          ' Example: with C:\Windows\system32 as the system directory, choosing C:\ or C:\Windows
          ' is rejected, while C:\Photos is accepted. An empty path also matches, because IndexOf
          ' of an empty string returns 0.
          If Environment.SystemDirectory.ToLower.IndexOf(rPath.ToLower) > -1 Then 'Oops, this is a system folder, don't accept, probably MyComputer was selected like in Windows 7
            Dim customMsg As New fCustomMsg
            customMsg.lbDragBar.Text = "Invalid Default Source Folder Selection"
            customMsg.lbMsg01.Text = "'System Folder' or it's root is not valid as a default source path. Please select another folder as a default source or leave it blank and select source folder manually after the application loads."
            customMsg.lbMsg02.Visible = False
            customMsg.picOK.Visible = False
            customMsg.ShowDialog()
            customMsg.Dispose()
          Else
            oDefaults.FileSearchOptions.SourceFolder = rPath
          End If
          ' The resync runs after both acceptance and rejection; on rejection it redraws the old
          ' stored folder.
          SynchFormToDefaults() 'refresh the form.
        End If
      End If
      sourceF.Dispose()
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' The picture and its label share this handler, and the resync happens only when the mode
  ''' actually changes.
  ''' </summary>
  Private Sub picRMedia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picRMedia.Click, lbRMedia.Click
    Try
      If oDefaults.FileSearchOptions.MediaType <> appEnums.enumMediaType.RemoveMedia Then
        oDefaults.FileSearchOptions.MediaType = appEnums.enumMediaType.RemoveMedia
        SynchFormToDefaults()
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' The enter, down and leave handlers serve both the source and target buttons to imitate a push
  ''' button by swapping images; sender is cast to PictureBox because only picture boxes are
  ''' attached.
  ''' </summary>
  Private Sub picSourcePath_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTargetRoot.MouseDown, picSourcePath.MouseDown 'trying to replicate similar to a button push..
    Try
      Dim s As PictureBox = sender
      s.Image = My.Resources.btnGetFiles30MClick
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picSourcePath_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles picTargetRoot.MouseEnter, picSourcePath.MouseEnter
    Try
      Dim s As PictureBox = sender
      s.Image = My.Resources.btnGetFiles30MOver
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picSourcePath_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picTargetRoot.MouseLeave, picSourcePath.MouseLeave
    Try
      Dim s As PictureBox = sender
      s.Image = My.Resources.btnGetFiles30
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "Filter Controls"

  ''' <summary>
  ''' Same pattern as the removable option: store CD/DVD mode only if it differs, then redraw.
  ''' </summary>
  Private Sub picCDVD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picCDVD.Click, lbCDVD.Click
    Try
      If oDefaults.FileSearchOptions.MediaType <> appEnums.enumMediaType.CDDVD Then
        oDefaults.FileSearchOptions.MediaType = appEnums.enumMediaType.CDDVD
        SynchFormToDefaults()
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' The sub-folder flag is toggled and then redrawn from the settings, so the image always
  ''' reflects the stored value.
  ''' </summary>
  Private Sub picSubFoldersCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picSubFoldersCheck.Click, lbSubFoldersInclude.Click
    Try
      oDefaults.FileSearchOptions.IncludeSubFolders = Not oDefaults.FileSearchOptions.IncludeSubFolders
      SynchFormToDefaults()
    Catch ex As Exception

    End Try
  End Sub

#Region "Extension processing"

  ''' <summary>
  ''' The plus/minus button and the Enter key both route to ProcessNewExt, so adding and removing
  ''' share one path.
  ''' </summary>
  Private Sub picPlusMinus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picPlusMinus.Click 'trignger Add action
    ProcessNewExt()
  End Sub

  ''' <summary>
  ''' The entry acts as a toggle: the normalised extension is removed if already present and added
  ''' otherwise. Blank input, or input that normalises to an empty string, changes nothing, but the
  ''' form is still resynced and the text reselected.
  ''' </summary>
  Private Sub ProcessNewExt()
    Try
      If txAddExtension.Text.Trim.Length > 0 Then
        Dim normExt As String = My.Forms.photoManager.NormalizeExt(txAddExtension.Text)
        If normExt.Length > 0 Then
          If oDefaults.FileSearchOptions.Extensions.Contains(normExt) Then
            oDefaults.FileSearchOptions.Extensions.Remove(normExt)
          Else
            oDefaults.FileSearchOptions.Extensions.Add(normExt)
          End If
        End If
      End If
      SynchFormToDefaults()
      ' A space is appended and the whole text selected, so the next keystroke replaces the
      ' previous entry instead of extending it.
      txAddExtension.Text = txAddExtension.Text & " "
      txAddExtension.SelectionStart = 0
      txAddExtension.SelectionLength = txAddExtension.Text.Length
    Catch ex As Exception

    End Try 'consume
  End Sub

  ''' <summary>
  ''' Enter is marked handled and sent to ProcessNewExt, then focus returns to the box, which the
  ''' sync had moved to the opacity track. All other keys pass through untouched.
  ''' </summary>
  Private Sub txAddExtension_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txAddExtension.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True 'consume the key
      ProcessNewExt() 'trigger the processnewext
      txAddExtension.Focus()
    Else
      e.Handled = False
    End If
  End Sub

#End Region

#End Region

End Class
