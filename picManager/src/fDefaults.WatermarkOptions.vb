' Handlers for a defaults form's watermark, EXIF time-offset and date-filter controls, all reading
' and writing the shared oDefaults object. Most handlers write one setting into
' oDefaults.WatermarkOptions, oDefaults.EXIFOptions or the filter dates, then call
' SynchFormToDefaults so the form redraws from those settings. The order is always write first,
' then sync. Picture-box buttons swap between normal, hover and pressed images through their
' MouseEnter, MouseDown, MouseLeave and Click handlers. Save and Cancel end the form by setting
' DialogResult, and handler bodies sit in Try blocks with empty Catch sections, so a failing step
' is dropped without any message.
Imports helperClasses.Watermark

Partial Public Class fDefaults
    Inherits System.Windows.Forms.Form

#Region " EVENT HANDLERS: CLICK "
    ''' <summary>
    ''' Shows which of the nine position boxes matches WatermarkLocation. Values 1 to 8 map row by
    ''' row from top-left to bottom-centre: 1 is picTL, 5 is picMC and 8 is picBC. Any other value,
    ''' such as 0, 9 or -1, lights picBR and is rewritten to 0. It is called from the MouseEnter
    ''' handler of panDefaults02.
    ''' </summary>
    Private Sub SynchWMLocation()
        Try
            ' clear all setings
            picTL.Image = Nothing
            picTC.Image = Nothing
            picTR.Image = Nothing
            picML.Image = Nothing
            picMC.Image = Nothing
            picMR.Image = Nothing
            picBL.Image = Nothing
            picBC.Image = Nothing
            picBR.Image = Nothing


            Select Case oDefaults.WatermarkOptions.WatermarkLocation
                Case 1
                    picTL.Image = My.Resources.picWM_TL_Select
                Case 2
                    picTC.Image = My.Resources.picWM_TC_Select
                Case 3
                    picTR.Image = My.Resources.picWM_TR_Select
                Case 4
                    picML.Image = My.Resources.picWM_ML_Select
                Case 5
                    picMC.Image = My.Resources.picWM_MC_Select
                Case 6
                    picMR.Image = My.Resources.picWM_MR_Select
                Case 7
                    picBL.Image = My.Resources.picWM_BL_Select
                Case 8
                    picBC.Image = My.Resources.picWM_BC_Select
                Case Else
                    ' Out-of-range values are normalised here, so bottom-right is always stored as
                    ' 0. For example, a stored 9 becomes 0 and picBR is lit.
                    oDefaults.WatermarkOptions.WatermarkLocation = 0
                    picBR.Image = My.Resources.picWM_BR_Select
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both the picture and its label raise this handler, so clicking either one flips
    ''' UseGraphicsFile. Two clicks return it to its starting value.
    ''' </summary>
    Private Sub picWMUseGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMUseGraphic.Click, lbWMUseGraphic.Click
        Try

            oDefaults.WatermarkOptions.UseGraphicsFile = Not oDefaults.WatermarkOptions.UseGraphicsFile
            SynchFormToDefaults()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbWMMax.Click, picWMMax.Click
        Try
            ' The setting is written and the form resynced only when the size actually changes.
            ' Clicking Maximum while Maximum is already set does nothing. The Large, Medium and
            ' Small handlers below follow the same pattern.
            If (oDefaults.WatermarkOptions.WatermarkSize <> WatermarkSize.Maximum) Then
                oDefaults.WatermarkOptions.WatermarkSize = WatermarkSize.Maximum
                Me.SynchFormToDefaults()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMLarge.Click, lbWMLarge.Click
        Try
            If (oDefaults.WatermarkOptions.WatermarkSize <> WatermarkSize.Large) Then
                oDefaults.WatermarkOptions.WatermarkSize = WatermarkSize.Large
                Me.SynchFormToDefaults()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMMedium_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbWMMedium.Click, picWMMedium.Click
        Try
            If (oDefaults.WatermarkOptions.WatermarkSize <> WatermarkSize.Medium) Then
                oDefaults.WatermarkOptions.WatermarkSize = WatermarkSize.Medium
                Me.SynchFormToDefaults()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbWMSmall.Click, picWMSmall.Click
        Try
            If (oDefaults.WatermarkOptions.WatermarkSize <> WatermarkSize.Small) Then
                oDefaults.WatermarkOptions.WatermarkSize = WatermarkSize.Small
                Me.SynchFormToDefaults()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets iOpacityTrack back to 0 each time a press on the opacity slider begins.
    ''' </summary>
    Private Sub trackOpacity_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackOpacity.MouseDown
        Try
            iOpacityTrack = 0
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Resyncs once more when the slider is released, after any Scroll events raised during the
    ''' drag.
    ''' </summary>
    Private Sub trackOpacity_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackOpacity.MouseUp
        Try
            Me.SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub trackOpacity_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trackOpacity.Scroll

        Try

            ' The slider value is stored as a fraction. A value of 75 gives 75 / 100 = 0.75, which
            ' is a Double narrowed to Single. Each Scroll event stores the value and resyncs.
            oDefaults.WatermarkOptions.Opacity = CType((trackOpacity.Value / 100), Single)
            Me.SynchFormToDefaults()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Opens a font picker limited to size 10, because MinSize and MaxSize are equal. It is
    ''' preloaded with the current font's name and style at size 10. On OK the chosen font replaces
    ''' fntFont and the form resyncs. Cancel leaves fntFont unchanged.
    ''' </summary>
    Private Sub picFontSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMFontSelect.Click
        Try
            ' The sender is the clicked PictureBox, and it gets its normal image back because the
            ' press has ended.
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnFont30

            Dim fs As New FontDialog()
            fs.MinSize = 10
            fs.MaxSize = 10
            ' The font is rebuilt at size 10 so the preset falls inside the 10-to-10 size range
            ' set above.
            fs.Font = New Font(oDefaults.WatermarkOptions.fntFont.Name, 10, oDefaults.WatermarkOptions.fntFont.Style)

            If fs.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                oDefaults.WatermarkOptions.fntFont = fs.Font
                Me.SynchFormToDefaults()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFontSelect_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWMFontSelect.MouseDown
        Try

            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnFont30_MClick

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFontSelect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMFontSelect.MouseEnter
        Try

            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnFont30_MOver

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFontSelect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMFontSelect.MouseLeave
        Try

            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnFont30

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the button image, runs the file picker, then resyncs. The resync happens whether or
    ''' not a file was accepted.
    ''' </summary>
    Private Sub picWMGetGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMGetGraphic.Click
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnGetFiles30

            GetGraphicFile()
            Me.SynchFormToDefaults()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a watermark image and keeps only its path. The file is opened read-only
    ''' and decoded once with Image.FromStream as a check. If opening or decoding throws, the inner
    ''' Catch shows an error box and GraphicsFilePath is left as it was. Cancelling the dialog also
    ''' leaves the path unchanged.
    ''' </summary>
    Private Sub GetGraphicFile()
        Try
            Dim fs As New System.Windows.Forms.OpenFileDialog()
            fs.Title = "Locate File To Be Used as Watermark"
            fs.Filter = "Graphic Files |*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff;*.ico;*.wmf;*.emf|All Files (*.*)|*.*"
            If (fs.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Try
                    Using io As System.IO.FileStream = System.IO.File.Open(fs.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' The decoded image serves only as the check and is disposed at once. The two
                    ' False arguments turn off embedded colour management and full image-data
                    ' validation.
                    Dim bitmap As System.Drawing.Image = System.Drawing.Image.FromStream(io, False, False)

                    bitmap.Dispose()
                    ' The stream is closed here and disposed again by End Using. A second Dispose
                    ' on a FileStream has no further effect.
                    io.Close()
                    io.Dispose()
                    End Using

                    ' The path is stored only after the file has decoded without an exception and
                    ' its stream is released.
                    oDefaults.WatermarkOptions.GraphicsFilePath = fs.FileName
                Catch ex As Exception
                    MsgBox("File Load Failure." + vbCrLf + vbCrLf + "The Selected File Could Not Be Loaded", MsgBoxStyle.Critical, "GET GRAPHIC FILE EXCEPTION")
                End Try
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes the label's border, then asks for a colour. On OK the colour becomes FontColor and
    ''' the form resyncs. On Cancel FontColor keeps its old value.
    ''' </summary>
    Private Sub lbFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFontColor.Click

        Try

            lbFontColor.BorderStyle = BorderStyle.None

            Dim fs As New System.Windows.Forms.ColorDialog()

            If (fs.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                oDefaults.WatermarkOptions.FontColor = fs.Color
                Me.SynchFormToDefaults()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as the font colour handler, but stores the result in GlowColor.
    ''' </summary>
    Private Sub lbGlowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbGlowColor.Click
        Try

            lbGlowColor.BorderStyle = BorderStyle.None

            Dim fs As New System.Windows.Forms.ColorDialog()
            If (fs.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                oDefaults.WatermarkOptions.GlowColor = fs.Color
                Me.SynchFormToDefaults()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Either the picture or the label flips UseGlow, and the resync redraws the form from the new
    ''' value.
    ''' </summary>
    Private Sub picWMUseGlow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMUseGlow.Click, lbWMUseGlow.Click
        Try

            oDefaults.WatermarkOptions.UseGlow = Not oDefaults.WatermarkOptions.UseGlow
            Me.SynchFormToDefaults()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the pressed image while the mouse button is down on the get-graphic button.
    ''' </summary>
    Private Sub picWMGetGraphic_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWMGetGraphic.MouseDown
        Try

            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnGetFiles30MClick

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the hover image when the pointer enters the button.
    ''' </summary>
    Private Sub picWMGetGraphic_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMGetGraphic.MouseEnter
        Try

            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnGetFiles30MOver


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the normal image when the pointer leaves, undoing the hover or pressed state.
    ''' </summary>
    Private Sub picWMGetGraphic_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMGetGraphic.MouseLeave
        Try

            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnGetFiles30

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking the path box opens the same picker as the button, so the path is changed through
    ''' the picker.
    ''' </summary>
    Private Sub txWMGraphicPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txWMGraphicPath.Click
        Try
            GetGraphicFile()
            Me.SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the text wizard with the current watermark text in its macro box. This form is dimmed
    ''' to 70% opacity while the wizard is open. On OK the macro text goes back into txWMText, and
    ''' the tooltip shows that text plus the wizard's preview sample. The wizard is disposed and
    ''' full opacity restored after it closes.
    ''' </summary>
    Private Sub picWMTextWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMTextWizard.Click
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnSettings19

            Dim fs As New wmTextWizard()
            fs.txWMMacro.Text = txWMText.Text
            Me.Opacity = 0.7

            fs.Left = Me.Left
            ' Places the wizard 20 pixels above this form's top, but never above the screen edge.
            ' A Top of 100 gives 80, while a Top of 15 gives 0.
            If (Me.Top > 20) Then
                fs.Top = Me.Top - 20
            Else
                fs.Top = 0
            End If

            If fs.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txWMText.Text = fs.txWMMacro.Text
                Me.ToolTip1.SetToolTip(Me.txWMText, "Watrmark Text" + vbCrLf + vbCrLf + Me.txWMText.Text + vbCrLf + vbCrLf + "*** SAMPLE TEXT ***" + vbCrLf + fs.lbPreviewText.Text)
            End If

            fs.Dispose()
            Me.Opacity = 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMTextWizard_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWMTextWizard.MouseDown
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnSettings19_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMTextWizard_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMTextWizard.MouseEnter
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnSettings19_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMTextWizard_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWMTextWizard.MouseLeave
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnSettings19
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panDefaults02_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles panDefaults02.MouseEnter
        Try
            SynchWMLocation()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panDefaults02_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles panDefaults02.Paint

    End Sub

    Private Sub picSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picSave_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens a helper that compares the current time with a camera time. The camera time is now
    ''' minus the days, hours, minutes and seconds typed in the four combos. For example, at 12:00
    ''' with days 1 and hours 2, the camera date is the previous day at 10:00.
    ''' </summary>
    Private Sub picHelpTDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpTDate.Click
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnHelp19

            Dim fs As New fDateOffsetCalc()
            fs.dtpicNowDate.Value = Now()
            Dim dtOffset As DateTime
            dtOffset = fs.dtpicNowDate.Value

            ' Each field is applied only if it is non-empty and numeric, and blank or text fields
            ' are skipped. And does not short-circuit, but both tests are cheap. A numeric
            ' fraction such as 2.5 is rounded by the Integer conversion, giving 2.
            If (cmbDays.Text.Length > 0) And (IsNumeric(cmbDays.Text)) Then
                dtOffset = dtOffset.AddDays(-(CType(cmbDays.Text, Integer)))
            End If
            If (cmbHours.Text.Length > 0) And (IsNumeric(cmbHours.Text)) Then
                dtOffset = dtOffset.AddHours(-(CType(cmbHours.Text, Integer)))
            End If
            If (cmbMinutes.Text.Length > 0) And (IsNumeric(cmbMinutes.Text)) Then
                dtOffset = dtOffset.AddMinutes(-(CType(cmbMinutes.Text, Integer)))
            End If
            If (cmbSeconds.Text.Length > 0) And (IsNumeric(cmbSeconds.Text)) Then
                dtOffset = dtOffset.AddSeconds(-(CType(cmbSeconds.Text, Integer)))
            End If

            fs.dtpicCameraDate.Value = dtOffset
            ' Integer division (\) positions the dialog half its own width to the left of this
            ' form. Its Top is half this form's height, not an offset from this form's Top.
            fs.Left = Me.Left - (fs.Width \ 2)
            fs.Top = Me.Height \ 2

            If fs.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Only numeric results are copied back. Setting a combo's text raises its
                ' TextChanged handler, which stores the days, hours, minutes and seconds into EXIFOptions.
                ' Non-numeric fields keep their previous text.
                If (IsNumeric(fs.txDays.Text)) Then cmbDays.Text = fs.txDays.Text
                If (IsNumeric(fs.txHours.Text)) Then cmbHours.Text = fs.txHours.Text
                If (IsNumeric(fs.txMinutes.Text)) Then cmbMinutes.Text = fs.txMinutes.Text
                If (IsNumeric(fs.txSeconds.Text)) Then cmbSeconds.Text = fs.txSeconds.Text
            End If
            fs.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbDays_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDays.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Stores the days offset and resyncs whenever the text is numeric. Non-numeric text, including
    ''' an empty box, leaves DaysOffset unchanged.
    ''' </summary>
    Private Sub cmbDays_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDays.TextChanged
        Try
            If (IsNumeric(cmbDays.Text)) Then
                oDefaults.EXIFOptions.DaysOffset = CInt(cmbDays.Text)
                Me.SynchFormToDefaults()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbHours_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHours.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Stores the hours offset for numeric text only. Unlike the days handler, it does not resync
    ''' the form.
    ''' </summary>
    Private Sub cmbHours_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHours.TextChanged
        Try
            If (IsNumeric(cmbHours.Text)) Then
                oDefaults.EXIFOptions.HoursOffset = CInt(cmbHours.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbMinutes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMinutes.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Stores the minutes offset for numeric text only, without a resync.
    ''' </summary>
    Private Sub cmbMinutes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMinutes.TextChanged
        Try
            If (IsNumeric(cmbMinutes.Text)) Then
                oDefaults.EXIFOptions.MinutesOffset = CInt(cmbMinutes.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This one handler serves both SelectedIndexChanged and TextChanged. Picking an item can
    ''' therefore store the same SecondsOffset twice, which is harmless.
    ''' </summary>
    Private Sub cmbSeconds_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSeconds.SelectedIndexChanged, cmbSeconds.TextChanged
        Try
            If (IsNumeric(cmbSeconds.Text)) Then
                oDefaults.EXIFOptions.SecondsOffset = CInt(cmbSeconds.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does nothing while oDefaults is not set. The start date is stored and resynced only when it
    ''' differs from the picker. If a sync writes the same date back into the picker, the resulting
    ''' ValueChanged stores and resyncs nothing more.
    ''' </summary>
    Private Sub dtpickStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpickStartDate.ValueChanged
        Try
            If Not IsNothing(oDefaults) Then
                If (oDefaults.FilterStartDate.Equals(dtpickStartDate.Value) = False) Then
                    oDefaults.FilterStartDate = dtpickStartDate.Value
                    Me.SynchFormToDefaults()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dtpickEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpickEndDate.ValueChanged
        Try
            If Not IsNothing(oDefaults) Then
                ' The <> comparison on DateTime checks the same tick value that Equals checks in
                ' the start-date handler, so both handlers react to identical changes.
                If (oDefaults.FilterEndDate <> dtpickEndDate.Value) Then
                    oDefaults.FilterEndDate = dtpickEndDate.Value
                    Me.SynchFormToDefaults()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows a fixed help text in the custom message form. The second message line and the OK
    ''' picture are hidden, so only the first label appears. The form is disposed once ShowDialog
    ''' returns.
    ''' </summary>
    Private Sub picHelpFSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpFSize.Click
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnHelp19

            Dim fs As New fCustomMsg()
            fs.lbDragBar.Text = "FILE SIZE FILTER HELP"
            fs.lbMsg01.Text = "Most of photos generated by digital cameras, even at the lowest possible quality settings," &
                " are larger than 1MB. In effort to help you to eliminate low quality copies and thumbnails we provided you" &
                " with a photo file size filter. If you do not wish to use this filter, set the setting to 'Custom Size' and " &
                "set the size to 0."
            fs.lbMsg02.Text = ""
            fs.lbMsg02.Visible = False
            fs.picOK.Visible = False

            fs.ShowDialog()
            fs.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows fixed rotation help in the same way as the file-size help, with the second line and OK
    ''' picture hidden, and disposes the form after it closes.
    ''' </summary>
    Private Sub picHelpFixRotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpFixRotation.Click
        Try
            Dim pbBtn As System.Windows.Forms.PictureBox = sender
            pbBtn.Image = My.Resources.btnHelp19

            Dim fs As New fCustomMsg()
            fs.lbDragBar.Text = "FIX IMAGE ROTATION HELP"

            fs.lbMsg01.Text = "Some photo image files (e.g JPEG - the most popular format for digital photographs)" &
                " store embedded metadata. This information can be used to determine the camera orientation " &
                "when the picture was taken. If this information is present, Photo Manager can automatically rotate" &
                " the picture and save it with the correct orientation."
            fs.lbMsg02.Text = ""
            fs.lbMsg02.Visible = False
            fs.picOK.Visible = False

            fs.ShowDialog()
            fs.Dispose()

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
