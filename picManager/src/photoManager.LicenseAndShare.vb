' Implements part of the main photo manager form: button hover and click imagery, the watermark
' text box and its context menu, date filter presets, license checking, and the process, share,
' tweet and EXIF removal commands. The process and share commands collect checked tree files via
' getCheckedNodes, copy ProcessingOptions into a child dialog, then hide this form until the
' dialog closes. The tweet and EXIF removal commands work on the single selected tree node, using
' temporary copies under the system temp folder. ActivateApp creates the registry root on first
' run and locks the UI; otherwise it calls ValidateLicense, which may call Register and then
' LicenseLock.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Imports Microsoft.Win32

Imports EXIF_Helper
Imports String_Functions
Imports helperClasses.commLib

Imports Twitterizer
Imports System.Collections.Generic
Imports Newtonsoft.Json

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    Private Sub picWMTextWizard_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picWMTextWizard.MouseEnter
        Try
            ' When the watermark uses a graphics file, the hover image is left as is, so the text
            ' wizard button does not look active.
            If (ProcessingOptions.WatermarkOptions.UseGraphicsFile = True) Then Return
            Dim pEnter As PictureBox = CType(sender, PictureBox)
            pEnter.Image = My.Resources.btnSettings19_MOver
        Catch ex As Exception
        End Try
        Return
    End Sub

    Private Sub picWMTextWizard_MouseLeave(sender As System.Object, e As System.EventArgs) Handles picWMTextWizard.MouseLeave
        Try
            ' Mirrors the check in MouseEnter so the two handlers swap images under the same
            ' condition.
            If (ProcessingOptions.WatermarkOptions.UseGraphicsFile = True) Then Return
            Dim pLeave As PictureBox = CType(sender, PictureBox)
            pLeave.Image = My.Resources.btnSettings19
        Catch ex As Exception
        End Try
        Return
    End Sub

    Private Sub picHelpWMark_Click(sender As System.Object, e As System.EventArgs) Handles picHelpWMark.Click
        Try
            ' Resets the button to its normal image first, because the modal dialog takes focus
            ' and MouseLeave may not fire before it opens.
            Dim pHelpClick As PictureBox = CType(sender, PictureBox) : pHelpClick.Image = My.Resources.btnHelp19
            Dim fMsg As New fCustomMsg
            fMsg.lbDragBar.Text = "WATERMARK TEXT HELP"
            fMsg.lbMsg01.Text = "Photo Manager provides extensive options for setting up a watermark text defaults. You can use a constant string or a dynamic 'Macrow' that uses some of EXIF metadata values embedded in the photo file. For more help with macros use the 'Watermark Text Wizard'."
            fMsg.lbMsg02.Text = ""
            ' The dialog is used with one message label only; the second label and its OK button
            ' are hidden, so the dialog is closed by its own other means.
            fMsg.lbMsg02.Visible = False
            fMsg.picOK.Visible = False
            fMsg.ShowDialog()
            fMsg.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picDelete_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDelete.MouseDown
        Try
            Dim pDel As PictureBox = CType(sender, PictureBox)
            ' The trash button uses three images, pressed, hover and normal, set by MouseDown,
            ' MouseEnter and MouseLeave.
            pDel.Image = My.Resources.btnTrash30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picDelete_MouseEnter(sender As Object, e As EventArgs) Handles picDelete.MouseEnter
        Try
            Dim pDel As PictureBox = CType(sender, PictureBox)
            pDel.Image = My.Resources.btnTrash30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picDelete_MouseLeave(sender As Object, e As EventArgs) Handles picDelete.MouseLeave
        Try
            Dim pDel As PictureBox = CType(sender, PictureBox)
            pDel.Image = My.Resources.btnTrash30
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub picProcessChecked_Click(sender As Object, e As EventArgs) Handles picProcessChecked.Click
        Try
            Dim pCmd As PictureBox = CType(sender, PictureBox) : pCmd.Image = My.Resources.processButton
            ' fReview gets its own list of deletions, a clone of the options and a queue of files,
            ' so changes it makes to options do not flow back into this form's ProcessingOptions.
            Dim fReview As New fReview
            fReview.cDeletes = New List(Of String)
            Dim sExt As String = ""
            ' Duplicate keys are skipped, so each deleted photo appears in cDeletes once.
            For Each k As String In DeletedPhotos.Keys
                If Not fReview.cDeletes.Contains(k) Then fReview.cDeletes.Add(k)
            Next

            fReview.oProcOptions = ProcessingOptions.Clone
            ' Processing is in place when the target and source folders resolve to the same full
            ' path, compared case-insensitively by lowering both.
            fReview.oProcOptions.ProcessInPlace = (Path.GetFullPath(fReview.oProcOptions.TargetFolder).ToLower = Path.GetFullPath(txSourcePath.Text).ToLower)
            fReview.cFiles = New Queue(Of clsProcessFile)
            Dim sChecked As List(Of String) = getCheckedNodes()
            ' An empty selection throws, and the catch below shows the message in the status bar
            ' instead of opening the review dialog.
            If sChecked.Count = 0 Then Throw New ArgumentException("Invalid Selection (6412)")
            For Each s As String In sChecked
                sExt = Path.GetExtension(s)
                ' GetBasicInfo reads each checked file once; its result supplies both the filter
                ' date and the clsProcessFile queued for review.
                Dim oInfo As exifBasicInfo = GetBasicInfo(s, False)
                Dim dWork As DateTime
                If ProcessingOptions.FilterFilesByDate Then
                    ' The taken date is used only when the file has EXIF support and the options
                    ' ask for it; otherwise the file system date is used.
                    If oInfo.SupportType <> EXIF_Helper.clsExifTools.EXIFSupport.NotSupported AndAlso ProcessingOptions.UseDateType = UseType.DateTaken Then
                        dWork = oInfo.PhotoDate
                    Else
                        dWork = oInfo.FileDate
                    End If
                    ' The range is widened by a day on each side, so times within the start and
                    ' end days pass: with start 10 June 09:00 and end 12 June 09:00, a file dated
                    ' 9 June 10:00 passes the first test (after 9 June 09:00) and one dated 13
                    ' June 08:00 passes the second.
                    If dWork > ProcessingOptions.FilterStartDate.AddDays(-1) Then
                        If dWork <= ProcessingOptions.FilterEndDate.AddDays(+1) Then fReview.cFiles.Enqueue(New clsProcessFile(oInfo))
                    End If
                Else
                    fReview.cFiles.Enqueue(New clsProcessFile(oInfo))
                End If
            Next
            ' The form is hidden while the modal review runs and shown again afterwards; the catch
            ' also calls Show so an error never leaves it hidden.
            Me.Hide()
            fReview.ShowDialog()
            fReview.Dispose()
            Me.Show()
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
            Me.Show()
        End Try
    End Sub
    Private Sub picProcessChecked_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProcessChecked.MouseDown
        Try : Dim pPC As PictureBox = CType(sender, PictureBox) : pPC.Image = My.Resources.processButton_MClick : Catch ex As Exception : End Try
    End Sub
    Private Sub picProcessChecked_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picProcessChecked.MouseEnter
        Try : Dim pPC As PictureBox = CType(sender, PictureBox) : pPC.Image = My.Resources.processButton_MOver : Catch ex As Exception : End Try
    End Sub
    Private Sub picProcessChecked_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picProcessChecked.MouseLeave
        Try : Dim pPC As PictureBox = CType(sender, PictureBox) : pPC.Image = My.Resources.processButton : Catch ex As Exception : End Try
    End Sub
    Private Sub lbCheckedCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCheckedCount.Click
    End Sub
    Private Sub txWMText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txWMText.TextChanged
        Try
            ' Each edit goes straight into the watermark options, and the tooltip shows the raw
            ' text followed by the macro preview from SamplePreview.
            ProcessingOptions.WatermarkOptions.CustomText = txWMText.Text
            ttipPhManager.SetToolTip(txWMText, "Watrmark Text" & ControlChars.CrLf + ControlChars.CrLf & txWMText.Text & ControlChars.CrLf + ControlChars.CrLf & _
                                            "*** SAMPLE TEXT ***" & ControlChars.CrLf & clsWMarkOptions.SamplePreview(txWMText.Text))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dtpickStartDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpickStartDate.ValueChanged
    End Sub
    Private Sub mnuToday_Click(sender As Object, e As EventArgs) Handles mnuToday.Click
        Try
            ' Today's preset sets both ends to now; the filter's one-day slack in
            ' picProcessChecked_Click is what lets earlier photos from today pass.
            ProcessingOptions.FilterStartDate = Now : ProcessingOptions.FilterEndDate = Now
            ' SynchProcOptions pushes the changed options back into the form controls, and
            ' UpdateCheckedCount then recounts under the new date range.
            SynchProcOptions()
            UpdateCheckedCount()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnuThisWeek_Click(sender As Object, e As EventArgs) Handles mnuThisWeek.Click
        Try
            ' The week preset spans the seven days before now up to now.
            ProcessingOptions.FilterStartDate = Now.AddDays(-7) : ProcessingOptions.FilterEndDate = Now
            SynchProcOptions()
            UpdateCheckedCount()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnuThisMonth_Click(sender As Object, e As EventArgs) Handles mnuThisMonth.Click
        Try
            ' AddMonths keeps the day of month, clamping to the last day when the earlier month is
            ' shorter.
            ProcessingOptions.FilterStartDate = Now.AddMonths(-1) : ProcessingOptions.FilterEndDate = Now
            SynchProcOptions()
            UpdateCheckedCount()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmnuCText_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmnuCText.Opening
        Try
            Dim cmnuStrip As ContextMenuStrip = CType(sender, ContextMenuStrip)
            ' The same context menu can open over several controls; the copy and paste entries are
            ' shown only when it opens over the watermark text box.
            Select Case cmnuStrip.SourceControl.Name
                Case txWMText.Name
                    cmnuCTextSeparator01.Visible = True
                    cmnuCopy.Visible = True : cmnuCopy.Enabled = txWMText.SelectedText.Length > 0
                    cmnuCopyAll.Enabled = txWMText.Text.Length > 0
                    cmnuPaste.Visible = True
                    Dim iData As IDataObject = Clipboard.GetDataObject()
                    ' Paste is enabled only when the clipboard holds text of nonzero length;
                    ' non-text clipboard data disables it.
                    If iData.GetDataPresent(DataFormats.Text) Then
                        cmnuPaste.Enabled = iData.GetData(DataFormats.Text).ToString().Length > 0
                    Else
                        cmnuPaste.Enabled = False
                    End If
                Case Else
                    cmnuCTextSeparator01.Visible = False
                    cmnuCopy.Visible = False
                    cmnuPaste.Visible = False
            End Select
        Catch ex2 As Exception
        End Try
    End Sub
    Private Sub mnuCopyrightMark_Click(sender As Object, e As EventArgs) Handles mnuCopyrightMark.Click
        Try
            Dim mnuTempStrp As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            ' The menu item's owner is the context menu, whose SourceControl tells which text box
            ' to edit.
            Dim cmnuStrip As ContextMenuStrip = CType(mnuTempStrp.Owner, ContextMenuStrip)
            Select Case cmnuStrip.SourceControl.Name
                Case txWMText.Name
                    Dim iNewLoc As Integer = txWMText.SelectionStart + (Chr(169) & " ").Length
                    txWMText.Text = txWMText.Text.Insert(txWMText.SelectionStart, Chr(169) & " ") : txWMText.SelectionStart = iNewLoc
            End Select
        Catch ex2 As Exception
        End Try
    End Sub
    Private Sub mnuCRightNotice_Click(sender As Object, e As EventArgs) Handles mnuCRightNotice.Click
        Try
            Dim mnuTempStrp As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cmnuStrip As ContextMenuStrip = CType(mnuTempStrp.Owner, ContextMenuStrip)
            Select Case cmnuStrip.SourceControl.Name
                Case txWMText.Name
                    Dim iNewLoc As Integer = txWMText.SelectionStart + (Chr(169) & " " & Now.Year.ToString("0000") & " [^A]").Length
                    txWMText.Text = txWMText.Text.Insert(txWMText.SelectionStart, Chr(169) & " " & Now.Year.ToString("0000") & " [^A]") : txWMText.SelectionStart = iNewLoc
            End Select
        Catch ex2 As Exception
        End Try
    End Sub
    Private Sub cmnuCopy_Click(sender As Object, e As EventArgs) Handles cmnuCopy.Click
        Try
            Dim mnuTempStrp As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cmnuStrip As ContextMenuStrip = CType(mnuTempStrp.Owner, ContextMenuStrip)
            Select Case cmnuStrip.SourceControl.Name
                Case txWMText.Name
                    ' Clipboard.SetText throws on an empty string; the menu item is disabled in
                    ' that case by the Opening handler, and any exception is swallowed.
                    Clipboard.SetText(txWMText.SelectedText)
            End Select
        Catch ex2 As Exception
        End Try
    End Sub
    Private Sub cmnuCopyAll_Click(sender As Object, e As EventArgs) Handles cmnuCopyAll.Click
        Try
            Dim mnuTempStrp As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cmnuStrip As ContextMenuStrip = CType(mnuTempStrp.Owner, ContextMenuStrip)
            Select Case cmnuStrip.SourceControl.Name
                Case txWMText.Name
                    Clipboard.SetText(txWMText.Text)
            End Select
        Catch ex2 As Exception
        End Try
    End Sub
    Private Sub cmnuPaste_Click(sender As Object, e As EventArgs) Handles cmnuPaste.Click
        Try
            Dim mnuTempStrp As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim cmnuStrip As ContextMenuStrip = CType(mnuTempStrp.Owner, ContextMenuStrip)
            Select Case cmnuStrip.SourceControl.Name
                Case txWMText.Name
                    Dim sPaste As String = ""
                    Dim iData As IDataObject = Clipboard.GetDataObject()
                    If iData.GetDataPresent(DataFormats.Text) Then
                        sPaste = iData.GetData(DataFormats.Text).ToString()
                        ' The caret is placed after the pasted text by adding its length to the
                        ' insertion point, computed before Text is reassigned.
                        Dim iNewLoc As Integer = txWMText.SelectionStart + sPaste.Length
                        txWMText.Text = txWMText.Text.Insert(txWMText.SelectionStart, sPaste) : txWMText.SelectionStart = iNewLoc
                    End If
            End Select
        Catch ex2 As Exception
        End Try
    End Sub
    Private Sub picWMUseGlow_Click(sender As Object, e As EventArgs) Handles picWMUseGlow.Click, lbWMUseGlow.Click
        Try
            ' The picture and its label share this handler, so clicking either flips the glow flag
            ' once and refreshes the controls.
            ProcessingOptions.WatermarkOptions.UseGlow = Not (ProcessingOptions.WatermarkOptions.UseGlow)
            SynchProcOptions()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ActivateApp()
        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            ' The level starts at zero so that any early exit leaves the application at the
            ' unlicensed level.
            iLicLevel = 0

            Dim bSkip01 As Boolean = False

            ' The registry view follows the operating system bitness, so the root key is looked up
            ' in the same hive view that licensing uses.
            Dim bReg64 As Boolean = Environment.Is64BitOperatingSystem
            If Not helperClasses.commLib.RegKeyExists(helperClasses.commLib.HKEY.HKEY_LOCAL_MACHINE, sRegKeyRoot, bReg64) Then
                If Not helperClasses.commLib.RegKeyCreate(helperClasses.commLib.HKEY.HKEY_LOCAL_MACHINE, sRegKeyRoot, bReg64) Then
                    sbarExMsg.Text = "Root Key creation failure (253)"
                End If
                ' A missing root key is treated as a first run: the UI is locked without
                ' validating, whether or not creating the key worked.
                bSkip01 = True
            End If

            If bSkip01 Then
                LicenseLock(True)
            Else
                ValidateLicense()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Opacity is restored so an error during a fade does not leave the form invisible
            ' behind the message box.
            Opacity = 1
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ValidateLicense()
        Try
            ' The license object is built from the registry root and the app data folder; its
            ' LicenseType sets iLicLevel.
            oLicense = New velbeVel.clsVelbeVel(sRegKeyRoot, sAppDataPath, "", "")
            iLicLevel = oLicense.LicenseType
            Dim bShowMsg01 As Boolean = False
            Select Case iLicLevel
                Case velbeVel.clsVelbeVel.eLicType.Evaluation
                    ' An evaluation counts as valid only while more than 20 days are left, and the
                    ' message shows DaysLeft minus 20; with 23 days left the user is told 3 days
                    ' remain and warned, since 23 is below 25.
                    If oLicense.DaysLeft > 20 Then
                        picBuy.Visible = True
                        picRegister.Image = My.Resources.LockRound50
                        If oLicense.DaysLeft < 25 Then
                            Dim fMsg As New fCustomMsg
                            fMsg.lbMsg01.Text = "TEMPORARY LICENSE EXPIRES SOON" & ControlChars.CrLf & ControlChars.CrLf & "Your application is currently using a FREE TRIAL license. This license will expire in " & (oLicense.DaysLeft - 20).ToString & " days. To keep you application running please purchase an activation license and send a registration request to receive your activation key."
                            bShowMsg01 = True

                            ' On OK the user registers, and the license and level are read again
                            ' so the final check below sees the new state.
                            If fMsg.ShowDialog() = DialogResult.OK Then
                                Register()
                                oLicense = New velbeVel.clsVelbeVel(sRegKeyRoot, sAppDataPath, "", "")
                                iLicLevel = oLicense.LicenseType
                                FadeIn(1.0)
                            End If
                            FadeIn(1.0)
                            fMsg.Dispose()
                        End If
                    Else
                        iLicLevel = 0
                    End If
                Case velbeVel.clsVelbeVel.eLicType.TimeLimited
                    ' A time-limited license drops to level zero once no days remain, which
                    ' triggers the lock below.
                    If oLicense.DaysLeft <= 0 Then iLicLevel = 0
                Case velbeVel.clsVelbeVel.eLicType.Unrestricted
                    picBuy.Visible = False
                    picRegister.Image = My.Resources.UnlockRound50
                    LicenseLock(False)
                ' Any other license type, including the locked state, falls through to level zero.
                Case Else    ' This condition includes Locked state
                    iLicLevel = 0
            End Select
            ' Level zero from any branch shows the unregistered message, shows the buy button and
            ' locks the source controls.
            If iLicLevel = 0 Then
                Dim fMsg As New fCustomMsg
                fMsg.lbMsg01.Text = "INVALID LICENSE REGISTRATION" & ControlChars.CrLf & ControlChars.CrLf & "Your application is not registered. To activate your copy please purchase an activation license and send a registration request to receive your activation key."
                fMsg.ShowDialog()
                fMsg.Dispose()
                picRegister.Image = My.Resources.LockRound50
                picBuy.Visible = True
                LicenseLock(True)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LicenseLock(ByVal bLock As Boolean)
        Try
            ' Locking disables only the source folder picker, the refresh button and the source
            ' path box, which stops new folders from being loaded.
            picSourceSelect.Enabled = Not (bLock)
            picRefreshSearch.Enabled = Not (bLock)
            txSourcePath.Enabled = Not (bLock)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Register()
        Try
            ' The form fades out while the registration dialog runs and fades back in afterwards.
            FadeOut(0.5)
            Dim lic As New velbeVel.License
            lic.Register(sAppDataPath, sRegKeyRoot, Application.ProductName, sAppCode, False, 0.0004F, 0)
            ' The license object is rebuilt after registering so the caller reads whatever state
            ' the registration stored.
            oLicense = New velbeVel.clsVelbeVel(sRegKeyRoot, sAppDataPath, "", "")
            FadeIn(1.0)
        Catch ex As Exception
            ' Errors are passed up; in ValidateLicense they land in its empty catch, leaving the
            ' current level in place.
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves the share, tweet and EXIF removal buttons and branches on the clicked
    ''' control's name.
    ''' </summary>
    Private Sub picShare_Click(sender As Object, e As EventArgs) Handles picTweet.Click, picExifScrub.Click, picShare.Click
        Dim pCmd As PictureBox = CType(sender, PictureBox)
        Try
            Select Case pCmd.Name
                Case picShare.Name
                    pCmd.Image = My.Resources.btnShare30_MOver
                    Dim sChecked As List(Of String) = getCheckedNodes()
                    ' Sharing needs at least one checked file; the outer catch turns this
                    ' exception into a status bar message and restores the button image.
                    If sChecked.Count = 0 Then Throw New ArgumentException("Invalid Selection (7238)")
                    Dim fShareSetup As New fUploadSetPrep
                    Dim sExt As String = ""
                    fShareSetup.oSharProcOptions = ProcessingOptions.Clone()
                    ' Sharing always writes output elsewhere, never over the source files,
                    ' whatever the current processing options say.
                    fShareSetup.oSharProcOptions.ProcessInPlace = False

                    Me.Hide()
                    pCmd.Image = My.Resources.btnShare30
                    fShareSetup.ShowDialog() : fShareSetup.Dispose()
                    Me.Show()
                Case picTweet.Name
                    Try
                        pCmd.Image = My.Resources.btnTweet30_MOver
                        ' Tweeting works only on a selected tree node whose tag marks it as a
                        ' file; folder nodes do nothing.
                        If IsNothing(trvSourceFiles.SelectedNode) = False AndAlso CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                            Dim sExt As String = ""
                            Dim sTwtTemp As String = ""

                            sExt = Path.GetExtension(trvSourceFiles.SelectedNode.Name)
                            ' A temp name with the same extension is chosen, and doubled
                            ' backslashes in the returned path are collapsed.
                            sTwtTemp = NextFileName(Path.GetTempPath, "~twtTemp", sExt, 0).Replace("\\", "\")

                            ' The source file is copied so any conversion and the tweet dialog
                            ' work on a temporary file, leaving the original untouched.
                            File.Copy(trvSourceFiles.SelectedNode.Name, sTwtTemp)
                            If File.Exists(sTwtTemp) Then
                                Dim iType As exifBasicInfo.exImageType = exifBasicInfo.GetImageType(trvSourceFiles.SelectedNode.Name)
                                ' JPEG and unknown types are sent as copied; TIFF, PNG and BMP are
                                ' converted to a new temporary JPEG; every other type is refused.
                                Select Case iType
                                    Case exifBasicInfo.exImageType.Unknown
                                    Case exifBasicInfo.exImageType.JPEG
                                    Case exifBasicInfo.exImageType.TIFF, exifBasicInfo.exImageType.PNG, exifBasicInfo.exImageType.BMP
                                        Dim sExisting As String = sTwtTemp
                                        Dim sNew As String = NextFileName(Path.GetTempPath, "~twtTemp", ".jpg", 0).Replace("\\", "\")
                                        ' SaveAsJPEG is passed 95 and returns the output path on
                                        ' success, so any other return value is treated as a
                                        ' failed conversion.
                                        Dim sReturn As String = SaveAsJPEG(sExisting, sNew, 95)
                                        If sReturn <> sNew Then Throw New ApplicationException("Image Conversion Failed (7360)")
                                        sTwtTemp = sNew
                                        ' The unconverted copy is removed, but failing to delete
                                        ' it does not stop the tweet.
                                        Try : File.Delete(sExisting) : Catch pex As Exception : End Try
                                    Case Else
                                        Throw New ArgumentException("This file type is not supported as a tweet attachment (7582)")
                                End Select

                                Dim fTweet As New fTweet
                                fTweet.oWMOptions = CType(ProcessingOptions.WatermarkOptions.Clone, clsWMarkOptions)
                                ' Twitter objects are set up lazily, only when no authorized users
                                ' are loaded yet.
                                If IsNothing(AuthorizedUsers) OrElse AuthorizedUsers.Count = 0 Then
                                    InitializeTwitterObjects()
                                End If
                                fTweet.sTwtTemp = sTwtTemp
                                ' The extended EXIF info is read from the temporary file, which
                                ' after conversion is the JPEG that will be attached.
                                fTweet.oExifExtended = New clsExtendedInfo(sTwtTemp, True, cJQualityTable)
                                Me.Hide()
                                fTweet.ShowDialog()
                                fTweet.Dispose()
                                Me.Show()

                                ' The last used account is saved after the tweet dialog closes,
                                ' whether or not a tweet was sent.
                                SaveLastUser()
                            End If
                        End If
                    Catch ex As Exception
                        ' Errors here are caught locally and never reach the outer catch, so the
                        ' button image and status bar are handled here.
                        pCmd.Image = My.Resources.btnTweet30
                        sbarExMsg.Text = ex.Message
                        Me.Show()
                    End Try
                Case picExifScrub.Name
                    picExifScrub.Image = My.Resources.btnClearEXIF30_MOver : sbarExMsg.Text = ""
                    Try
                        If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso CType(trvSourceFiles.SelectedNode.Tag, clsTrvTag).NodeType = clsTrvTag.TYPE_FILE Then
                            ' A selected file that no longer exists on disk is reported and the
                            ' handler returns without scrubbing.
                            If Not File.Exists(trvSourceFiles.SelectedNode.Name) Then sbarExMsg.Text = "Invalid File Selected (7534)." : Return
                            Dim sFName As String = trvSourceFiles.SelectedNode.Name
                            ' The scrubbed image is written to a temp file first, so the original
                            ' is replaced only after a successful scrub.
                            Dim sNewName As String = NextFileName(Path.GetTempPath, "~PHM", Path.GetExtension(sFName), 0)
                            Dim iFileType As exifBasicInfo.eSupportType = exifBasicInfo.GetImageType(sFName)
                            ' ScrubEXIF returns the output path on success; a different return
                            ' value or a missing output file reports failure and leaves the
                            ' original as it was.
                            If EXIF_Scrubber.ScrubEXIF(sFName, sNewName, iFileType) = sNewName Then
                                If File.Exists(sNewName) Then
                                    ' The original is deleted and the scrubbed copy put in its
                                    ' place, then the temp copy is removed on a best-effort basis.
                                    File.Delete(sFName) : File.Copy(sNewName, sFName)
                                    Try : File.Delete(sNewName) : Catch dex As Exception : End Try
                                    ' ShowPhoto reloads the display so the preview reflects the
                                    ' scrubbed file.
                                    sbarExMsg.Text = "EXIF Information for: " & sFName & " Had Been Removed." : ShowPhoto()
                                Else
                                    sbarExMsg.Text = "EXIF Removal Failed (7531)."
                                End If
                            Else
                                sbarExMsg.Text = "EXIF Removal Failed (7531)."
                            End If
                        Else
                            sbarExMsg.Text = "Invalid File Selected (7534)." : Return
                        End If
                    Catch ex As Exception
                        sbarExMsg.Text = ex.Message
                    End Try
            End Select
        Catch ex As Exception
            ' Only the share and tweet images are restored here; EXIF removal handles its own
            ' errors, so it does not reach this catch.
            Select Case pCmd.Name
                Case picShare.Name : pCmd.Image = My.Resources.btnShare30
                Case picTweet.Name : pCmd.Image = My.Resources.btnTweet30
            End Select
            sbarExMsg.Text = ex.Message
            ' Show is called because the share branch may have hidden the form before failing.
            Me.Show()
        End Try
    End Sub
    Private Sub picShare_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picShare.MouseDown, picTweet.MouseDown, picExifScrub.MouseDown
        Try
            Dim pCmd As PictureBox = CType(sender, PictureBox)
            Select Case pCmd.Name
                ' Each of the three buttons gets its own pressed image; the click handler then
                ' sets the hover or normal image.
                Case picShare.Name : pCmd.Image = My.Resources.btnShare30_MClick
                Case picTweet.Name : pCmd.Image = My.Resources.btnTweet30_MClick
                Case picExifScrub.Name : pCmd.Image = My.Resources.btnClearEXIF30_MClick
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
