' Event handlers for the general-options page of the defaults form, all of them reading and
' writing the shared oDefaults object: its file-search extensions and minimum size, date
' filtering, rotation and resize flags, default target folder, help flag and EXIF options. Almost
' every change follows one order: update oDefaults first, then call SynchFormToDefaults so the
' controls are redrawn from that object rather than the other way round. Text boxes record how
' many characters sit after the caret before that resync and put the caret back afterwards, since
' the resync can rewrite their text. The remaining handlers only swap button images for
' mouse-down, hover and leave states. Most handlers swallow exceptions, and several resync the
' form in their Catch so the controls fall back to the stored values.
#Region " imports "
Imports System.Environment
Imports System.IO
Imports helperClasses
Imports EXIF_Helper
Imports System.Drawing.Drawing2D
Imports System.Drawing
#End Region

Partial Public Class fDefaults
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the plus/minus button state from the typed extension: minus when its normalized form
    ''' is already in FileSearchOptions.Extensions, plus when it is not, and a disabled plus when
    ''' the text is blank or normalizes to an empty string.
    ''' </summary>
    Private Sub txAddExtension_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txAddExtension.TextChanged
        Try
            ' Assigning the trimmed text raises TextChanged again, so the button state is set on
            ' that second pass. For example, "jpg " becomes "jpg", and the re-entered handler then
            ' does the membership check. Only trailing spaces are caught here; other whitespace
            ' goes straight to NormalizeExt.
            If txAddExtension.Text.EndsWith(" ") Then
                txAddExtension.Text = txAddExtension.Text.Trim
            ElseIf txAddExtension.Text.Trim.Length > 0 Then
                Dim sToBeRemoved As String = photoManager.NormalizeExt(txAddExtension.Text)
                ' An empty result from NormalizeExt means there is nothing usable to add or
                ' remove, so the button is disabled.
                If sToBeRemoved.Length > 0 Then
                    If oDefaults.FileSearchOptions.Extensions.Contains(sToBeRemoved) Then
                        picPlusMinus.Image = My.Resources.btnMinus24
                        picPlusMinus.Enabled = True
                    Else
                        picPlusMinus.Image = My.Resources.btnPlus24
                        picPlusMinus.Enabled = True
                    End If
                Else
                    picPlusMinus.Image = My.Resources.btnPlus24_Disabled
                    picPlusMinus.Enabled = False
                End If
            Else
                picPlusMinus.Image = My.Resources.btnPlus24_Disabled
                picPlusMinus.Enabled = False
            End If
        Catch ex As Exception
            picPlusMinus.Image = My.Resources.btnPlus24_Disabled
            picPlusMinus.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draws each list row. The selected row gets a vertical gradient from sColor to eColor
    ''' with PaleTurquoise text drawn at the row's top-left point. Every other row gets a white fill
    ''' with DarkSlateGray text laid out in the row rectangle. When the list is empty, e.Index can
    ''' be -1, Items(-1) throws, and the Catch leaves the row undrawn.
    ''' </summary>
    Private Sub lstExtensions_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles lstExtensions.DrawItem
        Try
            Dim lst As ListBox = CType(sender, ListBox)
            If lst.SelectedIndex = e.Index Then
                Dim mybrush As Brush = New LinearGradientBrush(e.Bounds, sColor, eColor, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(mybrush, e.Bounds)
                ' The gradient brush is created on every draw, so it is disposed here. The stock
                ' Brushes used below are shared and are not disposed.
                mybrush.Dispose()
                e.Graphics.DrawString(lst.Items(e.Index).ToString, lst.Font, _
                                      Brushes.PaleTurquoise, e.Bounds.Left, e.Bounds.Top)

            Else
                e.Graphics.FillRectangle(Brushes.White, e.Bounds)
                e.Graphics.DrawString(lst.Items(e.Index).ToString, lst.Font, Brushes.DarkSlateGray, e.Bounds)
            End If
        Catch ex As Exception
            'Just no highliting...
        End Try
    End Sub

    ''' <summary>
    ''' Clicking an entry copies its text, minus the first two characters, into txAddExtension. That
    ''' fires txAddExtension_TextChanged, which shows the minus button because the extension is
    ''' already in the list. Clearing the selection raises this event again with index -1, and the
    ''' guard skips that second call. An item shorter than two characters makes Substring throw, and
    ''' the exception is swallowed.
    ''' </summary>
    Private Sub lstExtensions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstExtensions.SelectedIndexChanged
        Try
            If lstExtensions.SelectedIndex > -1 Then
                txAddExtension.Text = lstExtensions.SelectedItem.ToString.Substring(2)
                lstExtensions.SelectedItems.Clear()
                txAddExtension.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The size presets store MinimumSize in bytes: 5120 = 5 × 1024 (5 KB) here, 15360 = 15 KB and
    ''' 40960 = 40 KB in the next two handlers. Each preset is wired to both its picture and its
    ''' label.
    ''' </summary>
    Private Sub picSizeTiny_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSizeTiny.Click, lbSizeTiny.Click
        Try
            oDefaults.FileSearchOptions.MinimumSize = 5120
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSizeSmall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSizeSmall.Click, lbSizeSmall.Click
        Try
            oDefaults.FileSearchOptions.MinimumSize = 15360
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSizeMid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSizeMid.Click, lbSizeMid.Click
        Try
            oDefaults.FileSearchOptions.MinimumSize = 40960
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The custom choice resets MinimumSize to 0 and leaves the actual value to
    ''' txCustomSize_TextChanged.
    ''' </summary>
    Private Sub picSizeCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSizeCustom.Click, lbSizeCustom.Click
        Try
            oDefaults.FileSearchOptions.MinimumSize = 0
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the normal help image, because MouseDown switched it to the pressed image, then
    ''' shows a modal message box. Only picHelpSource has a Click handler here; the other help icons
    ''' share only the image handlers below.
    ''' </summary>
    Private Sub picHelpSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpSource.Click
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnHelp19
            Dim oFrm As New fCustomMsg
            oFrm.lbDragBar.Text = "MEDIA SELECTION HELP"
            oFrm.lbMsg01.Text = "You might want to scan the same file location, like your camera's memory card, to search for new photos every time you start Photo Manager. To do so you can select default source media, and in case of a hard drive you can also select a default folder as long as it does not contain a system folder."
            oFrm.lbMsg02.Text = ""
            oFrm.lbMsg02.Visible = False
            oFrm.picOK.Visible = False
            oFrm.ShowDialog()
            oFrm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A single handler serves all ten help icons, so the icon is taken from sender instead of
    ''' being named.
    ''' </summary>
    Private Sub picHelpSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHelpSource.MouseDown, picHelpFSize.MouseDown, picHelpDateFilter.MouseDown, picHelpWMark.MouseDown, picHelpTitle.MouseDown, picHelpTDate.MouseDown, picHelpGPS.MouseDown, picHelpFixRotation.MouseDown, picHelpDescription.MouseDown, picHelpAuthor.MouseDown
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnHelp19_MClick
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover image for the same ten help icons.
    ''' </summary>
    Private Sub picHelpAuthor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpSource.MouseEnter, picHelpFSize.MouseEnter, picHelpDateFilter.MouseEnter, picHelpWMark.MouseEnter, picHelpTitle.MouseEnter, picHelpTDate.MouseEnter, picHelpGPS.MouseEnter, picHelpFixRotation.MouseEnter, picHelpDescription.MouseEnter, picHelpAuthor.MouseEnter
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnHelp19_MOver
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Restores the plain help image when the mouse leaves any of the ten icons.
    ''' </summary>
    Private Sub picHelpAuthor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpSource.MouseLeave, picHelpFSize.MouseLeave, picHelpDateFilter.MouseLeave, picHelpWMark.MouseLeave, picHelpTitle.MouseLeave, picHelpTDate.MouseLeave, picHelpGPS.MouseLeave, picHelpFixRotation.MouseLeave, picHelpDescription.MouseLeave, picHelpAuthor.MouseLeave
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnHelp19
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The close button's three image handlers follow the same pressed, hover and normal pattern as
    ''' the help icons.
    ''' </summary>
    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        Try
            picClose.Image = My.Resources.ExitSquare50_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try

    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same membership test as txAddExtension_TextChanged to choose the pressed minus or
    ''' pressed plus image. When the text is blank or normalizes to an empty string, the image is
    ''' not touched and the disabled image set by TextChanged stays.
    ''' </summary>
    Private Sub picPlusMinus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPlusMinus.MouseDown
        Try
            If txAddExtension.Text.Trim.Length > 0 Then
                Dim sToBeRemoved As String = photoManager.NormalizeExt(txAddExtension.Text)
                If sToBeRemoved.Length > 0 Then
                    If oDefaults.FileSearchOptions.Extensions.Contains(sToBeRemoved) Then
                        picPlusMinus.Image = My.Resources.btnMinus24_MClick
                    Else
                        picPlusMinus.Image = My.Resources.btnPlus24_MClick
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover version of the same test, so the hover image matches whether the click will add or
    ''' remove.
    ''' </summary>
    Private Sub picPlusMinus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPlusMinus.MouseEnter
        Try
            If txAddExtension.Text.Trim.Length > 0 Then
                Dim sToBeRemoved As String = photoManager.NormalizeExt(txAddExtension.Text)
                If sToBeRemoved.Length > 0 Then
                    If oDefaults.FileSearchOptions.Extensions.Contains(sToBeRemoved) Then
                        picPlusMinus.Image = My.Resources.btnMinus24_MOver
                    Else
                        picPlusMinus.Image = My.Resources.btnPlus24_MOver
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores the non-hover plus or minus image with the same test. Blank input again leaves the
    ''' disabled image in place.
    ''' </summary>
    Private Sub picPlusMinus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPlusMinus.MouseLeave
        Try
            If txAddExtension.Text.Trim.Length > 0 Then
                Dim sToBeRemoved As String = photoManager.NormalizeExt(txAddExtension.Text)
                If sToBeRemoved.Length > 0 Then
                    If oDefaults.FileSearchOptions.Extensions.Contains(sToBeRemoved) Then
                        picPlusMinus.Image = My.Resources.btnMinus24
                    Else
                        picPlusMinus.Image = My.Resources.btnPlus24
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles date filtering. The two date-type handlers below do nothing while this flag is off.
    ''' </summary>
    Private Sub picFilterByDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbFilterByDate.Click, picFilterByDate.Click
        Try
            oDefaults.FilterFilesByDate = Not oDefaults.FilterFilesByDate
            SynchFormToDefaults()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Acts only while date filtering is on. With the filter off, clicks are ignored and the form
    ''' is not even resynced, so the date-type controls stay as they are.
    ''' </summary>
    Private Sub picUseTakenDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUseTakenDate.Click, lbUseTakenDate.Click
        Try
            If oDefaults.FilterFilesByDate Then
                If oDefaults.UseDateType <> UseType.DateTaken Then
                    oDefaults.UseDateType = UseType.DateTaken
                End If
                SynchFormToDefaults()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picUseFileDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbUseFileDate.Click, picUseFileDate.Click
        Try
            If oDefaults.FilterFilesByDate Then
                If oDefaults.UseDateType <> appEnums.enumDateType.FileDate Then
                    oDefaults.UseDateType = appEnums.enumDateType.FileDate
                End If
                SynchFormToDefaults()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each flag toggle below inverts one stored Boolean and then redraws the form from oDefaults.
    ''' </summary>
    Private Sub picFixRotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFixRotation.Click, lbFixRotation.Click
        Try
            oDefaults.FixRotation = Not oDefaults.FixRotation
            SynchFormToDefaults()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picReducePicSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReducePicSize.Click, lbReducePicSize.Click
        Try
            oDefaults.ReduceImageSize = Not oDefaults.ReduceImageSize
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' An empty box stores MaxLongEdge as 0. The KeyPress filter allows only digits, but CInt can
    ''' still throw, for example on a value too large for Integer. In that case the Catch resyncs,
    ''' and the box returns to the last stored value.
    ''' </summary>
    Private Sub txMaxPicWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txMaxPicWidth.TextChanged
        Try
            If txMaxPicWidth.Text.Length > 0 Then oDefaults.MaxLongEdge = CInt(txMaxPicWidth.Text) Else oDefaults.MaxLongEdge = 0
            ' lDif counts the characters after the caret. Example: text "1200" with the caret
            ' after "12" gives 4 − 2 = 2, and after the resync the caret goes back to 4 − 2 = 2.
            ' If the resynced text is shorter than lDif, SelectionStart becomes negative and
            ' throws, which lands in the Catch.
            Dim lDif As Integer = txMaxPicWidth.Text.Length - txMaxPicWidth.SelectionStart
            SynchFormToDefaults()
            txMaxPicWidth.SelectionStart = txMaxPicWidth.Text.Length() - lDif
            txMaxPicWidth.SelectionLength = 0
        Catch ex As Exception
            SynchFormToDefaults()
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both numeric boxes. Asc 48–57 are the digits 0–9, 8 is backspace and 127 is
    ''' delete. Any other key is marked Handled, so the character is not inserted.
    ''' </summary>
    Private Sub txCustomSize_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txCustomSize.KeyPress, txMaxPicWidth.KeyPress
        Try
            Select Case Asc(e.KeyChar)
                Case 48 To 57   '0-9 allowed
                Case 127 'delete allowed 
                Case 8 'backspace allowed
                Case Else   'not allowed
                    e.Handled = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txCustomSize_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txCustomSize.TextChanged
        Try
            ' The guard skips the update while oDefaults is still Nothing, since the handler can
            ' run before the defaults object has been set.
            If Not IsNothing(oDefaults) Then
                If txCustomSize.Text.Length > 0 Then oDefaults.FileSearchOptions.MinimumSize = CInt(txCustomSize.Text) Else oDefaults.FileSearchOptions.MinimumSize = 0
                Dim lDif As Integer = txCustomSize.Text.Length - txCustomSize.SelectionStart
                SynchFormToDefaults()
                txCustomSize.SelectionStart = txCustomSize.Text.Length() - lDif
                txCustomSize.SelectionLength = 0
            End If
        Catch ex As Exception
            SynchFormToDefaults()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the button image and opens the folder picker only once oDefaults exists.
    ''' </summary>
    Private Sub picTargetRoot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTargetRoot.Click
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnGetFiles30
            If Not IsNothing(oDefaults) Then
                SelectTarget()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the default target folder. The dialog starts at the current target when
    ''' that folder exists and at "C:\" otherwise. Nothing changes unless the user clicks OK on a
    ''' path that differs from the current one, ignoring case.
    ''' </summary>
    Private Sub SelectTarget()
        Try
            Dim fdTargetRoot As New System.Windows.Forms.FolderBrowserDialog
            fdTargetRoot.Description = "Please Select Default Target Folder"
            If oDefaults.TargetFolder.Length > 0 AndAlso Directory.Exists(oDefaults.TargetFolder) Then
                fdTargetRoot.SelectedPath = oDefaults.TargetFolder
            Else
                Try
                    fdTargetRoot.SelectedPath = "C:\"
                Catch ex As Exception

                End Try
            End If
            If fdTargetRoot.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If Not oDefaults.TargetFolder.ToLower = fdTargetRoot.SelectedPath.ToLower Then
                    Dim sTarget As String
                    ' The check rejects any chosen path that appears inside the system directory
                    ' path. That covers the system folder itself and every folder above it, but
                    ' not folders below it. Example: with a system directory of
                    ' "C:\Windows\System32", picking "C:\Windows" is found at index 0 and
                    ' rejected, while "D:\Photos" is not found and is accepted.
                    Dim sRestricted As String = Environment.SystemDirectory.ToLower()
                    sTarget = fdTargetRoot.SelectedPath
                    If sRestricted.IndexOf(sTarget.ToLower) > -1 Then
                        Dim oFrm As New fCustomMsg
                        oFrm.lbDragBar.Text = "Invalid Default Target Folder Selection"
                        oFrm.lbMsg01.Text = "'System Folder' or it's root is not valid as a default target path. Please select another folder as a default target or leave it blank and select target folder manually after the application loads."
                        oFrm.lbMsg02.Visible = False
                        oFrm.picOK.Visible = False
                        oFrm.ShowDialog()
                        oFrm.Dispose()
                    Else
                        oDefaults.TargetFolder = sTarget
                    End If
                    ' Runs on both branches. After a rejection, the form is simply redrawn with
                    ' the unchanged TargetFolder.
                    SynchFormToDefaults()
                End If
            End If
            fdTargetRoot.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The target text box acts as a second trigger for the same folder picker, and its text is
    ''' never edited directly. Focus is then moved off the box.
    ''' </summary>
    Private Sub txTargetRoot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTargetRoot.Click
        Try
            If Not IsNothing(oDefaults) Then
                SelectTarget()
            End If
            picFixRotation.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txTargetRoot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTargetRoot.TextChanged
        'No code here, Click Folder selection allows choice of new target!
    End Sub

    Private Sub picExtraHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExtraHelp.Click, lbExtraHelp.Click
        Try
            oDefaults.ShowHelp = Not oDefaults.ShowHelp
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picTDateOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTDateOverwrite.Click, lbTDateOverwrite.Click
        Try
            oDefaults.EXIFOptions.OverwriteCurrentDate = Not oDefaults.EXIFOptions.OverwriteCurrentDate
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picUseFDateAsTD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUseFDateAsTD.Click, lbUseFDateAsTD.Click
        Try
            oDefaults.EXIFOptions.UseFileDate = Not oDefaults.EXIFOptions.UseFileDate
            SynchFormToDefaults()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Offsetting the taken date can only be toggled while overwriting the current date or using
    ''' the file date is switched on. This handler has no Try, so any exception reaches the caller.
    ''' </summary>
    Private Sub picOffsetTDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOffsetTDate.Click, lbOffSetTD.Click
        If oDefaults.EXIFOptions.OverwriteCurrentDate Or oDefaults.EXIFOptions.UseFileDate Then
            oDefaults.EXIFOptions.OffsetCurrentDate = Not oDefaults.EXIFOptions.OffsetCurrentDate
            SynchFormToDefaults()
        End If
    End Sub

    ''' <summary>
    ''' Fills the offset combos with ascending signed string values. Days hold −365..365 (731
    ''' items), hours −23..23 (47 items), and minutes and seconds −59..59 (119 items each). A value
    ''' v therefore sits at index v + 365 in cmbDays, v + 23 in cmbHours and v + 59 in the other
    ''' two. Each combo is cleared first, so repeated calls do not duplicate entries.
    ''' </summary>
    Private Sub SetAddIntervals()
        Try
            cmbDays.Items.Clear()
            Dim lDays As Integer = -365
            Do Until lDays > 365
                cmbDays.Items.Add(lDays.ToString)
                lDays += 1
            Loop

            cmbHours.Items.Clear()
            Dim lHrs As Integer = -23
            Do Until lHrs > 23
                cmbHours.Items.Add(lHrs.ToString)
                lHrs += 1
            Loop

            cmbMinutes.Items.Clear()
            Dim lMin As Integer = -59
            Do Until lMin > 59
                cmbMinutes.Items.Add(lMin.ToString)
                lMin += 1
            Loop

            cmbSeconds.Items.Clear()
            Dim lSec As Integer = -59
            Do Until lSec > 59
                cmbSeconds.Items.Add(lSec.ToString)
                lSec += 1
            Loop
        Catch ex As Exception

        End Try

    End Sub


    Private Sub picAuthorOverwrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAuthorOverwrite.Click, lbAuthorOverwrite.Click
        Try
            oDefaults.EXIFOptions.OverwriteCurrentAuthor = Not oDefaults.EXIFOptions.OverwriteCurrentAuthor
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the author text, redraws, then restores the caret from its distance to the end of the
    ''' text and takes focus back, so that typing continues where it was.
    ''' </summary>
    Private Sub txAuthor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txAuthor.TextChanged
        Try
            oDefaults.EXIFOptions.Author = txAuthor.Text
            Dim lDif As Integer = txAuthor.Text.Length - txAuthor.SelectionStart
            SynchFormToDefaults()
            txAuthor.SelectionStart = txAuthor.Text.Length() - lDif
            txAuthor.SelectionLength = 0
            txAuthor.Focus()
        Catch ex As Exception
            SynchFormToDefaults()
        End Try
    End Sub

    Private Sub picTitleOverwrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTitleOverwrite.Click, lbTitleOverwrite.Click
        Try
            oDefaults.EXIFOptions.OverwriteCurrentTitle = Not oDefaults.EXIFOptions.OverwriteCurrentTitle
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the title-macro dialog on the current EXIF options. A temporary extended-info object
    ''' dated now lets the dialog build a sample title. The form is dimmed to 80% opacity while the
    ''' dialog is open and set back to 1 afterwards.
    ''' </summary>
    Private Sub picSetTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSetTitle.Click
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnSettings19

            Dim oFrmTitleSetup As New fNewTitleSetup
            oFrmTitleSetup.StartPosition = FormStartPosition.CenterParent
            oFrmTitleSetup.picOverwriteCurrent.Visible = False
            oFrmTitleSetup.lbSetTitle.Visible = True
            oFrmTitleSetup.oExifOpt = oDefaults.EXIFOptions
            Dim oTmpExtendedInfo As New clsExtendedInfo
            'We need to feed it some extended info for it to be able to build a sample title.
            oTmpExtendedInfo.TakenDate = Now
            oFrmTitleSetup.oFileInfo = oTmpExtendedInfo
            oFrmTitleSetup.picOverwriteCurrent.Visible = True
            oFrmTitleSetup.lbOverwriteCurrent.Visible = True
            oFrmTitleSetup.txTitleBase.Text = oDefaults.EXIFOptions.TitleNoMacros.Trim
            Me.Opacity = 0.8

            ' The title is rebuilt only on OK, from the dialog's base text, and the title tooltip
            ' is refreshed with the new macro explanation. Cancel leaves the options as they were.
            If oFrmTitleSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                With oDefaults.EXIFOptions
                    'We take care of checks on form! Simiar to btnSave_Click event...
                    oDefaults.EXIFOptions.BuildMacro(oFrmTitleSetup.txTitleBase.Text)
                    Me.ToolTip1.SetToolTip(Me.txTitle, oDefaults.EXIFOptions.ExplainTitleMacro)
                End With
            End If
            oFrmTitleSetup.Dispose()
            Me.Opacity = 1
            SynchFormToDefaults()
        Catch ex As Exception
            SynchFormToDefaults()
        End Try
    End Sub

    ''' <summary>
    ''' The settings icon's three image handlers use the same pressed, hover and normal pattern as
    ''' the help icons.
    ''' </summary>
    Private Sub picSetTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSetTitle.MouseDown
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnSettings19_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSetTitle_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSetTitle.MouseEnter
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnSettings19_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSetTitle_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSetTitle.MouseLeave
        Try
            Dim oPicture As PictureBox = CType(sender, PictureBox)
            oPicture.Image = My.Resources.btnSettings19
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picDescriptionOverwrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDescriptionOverwrite.Click, lbDescriptionOverwrite.Click
        Try
            oDefaults.EXIFOptions.OverwriteCurrentDescription = Not oDefaults.EXIFOptions.OverwriteCurrentDescription
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same store, redraw, restore-caret and refocus sequence as the author box.
    ''' </summary>
    Private Sub txDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txDescription.TextChanged
        Try
            oDefaults.EXIFOptions.PhotoDescription = txDescription.Text
            Dim lDif As Integer = txDescription.Text.Length - txDescription.SelectionStart
            SynchFormToDefaults()
            txDescription.SelectionStart = txDescription.Text.Length() - lDif
            txDescription.SelectionLength = 0
            txDescription.Focus()
        Catch ex As Exception
            SynchFormToDefaults()
        End Try
    End Sub

    Private Sub picRemoveGPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRemoveGPS.Click, lbRemoveGPS.Click
        Try
            oDefaults.EXIFOptions.RemoveGPSData = Not oDefaults.EXIFOptions.RemoveGPSData
            SynchFormToDefaults()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Try, so an exception from the assignment or the resync reaches the
    ''' caller.
    ''' </summary>
    Private Sub txTitle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTitle.TextChanged
        oDefaults.EXIFOptions.SetTitleMacro = txTitle.Text
        Dim lDif As Integer = txTitle.Text.Length - txTitle.SelectionStart
        SynchFormToDefaults()
        ' The caret and focus are taken back from the resync as in txAuthor.
        txTitle.SelectionStart = txTitle.Text.Length() - lDif
        txTitle.SelectionLength = 0
        txTitle.Focus()
        ' The tooltip is refreshed only when the title contains a "^". Otherwise it keeps its
        ' earlier text.
        If txTitle.Text.Length > 0 AndAlso txTitle.Text.IndexOf("^") > -1 Then Me.ToolTip1.SetToolTip(Me.txTitle, oDefaults.EXIFOptions.ExplainTitleMacro)
    End Sub

End Class
