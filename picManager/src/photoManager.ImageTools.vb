' Handles the photo viewer's EXIF button strip: rotating the shown picture with a
' backup-and-restore guard, writing a new taken date or title through dialogs, and stamping a
' watermark. Most actions start from the selected tree node, whose Name carries the file path and
' whose Tag is a clsTrvTag that must be a file node. The date, title and watermark actions also
' read the clsExtendedInfo kept in picPhoto.Tag. After a write succeeds, the file is reloaded
' through LoadPic or ShowPhoto, and the rotation routines also pass a fresh exifBasicInfo to
' fGrid. Date and title settings go back to ConfigOptions only after the property write succeeds,
' while the dialog handlers reset cursor and opacity on both normal and error exits.
Option Strict On

Imports helperClasses
Imports helperClasses.commLib
Imports EXIF_Helper

Imports System.IO
Imports System
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Imaging

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region " EXIF INFORMATION PANEL HANDLING CODE"

#Region " EXIF DATA SYNCHRONIZATION CODE TO HANDLE MANUAL ROTATATIONS "
    'This routine synchronizes picture data freshly after a manual rotation
    Friend Sub SynchEXIFRotation(ByVal sFPath As String)
        ' sBackPath names the temp backup and bBackedUp records whether that backup was verified.
        ' The Catch restores from the backup only while bBackedUp is True, so both are declared
        ' before the Try to stay visible there.
        Dim sBackPath As String = ""
        Dim bBackedUp As Boolean = False
        Try
            Cursor = Cursors.WaitCursor
            ' An empty path, or a path to a missing file, does nothing but reset the cursor. A
            ' Nothing path throws on Length inside the Try and lands in the Catch with no restore,
            ' because nothing was backed up yet.
            If sFPath.Length > 0 Then
                If File.Exists(sFPath) Then
                    ' A False from ValidateFile aborts by throwing, which reaches the Catch before
                    ' any copy is made, so the file is left alone and only the message is shown.
                    If Not ValidateFile(sFPath) Then Throw New ApplicationException("Operation Canceled (2506)")
                    Dim FileXT As String = Path.GetExtension(sFPath)
                    'BACKING UP ORIGINAL
                    sBackPath = NextFileName(Path.GetTempPath, "~PHM", FileXT, 0).Replace("\\", "\")
                    ' Before this copy, any doubled backslash in the generated name was collapsed
                    ' to one. File.Copy without overwrite fails if that name already exists, and
                    ' the exception reaches the Catch while bBackedUp is still False.
                    File.Copy(sFPath, sBackPath)
                    If File.Exists(sFPath) AndAlso File.Exists(sBackPath) Then
                        ' The backup counts as usable only when MD5HashFile gives the same value
                        ' for original and copy. If either file is absent after the copy, this
                        ' check is skipped and bBackedUp stays False, so no restore is attempted
                        ' later.
                        If (MD5HashFile(sFPath) = MD5HashFile(sBackPath)) Then
                            bBackedUp = True
                        Else
                            bBackedUp = False
                            Throw New ApplicationException("Backup Copy Operation Failed (2520)")
                        End If
                    End If
                    'CREATING THE ROTATED TEMP FILE
                    Dim sTmpImg As String = NextFileName(Path.GetTempPath, "~PHM", FileXT, 0).Replace("\\", "\")
                    ' A second, separate temp copy becomes the input the EXIF helper reads from,
                    ' so the helper writes its result onto the original path while reading from a
                    ' different file.
                    File.Copy(sFPath, sTmpImg)


                    ' The viewer's image is disposed and cleared before the helper writes to
                    ' sFPath, so no Image object from the old picture stays in the box while the
                    ' file is replaced; the WaitBack resource fills the background meanwhile.
                    ' Failures here are ignored so they cannot cancel the write.
                    Try
                        If Not IsNothing(picPhoto.Image) Then
                            picPhoto.Image.Dispose()
                            picPhoto.Image = Nothing
                        End If
                        picPhoto.BackgroundImage = My.Resources.WaitBack
                    Catch ex As Exception
                        'Ignore disposal errors
                    End Try

                    ' The helper reads sTmpImg and targets sFPath. Only its Boolean result decides
                    ' success, and a False is turned into an exception so the Catch restores the
                    ' backup.
                    If clsEXIFHelper.SynchEXIF(sTmpImg, sFPath, True) Then
                        ' The flag is cleared right after the helper reports success, so an error
                        ' later in LoadPic or the grid update shows a message but does not roll
                        ' back a file that was written correctly.
                        bBackedUp = False 'deactivate restore feature!
                        LoadPic(sFPath)
                        'Synching Grid
                        Dim ni As New exifBasicInfo(sFPath, True)
                        ' The exifBasicInfo is built from the rewritten file and handed to fGrid
                        ' only when that form exists.
                        If Not IsNothing(fGrid) Then fGrid.UpdateItem_Remote(ni)
                        'End Synching grid
                    Else
                        Throw New ApplicationException("Picture EXIF Synchronization Failed (2546)")
                    End If
                End If
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Restore runs only with a verified backup: the original is overwritten from the copy
            ' and reloaded into the viewer, which was cleared before the helper ran.
            If bBackedUp Then
                RestoreOriginal(sBackPath, sFPath)
                LoadPic(sFPath)
            End If
            Cursor = Cursors.Default
            ' Line breaks in the message become spaces so it fits the single-line status bar; the
            ' full text still appears in the message box.
            sbarExMsg.Text = ex.Message.Replace(vbCrLf, " ")
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the backup, temp copy, viewer clearing, restore and grid refresh sequence of
    ''' SynchEXIFRotation step for step. Here the helper call rotates by TransformRotate270, and
    ''' errors show in a critical box titled for rotation.
    ''' </summary>
    Friend Sub Rotate270AndSynch(ByVal sFPath As String)
        Dim sBackPath As String = ""
        Dim bBackedUp As Boolean = False
        Try
            Cursor = Cursors.WaitCursor
            If sFPath.Length > 0 Then
                If File.Exists(sFPath) Then
                    If Not ValidateFile(sFPath) Then Throw New ApplicationException("Operation Canceled (2571)")
                    Dim FileXT As String = Path.GetExtension(sFPath)
                    'BACKING UP ORIGINAL
                    sBackPath = NextFileName(Path.GetTempPath, "~PHM", FileXT, 0).Replace("\\", "\")
                    File.Copy(sFPath, sBackPath)
                    If File.Exists(sFPath) AndAlso File.Exists(sBackPath) Then
                        If (MD5HashFile(sFPath) = MD5HashFile(sBackPath)) Then
                            bBackedUp = True
                        Else
                            bBackedUp = False
                            Throw New ApplicationException("Backup Copy Operation Failed (2585)")
                        End If
                    End If
                    'CREATING THE ROTATED TEMP FILE
                    Dim sTmpImg As String = NextFileName(Path.GetTempPath, "~PHM", FileXT, 0).Replace("\\", "\")
                    File.Copy(sFPath, sTmpImg)

                    Try
                        If Not IsNothing(picPhoto.Image) Then
                            picPhoto.Image.Dispose()
                            picPhoto.Image = Nothing
                        End If
                        picPhoto.BackgroundImage = My.Resources.WaitBack
                    Catch ex As Exception
                        'Ignore disposal errors
                    End Try

                    ' RotateSynchANY gets the temp copy as source, the original path as target,
                    ' and the GDI+ EncoderValue for the turn; a False result throws and triggers
                    ' the restore.
                    If clsEXIFHelper.RotateSynchANY(sTmpImg, sFPath, EncoderValue.TransformRotate270, True) Then
                        bBackedUp = False 'deactivate restore feature!
                        LoadPic(sFPath)
                        'Synching Grid
                        Dim ni As New exifBasicInfo(sFPath, True)
                        If Not IsNothing(fGrid) Then fGrid.UpdateItem_Remote(ni)
                        'End Synching grid
                    Else
                        Throw New ApplicationException("Picture Transformation Failed (2611)")
                    End If
                End If
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            If bBackedUp Then
                RestoreOriginal(sBackPath, sFPath)
                LoadPic(sFPath)
            End If
            Cursor = Cursors.Default
            sbarExMsg.Text = ex.Message.Replace(vbCrLf, " ")
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ROTATE PICTURE - ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of Rotate270AndSynch, differing only in the EncoderValue and the message codes.
    ''' picRotateRight_Click is the caller here, and the three routines repeat the same steps line
    ''' for line.
    ''' </summary>
    Friend Sub Rotate90AndSynch(ByVal sFPath As String)
        Dim sBackPath As String = ""
        Dim bBackedUp As Boolean = False
        Try
            Cursor = Cursors.WaitCursor
            If sFPath.Length > 0 Then
                If File.Exists(sFPath) Then
                    If Not ValidateFile(sFPath) Then Throw New ApplicationException("Operation Canceled (2636)")
                    Dim FileXT As String = Path.GetExtension(sFPath)
                    'BACKING UP ORIGINAL
                    sBackPath = NextFileName(Path.GetTempPath, "~PHM", FileXT, 0).Replace("\\", "\")
                    File.Copy(sFPath, sBackPath)
                    If File.Exists(sFPath) AndAlso File.Exists(sBackPath) Then
                        If (MD5HashFile(sFPath) = MD5HashFile(sBackPath)) Then
                            bBackedUp = True
                        Else
                            bBackedUp = False
                            Throw New ApplicationException("Backup Copy Operation Failed (2650)")
                        End If
                    End If
                    'CREATING THE ROTATED TEMP FILE
                    Dim sTmpImg As String = NextFileName(Path.GetTempPath, "~PHM", FileXT, 0).Replace("\\", "\")
                    File.Copy(sFPath, sTmpImg)

                    Try
                        If Not IsNothing(picPhoto.Image) Then
                            picPhoto.Image.Dispose()
                            picPhoto.Image = Nothing
                        End If
                        picPhoto.BackgroundImage = My.Resources.WaitBack
                    Catch ex As Exception
                        'Ignore disposal errors
                    End Try

                    ' TransformRotate90 turns the opposite way from the TransformRotate270 used by
                    ' the other rotation routine.
                    If clsEXIFHelper.RotateSynchANY(sTmpImg, sFPath, EncoderValue.TransformRotate90, True) Then
                        bBackedUp = False 'deactivate restore feature!
                        LoadPic(sFPath)
                        'Synching Grid
                        Dim ni As New exifBasicInfo(sFPath, True)
                        If Not IsNothing(fGrid) Then fGrid.UpdateItem_Remote(ni)
                        'End Synching grid
                    Else
                        Throw New ApplicationException("Picture Transformation Failed (2676)")
                    End If
                End If
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            If bBackedUp Then
                RestoreOriginal(sBackPath, sFPath)
                LoadPic(sFPath)
            End If
            Cursor = Cursors.Default
            sbarExMsg.Text = ex.Message.Replace(vbCrLf, " ")
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ROTATE PICTURE - ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the backup back over the original. When the backup is missing nothing happens, and
    ''' every error is swallowed, so callers go on to LoadPic either way.
    ''' </summary>
    Private Sub RestoreOriginal(ByVal sBackPath As String, ByVal sOriginalPath As String)
        Try
            If File.Exists(sBackPath) Then
                If File.Exists(sOriginalPath) Then
                    ' The original is deleted first because File.Copy without an overwrite flag
                    ' throws when the target already exists.
                    File.Delete(sOriginalPath)
                End If
                File.Copy(sBackPath, sOriginalPath)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each button has three mouse handlers that swap its image among the click, hover and normal
    ''' resources. They act only while the selected tree node is a file, so with a folder or no node
    ''' selected the button keeps whatever image it had.
    ''' </summary>
    Private Sub picRotateLeft_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRotateLeft.MouseDown
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntRotateLeft30MClick
            End If
        End If
    End Sub

    Private Sub picRotateLeft_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateLeft.MouseEnter
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntRotateLeft30MOver
            End If
        End If
    End Sub
    Private Sub picRotateLeft_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateLeft.MouseLeave
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntRotateLeft30
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rotation runs only when ConfigOptions.ShowBorwsedPhoto is set and a file node is selected.
    ''' The button is set back to its hover image before Rotate90AndSynch, which shows its own
    ''' errors; anything else thrown here is dropped.
    ''' </summary>
    Private Sub picRotateRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateRight.Click
        Try
            If ConfigOptions.ShowBorwsedPhoto Then
                If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                    If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                        Dim tPictureBox1 As PictureBox
                        tPictureBox1 = CType(sender, PictureBox)
                        tPictureBox1.Image = My.Resources.bntRotateRight30MOver

                        Dim sFPath As String = trvSourceFiles.SelectedNode.Name 'PhotoPath
                        Rotate90AndSynch(sFPath)
                    End If 'Image item!
                End If
            End If
        Catch ex As Exception
            'Leave silent!
        End Try
    End Sub

    Private Sub picRotateRight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRotateRight.MouseDown
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntRotateRight30MClick
            End If
        End If
    End Sub
    Private Sub picRotateRight_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateRight.MouseEnter
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntRotateRight30MOver
            End If
        End If
    End Sub
    Private Sub picRotateRight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateRight.MouseLeave
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntRotateRight30
            End If
        End If
    End Sub
#End Region

#Region " EXIF TAKEN DATE AND TAG BUTTONS HANDLING ROUTINES "
    ''' <summary>
    ''' Lets the user pick a new taken date in fTakenDateSet and writes it into the picture. Only
    ''' after the write works are the dialog's date and offset choices copied back into
    ''' ConfigOptions.EXIFOptions.
    ''' </summary>
    Private Sub picDateTaken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDateTaken.Click
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then 'Image item!
                    If ValidateFile(trvSourceFiles.SelectedNode.Name) Then
                        Dim tPictureBox1 As PictureBox
                        tPictureBox1 = CType(sender, PictureBox)

                        tPictureBox1.Image = My.Resources.bntPicDate30

                        Dim dlg As New fTakenDateSet
                        ' The dialog sits 343 pixels below the form's top with its right edge
                        ' aligned to the form's right edge. For example, a form at Left 100 and
                        ' Width 900 with a 300-wide dialog gives dialog Left 700, and both end at
                        ' 1000.
                        dlg.Top = Me.Top + 343
                        dlg.Left = Me.Left + (Me.Width - dlg.Width)
                        dlg.tExifExtInfo = CType(Me.picPhoto.Tag, EXIF_Helper.clsExtendedInfo)
                        ' The dialog gets a Clone of the EXIF options, so choices made and then
                        ' cancelled never reach the shared configuration.
                        dlg.tExifOpt = CType(ConfigOptions.EXIFOptions.Clone, clsEXIFOptions)
                        Me.Opacity = 0.9
                        If dlg.ShowDialog = DialogResult.OK Then
                            Me.Cursor = Cursors.WaitCursor
                            Me.Opacity = 0.5
                            ' A Date at its default value has Year 1, so a NewTakenDate that was
                            ' never given a value is not written.
                            If dlg.tExifOpt.NewTakenDate.Year > 1 Then
                                'Write the property. Always do as this situation is identified by the USE CAMERA DATE option though in this case
                                'the new property value should be the file date in ASCII format
                                Dim oExInfo As EXIF_Helper.clsExtendedInfo = CType(Me.picPhoto.Tag, EXIF_Helper.clsExtendedInfo)
                                ' The date is stored as the text CStr makes of it, under property
                                ' id 36867. A False result leaves the file and configuration
                                ' unchanged and shows no message.
                                If SaveEXIFAsciiProperty(oExInfo.FullPath, 36867,
                                                                 CStr(dlg.tExifOpt.NewTakenDate)) Then
                                    'Transfer sorting/offset options management to main config
                                    ConfigOptions.EXIFOptions.TDateLastUsedNew = dlg.tExifOpt.NewTakenDate
                                    ' These fields, together with TDateLastUsedNew above, carry
                                    ' the dialog's selection and its day, hour, minute and second
                                    ' offsets into ConfigOptions, which the next opening clones
                                    ' again.
                                    ConfigOptions.EXIFOptions.UseFileDate = dlg.tExifOpt.UseFileDate
                                    ConfigOptions.EXIFOptions.TDateSelectNew = dlg.tExifOpt.TDateSelectNew
                                    ConfigOptions.EXIFOptions.OffsetCurrentDate = dlg.tExifOpt.OffsetCurrentDate
                                    ConfigOptions.EXIFOptions.DaysOffset = dlg.tExifOpt.DaysOffset
                                    ConfigOptions.EXIFOptions.HoursOffset = dlg.tExifOpt.HoursOffset
                                    ConfigOptions.EXIFOptions.MinutesOffset = dlg.tExifOpt.MinutesOffset
                                    ConfigOptions.EXIFOptions.SecondsOffset = dlg.tExifOpt.SecondsOffset
                                    ' ShowPhoto redraws the current picture after the new date is
                                    ' in the file.
                                    ShowPhoto()
                                End If
                            End If
                        End If
                        ' Opacity and cursor are reset and the dialog disposed whether it was
                        ' confirmed, cancelled or its write returned False.
                        Me.Opacity = 1
                        dlg.Dispose()
                        Me.Cursor = Cursors.Default
                    End If
                End If 'Image item!
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET DATE TAKEN - ERROR")
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub picDateTaken_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDateTaken.MouseDown
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntPicDate30MClick
            End If
        End If
    End Sub
    Private Sub picDateTaken_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDateTaken.MouseEnter
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntPicDate30MOver
            End If
        End If
    End Sub
    Private Sub picDateTaken_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDateTaken.MouseLeave
        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
            If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                Dim tPictureBox1 As PictureBox
                tPictureBox1 = CType(sender, PictureBox)
                tPictureBox1.Image = My.Resources.bntPicDate30
            End If
        End If
    End Sub

    ''' <summary>
    ''' After fNewTitleSetup closes with OK, writes ConfigOptions.EXIFOptions.NewTitle into the
    ''' picture, then stores the base text, advances the counter and reloads the picture.
    ''' </summary>
    Private Sub picAuthorTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTitle.Click
        Dim dlgStp As fNewTitleSetup
        Dim oExInfo As EXIF_Helper.clsExtendedInfo
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then 'Image item!
                    If ValidateFile(trvSourceFiles.SelectedNode.Name) Then
                        Dim tPictureBox1 As PictureBox
                        tPictureBox1 = CType(sender, PictureBox)

                        tPictureBox1.Image = My.Resources.btnTitle30_MOver

                        dlgStp = New fNewTitleSetup
                        ' The dialog opens 50 pixels left of the form, with its top at the form's
                        ' vertical middle. Integer division keeps the value whole: Top 200 and
                        ' Height 701 give 200 + 350 = 550.
                        dlgStp.Left = Me.Left - 50
                        dlgStp.Top = Me.Top + Me.Height \ 2
                        dlgStp.picOverwriteCurrent.Visible = False
                        dlgStp.lbSetTitle.Visible = True
                        ' Unlike the date dialog, this one gets ConfigOptions.EXIFOptions itself
                        ' rather than a Clone. The text written below is read from
                        ' ConfigOptions.EXIFOptions.NewTitle after the dialog closes.
                        dlgStp.oExifOpt = ConfigOptions.EXIFOptions
                        oExInfo = CType(picPhoto.Tag, EXIF_Helper.clsExtendedInfo)
                        dlgStp.oFileInfo = oExInfo
                        dlgStp.txTitleBase.Text = ConfigOptions.EXIFOptions.LastUsedTitleBase
                        Me.Opacity = 0.8
                        If dlgStp.ShowDialog = DialogResult.OK Then
                            Me.Cursor = Cursors.WaitCursor
                            ' The title goes in as text under property id 800.
                            If SaveEXIFAsciiProperty(oExInfo.FullPath, 800,
                                                             ConfigOptions.EXIFOptions.NewTitle) Then
                                'Code to be executed after successful write
                                ConfigOptions.EXIFOptions.LastUsedTitleBase = dlgStp.txTitleBase.Text
                                ' TitleLastPicNumber goes up by one per successful write only; a
                                ' cancelled dialog or a failed write leaves it and NewTitle as
                                ' they were.
                                ConfigOptions.EXIFOptions.TitleLastPicNumber += 1
                                ConfigOptions.EXIFOptions.NewTitle = ""
                                LoadPic(oExInfo.FullPath)
                            End If
                        End If
                        Me.Cursor = Cursors.Default
                        Me.Opacity = 1
                        dlgStp.Dispose()
                    End If
                End If 'Image item!
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET TITLE - ERROR")
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other buttons' handlers, the title button's image swaps sit in Try blocks that
    ''' drop any error.
    ''' </summary>
    Private Sub picAuthorTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTitle.MouseDown
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    Dim tPictureBox1 As PictureBox
                    tPictureBox1 = CType(sender, PictureBox)
                    tPictureBox1.Image = My.Resources.btnTitle30_MClick
                End If
            End If
        Catch ex As Exception
            'Leave silent!
        End Try
    End Sub
    Private Sub picAuthorTitle_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTitle.MouseEnter
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    Dim tPictureBox1 As PictureBox
                    tPictureBox1 = CType(sender, PictureBox)
                    tPictureBox1.Image = My.Resources.btnTitle30_MOver
                End If
            End If
        Catch ex As Exception
            'Leave silent!
        End Try
    End Sub
    Private Sub picAuthorTitle_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTitle.MouseLeave
        Try
            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso Not IsNothing(trvSourceFiles.SelectedNode.Tag) Then
                If CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                    Dim tPictureBox1 As PictureBox
                    tPictureBox1 = CType(sender, PictureBox)
                    tPictureBox1.Image = My.Resources.btnTitle30
                End If
            End If
        Catch ex As Exception
            'Leave silent!
        End Try
    End Sub

    ''' <summary>
    ''' Opens fSingleWatermark on a copy of the shown picture with cloned watermark options. It then
    ''' stamps the watermark onto the file on disk and saves it back in its own format through
    ''' SavePhoto.
    ''' </summary>
    Private Sub picWatermark_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWatermark.Click
        Try
            ' ValidFileSelected supplies the name, and both ValidateFile and the length test must
            ' pass before the wizard opens.
            Dim sFName As String = ValidFileSelected(True)
            If ValidateFile(sFName) Then
                If sFName.Length > 0 Then
                    Dim tPictureBox1 As PictureBox
                    tPictureBox1 = CType(sender, PictureBox)
                    tPictureBox1.Image = My.Resources.bntWatermark30
                    Dim tWmark As New fSingleWatermark
                    tWmark.lbDragBar.Text = "Single Photo Watermark Wizard"
                    tWmark.WatermarkOptions = CType(ConfigOptions.WatermarkOptions.Clone, clsWMarkOptions)
                    Dim oExInfo As EXIF_Helper.clsExtendedInfo
                    ' The clsExtendedInfo in picPhoto.Tag supplies the file path and the input for
                    ' MacroTranslation, so a missing Tag stops the action with an exception.
                    If Not IsNothing(picPhoto.Tag) Then
                        oExInfo = CType(picPhoto.Tag, clsExtendedInfo)
                    Else
                        Throw New ApplicationException("Extended Image Info Missing (2346)")
                    End If
                    ' The cloned options' CustomText is replaced by what
                    ' ConfigOptions.WatermarkOptions.MacroTranslation returns for this picture's
                    ' info.
                    tWmark.WatermarkOptions.CustomText = ConfigOptions.WatermarkOptions.MacroTranslation(oExInfo)
                    tWmark.oSourceExInfo = oExInfo

                    ' The preview layout depends on shape: the wide layout is used only when width
                    ' exceeds 1.1 times the height. A 4000 x 3000 picture gives 4000 > 3300 and
                    ' gets the 300 x 200 panel. A square 1000 x 1000 gives 1000 > 1100, which is
                    ' false, so it gets the tall 200 x 300 panel, as any portrait picture does.
                    If picPhoto.Image.Width > CInt(picPhoto.Image.Height * 1.1) Then
                        tWmark.panPhoto.Left = 452
                        tWmark.panPhoto.Top = 115
                        tWmark.panPhoto.Width = 300
                        tWmark.panPhoto.Height = 200
                        tWmark.picSave.Left = 679
                        tWmark.picSave.Top = 349
                        tWmark.picPhoto.Width = 288
                        tWmark.picPhoto.Height = 188
                    Else
                        tWmark.panPhoto.Left = 482
                        tWmark.panPhoto.Top = 83
                        tWmark.panPhoto.Width = 200
                        tWmark.panPhoto.Height = 300
                        tWmark.picPhoto.Width = 188
                        tWmark.picPhoto.Height = 288
                        tWmark.picSave.Left = 715
                        tWmark.picSave.Top = 313
                    End If
                    Me.Opacity = 0.25
                    ' The wizard gets a Clone of the viewer's image, so its preview is a separate
                    ' Image object from the one picPhoto holds.
                    tWmark.picPhoto.Image = CType(picPhoto.Image.Clone(), Drawing.Image)
                    If tWmark.ShowDialog() = DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        ' On OK the wizard's options replace ConfigOptions.WatermarkOptions before
                        ' stamping, so they are kept even if the stamp or the save then fails.
                        ConfigOptions.WatermarkOptions = tWmark.WatermarkOptions
                        ' StampWatermark works from the file at FullPath, not from the preview
                        ' image, and the returned image is written back over that same path.
                        Dim tImage As Drawing.Image = photoBranding.clsWMarkHelper.StampWatermark(oExInfo.FullPath, tWmark.WatermarkOptions)
                        SavePhoto(tImage, oExInfo.FullPath, oExInfo)
                    End If
                    Me.Cursor = Cursors.Default
                    Me.Opacity = 1
                End If
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "CREATE WATERMARK - ERROR")
            Me.Opacity = 1
        End Try
    End Sub
    ''' <summary>
    ''' Writes tImage over sNPath in the format detected from the source file, then reloads it. A
    ''' failed save clears the viewer, and every error goes to the caller.
    ''' </summary>
    Private Sub SavePhoto(ByVal tImage As Drawing.Image, ByVal sNPath As String, ByVal oExtInfo As EXIF_Helper.clsExtendedInfo)
        Try
            Dim NewIEXT As String = (System.IO.Path.GetExtension(sNPath)).ToLower
            ' The format comes from exifBasicInfo.GetImageType on the source file, and each branch
            ' saves with the matching helper; only JPEG passes along the picture's ImageQuality.
            Select Case exifBasicInfo.GetImageType(oExtInfo.FullPath)
                Case exifBasicInfo.exImageType.JPEG
                    Dim SaveRes As String = SaveAsJPEG(tImage, sNPath, True, oExtInfo.ImageQuality)
                    ' Each save helper returns a path, and success means it equals sNPath ignoring
                    ' case. Any other result clears the viewer and throws.
                    If SaveRes.ToLower = sNPath.ToLower Then
                        LoadPic(sNPath)
                    Else
                        ClearPhoto()
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
                Case exifBasicInfo.exImageType.BMP
                    Dim SaveRes As String = SaveAsBMP(tImage, sNPath, True)
                    If SaveRes.ToLower = sNPath.ToLower Then
                        LoadPic(sNPath)
                    Else
                        ClearPhoto()
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
                Case exifBasicInfo.exImageType.PNG
                    Dim SaveRes As String = SaveAsPNG(tImage, sNPath, True)
                    If SaveRes.ToLower = sNPath.ToLower Then
                        LoadPic(sNPath)
                    Else
                        ClearPhoto()
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
                Case exifBasicInfo.exImageType.TIFF
                    Dim SaveRes As String = SaveAsTIFF(tImage, sNPath, True)
                    If SaveRes.ToLower = sNPath.ToLower Then
                        LoadPic(sNPath)
                    Else
                        ClearPhoto()
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
                Case exifBasicInfo.exImageType.WMF
                    Dim SaveRes As String = SaveAsWMF(tImage, sNPath, True)
                    If SaveRes.ToLower = sNPath.ToLower Then
                        LoadPic(sNPath)
                    Else
                        ClearPhoto()
                        Throw New ApplicationException("Photo Helper Failed To Save Watermark Image (292)")
                    End If
                ' Other types only get a status-bar message: nothing is saved, nothing reloads and
                ' no exception reaches the caller.
                Case Else 'invalid extension
                    sbarExMsg.Text = "Operation not supported (3782)"
                    'This is not supposed to happen here as the file filter should prevent all other files from showing up in the files list but
                    'however...
            End Select
        Catch ex As Exception
            ' Errors go on to the click handler, which shows them in its error box and resets
            ' cursor and opacity.
            Throw ex
        End Try
    End Sub

#End Region

#End Region

End Class
