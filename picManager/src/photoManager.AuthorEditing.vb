' Handles the author-editing and toolbar actions of the photo manager form: hover and press images
' for the settings, help, author and more-info picture buttons, the help and date-offset dialogs,
' the file menu, and the date-filter toggle. The author action first checks that the tree view's
' selected node is a file node and passes ValidateFile. It then shows the author dialog and writes
' the value through SaveEXIFAsciiProperty. That method copies the file to the temp folder, writes
' the EXIF property into a second temp file, replaces the original with it, and the picture is
' then reloaded. The shown picture's metadata comes from the clsExtendedInfo in picPhoto.Tag,
' while tree nodes carry a clsTrvTag and their Name holds the file path. Most handlers catch and
' discard exceptions; the author action reports them in a message box.
Option Explicit On

Imports System.ComponentModel
Imports helperClasses
Imports EXIF_Helper
Imports ExifUtils.Exif
Imports ExifUtils

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region "Private MISC Declarations Region"
#End Region

#Region "Private TOOLTIPS Declarations Region"
    'TOOLTIPS
    Private Function ExplainTitleMacro(ByVal sMacro As String) As String
        ' Builds the tooltip for a title macro: a heading, a line per recognised [^..] token, and
        ' a SAMPLE line where each token is replaced by a value built from the current clock
        ' rather than a picture's date. Any exception yields an empty tooltip.
        Try

            Dim sbTooltip As New System.Text.StringBuilder("Set Title.")
            Dim sSample As String = sMacro
            ' Text without "[" has no tokens, so it is shown quoted as the literal title. An empty
            ' macro gets only the heading.
            If sMacro.Length > 0 AndAlso sMacro.IndexOf("[") = -1 Then
                Return sbTooltip.Append(vbCrLf & vbCrLf & """" & sMacro & """").ToString
            ElseIf sMacro.Length = 0 Then
                Return sbTooltip.ToString
            Else
                sbTooltip.Append(" (" & sMacro & ")" & vbCrLf)
            End If
            ' Each token is handled independently, so a macro may combine several. Replacements
            ' add a leading space, so "Trip[^Y]" samples as "Trip" followed by a space and the
            ' year.
            If sMacro.IndexOf("[^Y]") > -1 Then
                sbTooltip.Append(vbCrLf & "[^Y] - Append picture taken date year.")
                sSample = sSample.Replace("[^Y]", " " & System.DateTime.Now.Year.ToString)
            End If

            If sMacro.IndexOf("[^M]") > -1 Then
                sbTooltip.Append(vbCrLf & "[^M] - Append picture taken date month.")
                sSample = sSample.Replace("[^M]", " " & System.DateTime.Now.ToString("MMM"))
            End If

            If sMacro.IndexOf("[^D]") > -1 Then
                sbTooltip.Append(vbCrLf & "[^D] - Append picture taken date day.")
                ' When a year token is also present, the day gets a trailing comma so a
                ' month-day-year macro reads as "month day, year".
                If sMacro.IndexOf("[^Y]") > -1 Then
                    sSample = sSample.Replace("[^D]", " " & System.DateTime.Now.Day.ToString & ",")
                Else
                    sSample = sSample.Replace("[^D]", " " & System.DateTime.Now.Day.ToString)
                End If
            End If

            If sMacro.IndexOf("[^FD]") > -1 Then
                sbTooltip.Append(vbCrLf & "[^FD] - Append picture taken date as mm/dd/yyyy hh:mm:ss")
                sSample = sSample.Replace("[^FD]", " " & System.DateTime.Now.ToString)
            End If

            ' The open prefix "[^N#" matches both the plain counter "[^N#]" and zero-padded forms
            ' such as "[^N#000]".
            If sMacro.IndexOf("[^N#") > -1 Then

                Dim sCntOpt As String = ""
                Dim sDigitSample As String = ""

                ' The plain form samples as "#1" with no leading space.
                If sMacro.IndexOf("[^N#]").ToString > -1 Then
                    sCntOpt = "[^N#]"
                    sDigitSample = "#1"
                Else
                    Dim istartIndex As Integer = sMacro.IndexOf("[^N#")
                    ' The padded token ends at the first "0]" after its start. If none is found,
                    ' IndexOf gives -1 and the sum is 1, which is below 2, so the end is reset to
                    ' the start and the token stays empty and unreplaced.
                    Dim iEndIndex As Integer = sMacro.IndexOf("0]", istartIndex) + 2
                    If iEndIndex < 2 Then iEndIndex = istartIndex
                    If iEndIndex > istartIndex Then
                        sCntOpt = sMacro.Substring(istartIndex, iEndIndex - istartIndex)
                    End If
                    ' Pad width is the token length minus 5. For "[^N#000]", start 0 and "0]" at 6
                    ' give end 8 and length 8, so the width is 3 and the sample is " #001". For
                    ' "[^N#0]" the width is 1, giving " #1".
                    sDigitSample = " #" & 1.ToString.PadLeft(Math.Max(sCntOpt.Length - 5, 0), "0"c)
                End If

                If sCntOpt.Length > 0 Then sSample = sSample.Replace(sCntOpt, sDigitSample)
            End If

            Return sbTooltip.Append(vbCrLf & "SAMPLE: " & sSample).ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub picSetTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSetTitle.MouseDown
        ' Shows the pressed image of the title settings button; MouseEnter and MouseLeave swap in
        ' the hover and normal images.
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnSettings19_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSetTitle_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSetTitle.MouseEnter
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnSettings19_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSetTitle_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSetTitle.MouseLeave
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnSettings19
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picTakenDateHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpTDate.Click
        ' Opens the date offset calculator preset with now and with a camera date equal to now
        ' minus the form's current day, hour, minute and second offsets.
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            ' The click follows MouseDown, which left the pressed image, so the normal image is
            ' restored first.
            PictureBox.Image = My.Resources.btnHelp19
            Dim fDate As New fDateOffsetCalc

            fDate.dtpicNowDate.Value = System.DateTime.Now
            Dim dt As DateTime = fDate.dtpicNowDate.Value
            ' Each box is applied only when it holds a number. For example, Days "2" and Hours "3"
            ' give a camera date 2 days and 3 hours before now; empty boxes leave the date
            ' unchanged.
            If Me.cmbDays.Text.Length > 0 And IsNumeric(Me.cmbDays.Text) Then dt = dt.AddDays(CInt(Me.cmbDays.Text) * -1)
            If Me.cmbHours.Text.Length > 0 And IsNumeric(Me.cmbHours.Text) Then dt = dt.AddHours(CInt(Me.cmbHours.Text) * -1)
            If Me.cmbMinutes.Text.Length > 0 And IsNumeric(Me.cmbMinutes.Text) Then dt = dt.AddMinutes(CInt(Me.cmbMinutes.Text) * -1)
            If Me.cmbSeconds.Text.Length > 0 And IsNumeric(Me.cmbSeconds.Text) Then dt = dt.AddSeconds(CInt(Me.cmbSeconds.Text) * -1)
            fDate.dtpicCameraDate.Value = dt
            fDate.Left = Me.Left - fDate.Width \ 2
            fDate.Top = Me.Height \ 2

            ' On OK, only numeric results are copied back, so a non-numeric field keeps the form's
            ' previous offset.
            If fDate.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If IsNumeric(fDate.txDays.Text) Then Me.cmbDays.Text = fDate.txDays.Text
                If IsNumeric(fDate.txHours.Text) Then Me.cmbHours.Text = fDate.txHours.Text
                If IsNumeric(fDate.txMinutes.Text) Then Me.cmbMinutes.Text = fDate.txMinutes.Text
                If IsNumeric(fDate.txSeconds.Text) Then Me.cmbSeconds.Text = fDate.txSeconds.Text
            End If
            fDate.Dispose()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub picHelpDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpDescription.Click
        ' Shows a one-message help box; the second message label and OK picture are hidden, so the
        ' message form is dismissed by its own means.
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnHelp19

            Dim fMessage As New fCustomMsg
            fMessage.lbDragBar.Text = "Photo Manager - Picture Description Help"
            fMessage.lbMsg01.Text = "Enter a photo description text that you want to store in the photo metadata. To overwrite the current value check the 'Overwrite Current With:' check box. Clear the description text to leave the description blank  and to remove current values make sure that the 'Overwrite Current' check box is checked."
            fMessage.lbMsg02.Visible = False
            fMessage.picOK.Visible = False
            fMessage.ShowDialog()
            fMessage.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' One handler set serves all seven help buttons, switching between the normal, hover and
    ''' pressed help images of the sender.
    ''' </summary>
    Private Sub picTakenDateHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHelpTDate.MouseDown, picHelpWMark.MouseDown, picHelpProcExten.MouseDown, picHelpFixRotation.MouseDown, picHelpGPS.MouseDown, picHelpDescription.MouseDown, picHelpAuthor.MouseDown
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnHelp19_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picTakenDateHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpTDate.MouseEnter, picHelpWMark.MouseEnter, picHelpProcExten.MouseEnter, picHelpFixRotation.MouseEnter, picHelpGPS.MouseEnter, picHelpDescription.MouseEnter, picHelpAuthor.MouseEnter
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnHelp19_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picTakenDateHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpTDate.MouseLeave, picHelpWMark.MouseLeave, picHelpProcExten.MouseLeave, picHelpFixRotation.MouseLeave, picHelpGPS.MouseLeave, picHelpDescription.MouseLeave, picHelpAuthor.MouseLeave
        Try
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnHelp19
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ctmnuFile_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctmnuFile.Opening
        ' Keeps the file menu anchored 3 pixels right of and 33 pixels below the form's top-left
        ' corner, the same point used when picMenu shows it.
        Me.ctmnuFile.Left = Me.Left + 3
        Me.ctmnuFile.Top = Me.Top + 33
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMenu.Click
        Try
            Me.ctmnuFile.Show(New Point(Me.Left + 3, Me.Top + 33))
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Private tree view Declarations Region"

    Private Function ValidFileSelected(ByVal bInvalidateReadOnly As Boolean) As String
        ' Returns the selected node's path when it is a file node whose file exists, otherwise "".
        ' A node without a Tag fails the CType/NodeType access, and the catch turns that into "".
        Try

            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Return ""
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Return ""
            Dim sFile As String = Me.trvSourceFiles.SelectedNode.Name.Trim
            If Not System.IO.File.Exists(sFile) Then Return ""
            Return sFile
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region

#Region "Private Set Author Declarations Region"
    Private Sub picAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAuthor.Click
        Try

            ' The checks run in this order because each CType on the Tag would fail on a missing
            ' node or Tag. ValidateFile is called with the node Name, which holds the file path.
            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If IsNothing(Me.trvSourceFiles.SelectedNode.Tag) Then Exit Sub
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            If Not ValidateFile(Me.trvSourceFiles.SelectedNode.Name) Then Exit Sub

            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnAuthor30

            Dim fAuthorForm As New fAuthor

            ' The dialog shows the author from the picture's loaded metadata, which must belong to
            ' the selected file.
            fAuthorForm.lbCurrentAuthor.Text = CType(Me.picPhoto.Tag, clsExtendedInfo).Author

            fAuthorForm.Top = Me.Top + 28 + 315
            fAuthorForm.Left = Me.Left + (Me.Width - fAuthorForm.Width)
            ' The dialog receives the shared EXIF options object; the value saved below is read
            ' back from its Author field.
            fAuthorForm.tExifOpt = Me.ConfigOptions.EXIFOptions

            If Me.ConfigOptions.EXIFOptions.LastUsedAuthor.Length > 0 Then fAuthorForm.txNewAuthor.Text = Me.ConfigOptions.EXIFOptions.LastUsedAuthor


            ' The form fades to 0.8 while the dialog is open and to 0.5 while the file is
            ' rewritten; both the normal path and the catch restore full opacity and the default
            ' cursor.
            Me.Opacity = 0.8

            If fAuthorForm.ShowDialog = Windows.Forms.DialogResult.OK Then

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Me.Opacity = 0.5

                Dim tExtInfo As clsExtendedInfo = CType(Me.picPhoto.Tag, clsExtendedInfo)
                ' Property ID 315 is written as ASCII text. Only on success is the value
                ' remembered as LastUsedAuthor, which prefills the next dialog, and Author
                ' cleared. The picture is then reloaded so picPhoto.Tag reflects the new metadata.
                If SaveEXIFAsciiProperty(tExtInfo.FullPath, 315, Me.ConfigOptions.EXIFOptions.Author) Then
                    Me.ConfigOptions.EXIFOptions.LastUsedAuthor = Me.ConfigOptions.EXIFOptions.Author
                    Me.ConfigOptions.EXIFOptions.Author = ""
                    LoadPic(tExtInfo.FullPath)
                End If

            End If

            fAuthorForm.Dispose()
            Me.Opacity = 1
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET AUTHOR - ERROR")
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub picAuthor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAuthor.MouseDown

        Try

            ' The pressed and hover images appear only when a file node is selected, so the button
            ' does not look active for folders. MouseLeave always restores the normal image.
            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If IsNothing(Me.trvSourceFiles.SelectedNode.Tag) Then Exit Sub
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub


            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnAuthor30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAuthor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAuthor.MouseEnter

        Try

            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If IsNothing(Me.trvSourceFiles.SelectedNode.Tag) Then Exit Sub
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub


            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnAuthor30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picAuthor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAuthor.MouseLeave
        Try

            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.btnAuthor30
        Catch ex As Exception

        End Try
    End Sub

    Friend Function SaveEXIFAsciiProperty(ByVal sSourcePath As String,
                                  ByVal iPropID As Integer,
                                  ByVal sPropValue As String) As Boolean

        ' Writes one ASCII EXIF property and returns True only when the source file exists again
        ' after replacement. A rejected value, a failed step or any exception gives False.
        Dim bSaveEXIFAsciiProperty As Boolean = False
        Try

            Dim tExifProp As New ExifProperty
            tExifProp.ID = iPropID
            tExifProp.Type = ExifType.Ascii
            Select Case iPropID
                ' These three IDs are treated as dates. A value IsDate can parse is reformatted by
                ' clsEXIFHelper.FormatDateToEXIF. Otherwise a trimmed value of exactly 19
                ' characters, the length of an EXIF date string, is stored as given, and an empty
                ' one clears the property. Anything else returns False before any file is touched.
                Case 306, 36868, 36867

                    If sPropValue.Trim.Length > 0 AndAlso IsDate(sPropValue) Then

                        Dim dtAsDate As DateTime = Convert.ToDateTime(sPropValue)
                        tExifProp.Value = clsEXIFHelper.FormatDateToEXIF(dtAsDate)
                    ElseIf sPropValue.Trim.Length = 19 OrElse sPropValue.Trim.Length = 0 Then
                        tExifProp.Value = sPropValue.Trim
                    Else
                        Return False
                    End If

                Case Else

                    tExifProp.Value = sPropValue

            End Select

            ' The writer reads from a temp copy and writes to a second temp name, so the source is
            ' never both read and written by AddExifData.
            Dim sTempFile As String = commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", System.IO.Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
            System.IO.File.Copy(sSourcePath, sTempFile)
            If Not System.IO.File.Exists(sTempFile) Then Return False
            Dim sOutFile As String = commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", System.IO.Path.GetExtension(sSourcePath), 0).Replace("\\", "\")

            ExifUtils.Exif.IO.ExifWriter.AddExifData(sTempFile, sOutFile, tExifProp)
            System.IO.File.Delete(sTempFile)
            ' The original is deleted only once the output file exists, then the output is moved
            ' into its place under the original name.
            If Not System.IO.File.Exists(sOutFile) Then Return False
            System.IO.File.Delete(sSourcePath)
            System.IO.File.Move(sOutFile, sSourcePath)
            Return System.IO.File.Exists(sSourcePath)
        Catch ex As Exception
            Return False
        End Try

    End Function

    'LEGACY METHOD
    Friend Function SaveEXIFProperty(ByVal sSourcePath As String, tExifProp As ExifProperty) As Boolean
        ' Same replace-in-place sequence as SaveEXIFAsciiProperty, but it writes straight from the
        ' source into one temp output without an intermediate copy and takes a ready-made
        ' ExifProperty.
        Dim bSaveEXIFProperty As Boolean = False

        Dim sOutFile As String = commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", System.IO.Path.GetExtension(sSourcePath), 0).Replace("\\", "\")
        Try
            ExifUtils.Exif.IO.ExifWriter.AddExifData(sSourcePath, sOutFile, tExifProp)
            If Not System.IO.File.Exists(sOutFile) Then Return False
            System.IO.File.Delete(sSourcePath)
            System.IO.File.Move(sOutFile, sSourcePath)
            Return System.IO.File.Exists(sSourcePath)
        Catch ex As Exception
            Return False

        End Try


    End Function

    Private Function SaveGPS(ByVal sSource As String, tExifProp As ExifProperty, ByVal sTarget As String) As Boolean

        ' Copies the source to a temp file and loads it as a Bitmap from a read-only stream,
        ' skipping embedded colour management and image-data validation, then releases the bitmap
        ' and stream. Any exception returns False.
        Try

            Dim sTempFile As String = commLib.NextFileName(System.IO.Path.GetTempPath, "~PHM", System.IO.Path.GetExtension(sSource), 0).Replace("\\", "\")
            System.IO.File.Copy(sSource, sTempFile)

            If Not System.IO.File.Exists(sTempFile) Then Return False
            Dim fs As System.IO.FileStream = System.IO.File.Open(sTempFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim src = DirectCast(Image.FromStream(fs, False, False), Bitmap)
            src.Dispose()
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
            Return False
        End Try


    End Function
#End Region

#Region "Private MORE INFO, ZOOM IN,LEFT ROTATE, RIGHT ROTATE, DELETE"
    Private Sub picPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPhoto.Click
        ' Clicking the picture opens the selected file full screen. A node without a Tag makes the
        ' CType fail, and the exception is discarded.
        Try

            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            ShowFullScreen(Me.trvSourceFiles.SelectedNode.Name, True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picMoreInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMoreInfo.Click
        Try

            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If IsNothing(Me.trvSourceFiles.SelectedNode.Tag) Then Exit Sub

            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.moreInfo28
            ' The path is lowercased before the basic-info lookup, and the dialog is shown only
            ' when the support type is ImageMagick or EXIF.
            Dim tBasicInfo As exifBasicInfo = GetBasicInfo(CType(Me.picPhoto.Tag, clsExtendedInfo).FullPath.ToLower, False)

            Dim tExtInfo As clsExtendedInfo = CType(Me.picPhoto.Tag, clsExtendedInfo)

            If tBasicInfo.SupportType = EXIF_Helper.clsExifTools.EXIFSupport.ImageMagick Or tBasicInfo.SupportType = EXIF_Helper.clsExifTools.EXIFSupport.EXIF Then
                Dim fMoreInfo As New fMoreInfo
                With fMoreInfo
                    .lbTitle.Text = tExtInfo.Title
                    .lbAuthor.Text = tExtInfo.Author
                    .lbCamera.Text = tExtInfo.Camera
                    .lbLens.Text = tExtInfo.Lens
                    ' A taken date whose year is 1700 or earlier is treated as absent and shown
                    ' blank.
                    If tExtInfo.TakenDate.Year > 1700 Then
                        .lbTaken.Text = CType(tExtInfo.TakenDate, String)
                    Else
                        .lbTaken.Text = ""
                    End If

                    .lbDimensions.Text = tExtInfo.ImageWidth.ToString & " x " & tExtInfo.ImageHeight.ToString
                    .lbShutterSpeed.Text = tExtInfo.ShutterSpeed
                    .lbAperture.Text = tExtInfo.Aperture
                    .lbISO.Text = tExtInfo.ISO
                    .lbFocalLength.Text = tExtInfo.FocalLength
                    ' Quality is shown as a percentage only when ImageType is 1; other types get
                    ' the JPEG-only note.
                    If tBasicInfo.ImageType = 1 Then
                        .lbLUQuality.Text = tExtInfo.ImageQuality.ToString & "%"
                    Else
                        .lbLUQuality.Text = "n/a - Valid only for JPEG images"
                    End If
                    .Left = Me.Left + Me.Width - .Width
                    .Top = Me.Top + 28 + 277

                End With

                ' The dialog is disposed on both branches; OK additionally opens the full EXIF
                ' view for the same file.
                If fMoreInfo.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    fMoreInfo.Dispose()
                    ShowExif(tExtInfo.FullPath)
                Else
                    fMoreInfo.Dispose()
                End If
            End If
            Exit Sub
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Like the author button, the more-info button changes to its pressed and hover images only
    ''' for a selected file node.
    ''' </summary>
    Private Sub picMoreInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMoreInfo.MouseDown
        Try

            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If IsNothing(Me.trvSourceFiles.SelectedNode.Tag) Then Exit Sub
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.moreInfo28_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picMoreInfo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMoreInfo.MouseEnter
        Try

            If IsNothing(Me.trvSourceFiles.SelectedNode) Then Exit Sub
            If IsNothing(Me.trvSourceFiles.SelectedNode.Tag) Then Exit Sub
            If CType(Me.trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType <> clsTrvTag.TYPE_FILE Then Exit Sub
            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.moreInfo28_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picMoreInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMoreInfo.MouseLeave
        Try

            Dim PictureBox As PictureBox = CType(sender, PictureBox)
            PictureBox.Image = My.Resources.moreInfo28
        Catch ex As Exception

        End Try
    End Sub

#End Region


#Region "Private Filter by Date/Time Merhcantization Declarations Region"

    Private Sub lbFilterByDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFilterByDate.Click, lbFilterByDate.Click
        ' Flips the filter-by-date flag, syncs the processing options, and only then recomputes
        ' the checked-file count so the count sees the new setting. Clicking the picture or the
        ' label does the same.
        Try
            Me.ProcessingOptions.FilterFilesByDate = Not Me.ProcessingOptions.FilterFilesByDate
            SynchProcOptions()

            UpdateCheckedCount()
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
