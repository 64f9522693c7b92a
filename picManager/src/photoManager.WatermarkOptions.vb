' Event handlers and helpers for the photoManager form that edit the shared ProcessingOptions
' object: watermark graphic, colours, size, opacity, GPS removal and the text wizard. After each
' change the handlers call SynchProcOptions to bring the controls in line with the options. The
' picture and label of each button share handlers, so the two act as one control. Deleting a photo
' runs picDelete_Click, then DeletePhoto, which calls ValidateFile. The file is renamed to a
' hidden ".del" name, recorded in DeletedPhotos, and removed from the source tree and the grid
' list. AdjustFonts shrinks control fonts on high-DPI or small screens before a form is shown.
Imports helperClasses

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    'SUPPLEMENTAL APPLICATION DECLARATIONS 


#Region "Synch Operations"

#Region "Automatic GPS Location Detect"
    ''' <summary>
    ''' Hovering over the location label or the processing panel refreshes the watermark location,
    ''' so it is re-synced whenever the user points at it; any error is swallowed.
    ''' </summary>
    Private Sub lbLocation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbLocation.MouseEnter
        Try
            SynchWMLocation()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub panProcPanel03_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panProcPanel03.MouseEnter
        Try
            SynchWMLocation()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Graphic Watermark Options"
    ''' <summary>
    ''' When the path box's region changes while graphic mode is on, the file picker reopens so a
    ''' graphic can be chosen again.
    ''' </summary>
    Private Sub txWMGraphicPath_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txWMGraphicPath.RegionChanged
        Try
            If ProcessingOptions.WatermarkOptions.UseGraphicsFile Then GetGraphicFile()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks for an image file and stores its path only once the file has opened and decoded as an
    ''' image. If the user cancels or the load fails, GraphicsFilePath keeps its old value. Callers
    ''' can therefore test the path after calling this to see whether a usable file was chosen.
    ''' </summary>
    Private Sub GetGraphicFile()
        Try
            Dim myDialog As New OpenFileDialog

            myDialog.Title = "Locate File To Be Used as Watermark"
            myDialog.Filter = "Graphic Files |*.jpg;*.jpeg;*.png;*.gif;*.bmp;*.tif;*.tiff;*.ico;*.wmf;*.emf|All Files (*.*)|*.*"

            ' The file is opened read-only and decoded with validation off, only to prove it can
            ' be loaded as an image. The decoded image is thrown away at once so the file is not
            ' held open.
            If myDialog.ShowDialog() = DialogResult.OK Then
                Try
                    Using stmTest As IO.FileStream = IO.File.Open(myDialog.FileName, IO.FileMode.Open, IO.FileAccess.Read)

                    Dim bxTest As System.Drawing.Image = System.Drawing.Image.FromStream(stmTest, False, False)

                    bxTest.Dispose()
                    stmTest.Close()
                    stmTest.Dispose()
                    End Using

                    ' This is reached only if the decode above succeeded; any exception jumps to
                    ' the message box instead.
                    ProcessingOptions.WatermarkOptions.GraphicsFilePath = myDialog.FileName

                    SynchProcOptions()
                Catch exFile As Exception
                    MsgBox("File Load Failure." & vbCrLf & vbCrLf & "The Selected File Could Not Be Loaded", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "GET GRAPHIC FILE EXCEPTION")
                End Try
            End If

            myDialog.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txWMGraphicPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txWMGraphicPath.TextChanged
    End Sub

    Private Sub picWMGetGraphic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMGetGraphic.Click
        'SELECT WATERMARK GRAPHIC
        Try
            ' Swaps in the button's image before the dialog opens, which resets any pressed-state
            ' image.
            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnGetFiles30

            GetGraphicFile()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles graphic-watermark mode. Turning it on with a missing or vanished path opens the
    ''' picker. If there is still no existing file afterwards, the flag is switched back off, so
    ''' UseGraphicsFile is never left on without a real file.
    ''' </summary>
    Private Sub picWMUseGraphic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbWMUseGraphic.Click, picWMUseGraphic.Click
        'USE GRAPHIC FILE AS WATERMARK
        Try
            If Not ProcessingOptions.WatermarkOptions.UseGraphicsFile Then
                'INDICATE GRAPHIC WILL BE USED
                ProcessingOptions.WatermarkOptions.UseGraphicsFile = True

                If String.IsNullOrEmpty(ProcessingOptions.WatermarkOptions.GraphicsFilePath) OrElse (Not IO.File.Exists(ProcessingOptions.WatermarkOptions.GraphicsFilePath)) Then
                    ' GetGraphicFile calls SynchProcOptions itself on success, so this branch only
                    ' needs its own sync when the choice failed.
                    GetGraphicFile()
                    If String.IsNullOrEmpty(ProcessingOptions.WatermarkOptions.GraphicsFilePath) OrElse (Not IO.File.Exists(ProcessingOptions.WatermarkOptions.GraphicsFilePath)) Then
                        ProcessingOptions.WatermarkOptions.UseGraphicsFile = False
                        SynchProcOptions()
                    End If
                Else
                    SynchProcOptions()
                End If
            Else
                'INDICATE GRAPHIC WILL NOT BE USED
                ProcessingOptions.WatermarkOptions.UseGraphicsFile = False

                SynchProcOptions()
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Text Watermark Options"

    ''' <summary>
    ''' Clears the label's border, then lets the user pick a text colour. Cancelling the dialog
    ''' leaves FontColor and the display unchanged.
    ''' </summary>
    Private Sub lbFontColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbFontColor.Click
        Try
            lbFontColor.BorderStyle = BorderStyle.None

            Dim fColorDialog As New ColorDialog
            If fColorDialog.ShowDialog() = DialogResult.OK Then
                ProcessingOptions.WatermarkOptions.FontColor = fColorDialog.Color

                SynchProcOptions()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the glow colour; only OK writes GlowColor and resyncs.
    ''' </summary>
    Private Sub lbGlowColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbGlowColor.Click
        Try
            lbGlowColor.BorderStyle = BorderStyle.None

            Dim fColorDialog As New ColorDialog
            If fColorDialog.ShowDialog() = DialogResult.OK Then
                ProcessingOptions.WatermarkOptions.GlowColor = fColorDialog.Color

                SynchProcOptions()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The four size handlers store fixed codes: Max is 1, Large is 0, Medium is 2, Small is 3.
    ''' Each one resyncs only when the code actually changes, so clicking the size already chosen
    ''' does nothing.
    ''' </summary>
    Private Sub picWMMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMMax.Click, lbWMMax.Click
        Try
            If ProcessingOptions.WatermarkOptions.WatermarkSize <> 1 Then
                ProcessingOptions.WatermarkOptions.WatermarkSize = 1
                SynchProcOptions()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMLarge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMLarge.Click, lbWMLarge.Click
        Try
            If ProcessingOptions.WatermarkOptions.WatermarkSize <> 0 Then
                ProcessingOptions.WatermarkOptions.WatermarkSize = 0
                SynchProcOptions()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMMedium_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbWMMedium.Click, picWMMedium.Click
        Try
            If ProcessingOptions.WatermarkOptions.WatermarkSize <> 2 Then
                ProcessingOptions.WatermarkOptions.WatermarkSize = 2
                SynchProcOptions()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWMSmall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbWMSmall.Click, picWMSmall.Click
        Try
            If ProcessingOptions.WatermarkOptions.WatermarkSize <> 3 Then
                ProcessingOptions.WatermarkOptions.WatermarkSize = 3
                SynchProcOptions()
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "EXIF Operations"
    ''' <summary>
    ''' Shows the author help text in the custom message form with the second message line and OK
    ''' picture hidden, leaving only the text and the form's own means of closing.
    ''' </summary>
    Private Sub picHelpAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpAuthor.Click
        Try
            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnHelp19

            Dim fHelp As New fCustomMsg
            fHelp.lbMsg01.Text = "Enter a photographer's name that you want to store in the photo metadata. To overwrite the current value check the 'Overwrite Current With:' check box. To leave the name blank clear the text and to remove current values make sure that the 'Overwrite Current' check box is checked."
            fHelp.lbMsg02.Visible = False
            fHelp.picOK.Visible = False
            fHelp.ShowDialog()
            fHelp.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each click on the picture or label flips RemoveGPSData, so two clicks restore the original
    ''' setting.
    ''' </summary>
    Private Sub picRemoveGPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRemoveGPS.Click, lbRemoveGPS.Click
        Try
            ProcessingOptions.EXIFOptions.RemoveGPSData = Not ProcessingOptions.EXIFOptions.RemoveGPSData

            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Watermark Opacity"
    ''' <summary>
    ''' Resyncs when the mouse is released, after the Scroll handler has already stored the final
    ''' value.
    ''' </summary>
    Private Sub trackOpacity_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackOpacity.MouseUp
        Try
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub trackOpacity_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackOpacity.Scroll
        Try
            ' The track bar value is treated as a percentage; for example, a value of 70 gives an
            ' Opacity of 0.7.
            ProcessingOptions.WatermarkOptions.Opacity = CSng(trackOpacity.Value / 100)
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub
#End Region
#End Region

#Region "Show Preview (Image)"
    Private Sub picShowPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowPreview.Click
        Try
            Dim exifSource As New EXIF_Helper.clsExtendedInfo(trvSourceFiles.SelectedNode.Name, True, cJQualityTable)

            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnRefresh30Blue_MOver

            Dim myProcessor As New clsProcessor
            myProcessor.ProcessingOptions = DefaultOptions.Clone

            Dim sFilePath As String = trvSourceFiles.SelectedNode.Name
            Dim procFile As New clsProcessFile(New EXIF_Helper.exifBasicInfo(sFilePath, True))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The preview picture shows three images: normal, hover (MOver) and pressed (MClick).
    ''' </summary>
    Private Sub picShowPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picShowPreview.MouseDown
        Try
            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnRefresh30Blue_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picShowPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowPreview.MouseEnter
        Try
            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnRefresh30Blue_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picShowPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowPreview.MouseLeave
        Try
            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnRefresh30Blue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The label handlers set the preview picture's image, not their own, so hovering over or
    ''' pressing the label looks the same as using the picture.
    ''' </summary>
    Private Sub lbShowPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbShowPreview.MouseDown
        Try
            picShowPreview.Image = My.Resources.btnRefresh30Blue_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbShowPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbShowPreview.MouseEnter
        Try
            picShowPreview.Image = My.Resources.btnRefresh30Blue_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbShowPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbShowPreview.MouseLeave
        Try
            picShowPreview.Image = My.Resources.btnRefresh30Blue
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbShowPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbShowPreview.Click
        Try
            picShowPreview.Image = My.Resources.btnRefresh30Blue_MOver
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Delete Selected File (Mark as Hidden)"

    ''' <summary>
    ''' Tree node Names hold full file paths. The trash image is shown enabled and the delete runs
    ''' only when a node is selected and its path still exists on disk; otherwise the disabled image
    ''' is shown.
    ''' </summary>
    Private Sub picDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDelete.Click
        Try
            Dim picX As PictureBox = DirectCast(sender, PictureBox)

            If Not IsNothing(trvSourceFiles.SelectedNode) AndAlso IO.File.Exists(trvSourceFiles.SelectedNode.Name) Then
                picX.Image = My.Resources.btnTrash30
                DeletePhoto()
            Else
                picX.Image = My.Resources.btnTrash30_Disabled
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Soft-deletes the selected file by renaming it to a hidden ".del" file in the same folder and
    ''' recording how to restore it. It works on trvSourceFiles.SelectedNode, so a node must be
    ''' selected. Any failure, including validation exceptions, ends in an error message box and
    ''' leaves the tree unchanged.
    ''' </summary>
    Friend Sub DeletePhoto()
        Try
            Dim fInfo As New IO.FileInfo(trvSourceFiles.SelectedNode.Name)
            ' FileInfo reads the file's dates on first use; read them now, before the rename below
            ' takes the file from this path and PhotoDate would get no date (year 1601).
            fInfo.Refresh()

            ' ValidateFile throws for most problems and returns False only when its write test
            ' finds the folder read-only; both paths stop the delete here.
            If Not ValidateFile(fInfo.FullName) Then Throw New ApplicationException("File Validation Failed (5823).")

            ' The first choice appends ".del" to the full name, e.g. "IMG.jpg" becomes
            ' "IMG.jpg.del".
            Dim sDelPath As String = fInfo.DirectoryName & "\" & fInfo.Name & ".del"

            If IO.File.Exists(sDelPath) Then
                Dim iCount As Integer = 1

                Do While IO.File.Exists(sDelPath)
                    ' On a clash the counter goes before the extension: "IMG_0001.jpg.del", then
                    ' "IMG_0002.jpg.del", and so on. Once the candidate numbered 1000 has been
                    ' built, iCount is 1001 and the check below throws. In practice only _0001 to
                    ' _0999 can be used.
                    sDelPath = fInfo.DirectoryName & "\" & IO.Path.GetFileNameWithoutExtension(fInfo.Name) & "_" & iCount.ToString("0000") & fInfo.Extension & ".del"
                    iCount += 1

                    If iCount > 1000 Then
                        Dim sbMsg As New System.Text.StringBuilder("File Delete Failure" & vbCrLf & vbCrLf)
                        sbMsg.Append("Photo Manager could not mark this file for deletion" & vbCrLf)
                        sbMsg.Append("Please check the """ & fInfo.DirectoryName & """ folder for Deleted (Hidden) files, clear them and try again. (5740)")

                        MsgBox(sbMsg.ToString, MsgBoxStyle.Critical, "PICTURE DELETE FAILURE")
                        Throw New ApplicationException(sbMsg.ToString.Replace(vbCrLf, " "))
                    End If
                Loop
            End If

            ' RenameFile takes only a new file name, not a path, so GetFileName removes the folder
            ' from sDelPath.
            My.Computer.FileSystem.RenameFile(fInfo.FullName, IO.Path.GetFileName(sDelPath))
            IO.File.SetAttributes(sDelPath, IO.FileAttributes.Hidden)

            ' DeletedPhotos is keyed by the lower-cased original path, so deleting a file,
            ' restoring it and deleting it again reuses one clsDeletedPic entry.
            If Not DeletedPhotos.ContainsKey(fInfo.FullName.ToLower) Then
                DeletedPhotos.Add(fInfo.FullName.ToLower, New clsDeletedPic)
            End If

            Dim delPic As clsDeletedPic = DeletedPhotos(fInfo.FullName.ToLower)
            delPic.DeletedPath = fInfo.FullName
            delPic.PhotoDate = fInfo.LastWriteTime

            ' Each archive name gets its own clsRestoreInfo, keyed by the lower-cased .del path.
            ' Repeated deletions of the same original path therefore build up a list of archives
            ' to restore from.
            If Not delPic.RestoreInfos.ContainsKey(sDelPath.ToLower) Then
                delPic.RestoreInfos.Add(sDelPath.ToLower, New clsRestoreInfo)
            End If

            Dim rInfo As clsRestoreInfo = delPic.RestoreInfos(sDelPath.ToLower)
            rInfo.ArchivePath = sDelPath
            rInfo.DeletionDate = Now

            ' The tree node is removed only after the rename succeeded. The grid item is matched
            ' by the same lower-cased path key used in DeletedPhotos.
            trvSourceFiles.SelectedNode.Remove()

            If Not IsNothing(fGrid) AndAlso fGrid.lstPicList.Items.ContainsKey(fInfo.FullName.ToLower) Then
                fGrid.lstPicList.Items(fInfo.FullName.ToLower).Remove()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DELETE PICTURE - ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' Checks that a file can be modified in place. It returns True to go ahead and False only when
    ''' the write test finds the target read-only. Every other problem becomes an
    ''' ApplicationException thrown to the caller: a bad path, a read-only file, a CD drive, a
    ''' failed write test or a cancelled warning.
    ''' </summary>
    Friend Function ValidateFile(ByVal sFPath As String) As Boolean
        Try
            Dim bReadOnly As Boolean
            Dim bContinue As Boolean = True
            Dim bRemovable As Boolean = False
            bReadOnly = False

            If (sFPath.Length > 0) AndAlso IO.File.Exists(sFPath) Then
                Dim fInfo As New IO.FileInfo(sFPath)

                If fInfo.IsReadOnly Then Throw New ApplicationException("Error - Selected file is Read-Only (5815).")

                ' Only drive-letter paths such as "C:\..." pass this test, and on Unix (no drive
                ' letters) rooted paths, whose "/" DriveInfo finds. UNC paths like
                ' \\server\share throw "Invalid path selection".
                If sFPath.IndexOf(":\") = 1 OrElse (IO.Path.VolumeSeparatorChar = "/"c AndAlso sFPath.StartsWith("/")) Then
                    ' The first character of the path is used as the drive name for DriveInfo.
                    Dim dInfo As New IO.DriveInfo(sFPath.Substring(0, 1))

                    ' Only removable drives smaller than 85899345920 bytes (80 GiB) trigger the
                    ' warning shown further down; larger removable drives are treated like fixed
                    ' ones for that purpose.
                    bRemovable = (dInfo.DriveType = IO.DriveType.Removable) AndAlso (dInfo.TotalSize < 85899345920)

                    Select Case dInfo.DriveType
                        Case IO.DriveType.CDRom
                            Throw New ApplicationException("Operation not supported on selected drive type (5880).")

                        Case IO.DriveType.Removable
                            Try
                                ' Writability is tested by creating and deleting "~tmp.txt" in the
                                ' root of the removable drive. Any exception during the test is
                                ' reported as a read-only drive.
                                Dim swTest As IO.StreamWriter = IO.File.CreateText(dInfo.RootDirectory.FullName & "~tmp.txt")
                                swTest.Close()
                                swTest.Dispose()

                                bReadOnly = Not IO.File.Exists(dInfo.RootDirectory.FullName & "~tmp.txt")
                                IO.File.Delete(dInfo.RootDirectory.FullName & "~tmp.txt")
                            Catch exRemovable As Exception
                                Throw New ApplicationException("Error - Selected drive is Read-Only. (5830)")
                            End Try

                        Case Else
                            Try
                                ' Fixed and other drives are tested in the file's own folder
                                ' instead of the drive root.
                                Dim swTest As IO.StreamWriter = IO.File.CreateText(IO.Path.GetDirectoryName(sFPath) & "\~tmp.txt")
                                swTest.Close()
                                swTest.Dispose()

                                bReadOnly = Not IO.File.Exists(IO.Path.GetDirectoryName(sFPath) & "\~tmp.txt")
                                IO.File.Delete(IO.Path.GetDirectoryName(sFPath) & "\~tmp.txt")
                            Catch exFixed As Exception
                                Throw New ApplicationException("Error - Selected drive is Read-Only. (5840)")
                            End Try
                    End Select

                    If bReadOnly Then Return False

                    If bRemovable Then
                        ' The removable-drive warning appears only while ShowHelp is on; with help
                        ' off, removable drives pass without a prompt. Any answer except OK
                        ' cancels the operation by throwing.
                        If ProcessingOptions.ShowHelp Then
                            Dim fMsg As New fCustomMsg
                            fMsg.lbDragBar.Text = "REMOVABLE DRIVE WARNING"
                            fMsg.lbMsg01.Text = "Selected file source looks like a removable media. We do not recommend modifying files on removable drives. You should copy your original photos to a hard drive before you modify them in any way.       Do you wish to continue?"
                            fMsg.lbMsg02.Visible = False
                            fMsg.picNoMoreWarnings.Visible = True
                            fMsg.picNoMoreWarnings.Image = My.Resources.chkBox18UnCheck
                            fMsg.lbNoMoreWarnings.Visible = True
                            fMsg.picCancel.Visible = True
                            fMsg.picOK.Visible = True

                            If fMsg.ShowDialog() = DialogResult.OK Then
                                bContinue = True
                            Else
                                bContinue = False
                            End If

                            fMsg.Dispose()

                            If Not bContinue Then Throw New ApplicationException("Operation CANCELED by user. (5860)")
                        End If
                    End If
                Else
                    Throw New ApplicationException("Error - Invalid path selection. (5925)")
                End If

                Return bContinue
            End If

            ' Reached when the path is empty or the file does not exist.
            Throw New ApplicationException("Error - Invalid file selected. (2529)")

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Turns user-entered extensions into a "*.ext" filter. For example, " .JPG " becomes "*.jpg",
    ''' "..png" becomes "*.png", and "*.gif" is kept as it is. An empty or dots-only input gives "",
    ''' and so does any exception such as a Nothing input.
    ''' </summary>
    Friend Function NormalizeExt(ByVal sExt As String) As String
        Try
            ' Trimming "." removes dots at both ends only. A pattern already starting with "*."
            ' keeps its inner dot, so the StartsWith check below returns it unchanged.
            Dim sClean As String = sExt.Trim.Replace(" ", "").Replace("..", ".").Trim("."c).ToLower

            If sClean.Length = 0 Then Return ""
            If sClean.StartsWith("*.") Then Return sClean

            Return "*." & sClean
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region

#Region "Miscellaneous"

    Private Sub StartOverToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartOverToolStripMenuItem.Click
        Try
            ' The source path box is cleared before StartOver runs, so the restart begins with an
            ' empty path.
            txSourcePath.Text = ""
            StartOver()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shrinks fonts on oCtrl's child controls when the screen DPI is above 96 or the working area
    ''' is 800 pixels wide. Most known control types lose 1.25 points and buttons lose 2. The method
    ''' calls itself for controls that have children, so the whole tree is adjusted.
    ''' </summary>
    Friend Sub AdjustFonts(ByVal oCtrl As Control)

        Try
            Dim myRes As Rectangle = Screen.PrimaryScreen.WorkingArea
            Dim myGrx As Graphics = Me.CreateGraphics()
            Dim sngDpiX As Single = myGrx.DpiX
            myGrx.Dispose()

            ' A working area shorter than 700 pixels raises the marker message "225". The catch at
            ' the end rethrows it for the caller; every other error is only shown on the status
            ' bar with "(268)".
            If myRes.Height < 700 Then Throw New ApplicationException("225")

            If (sngDpiX > 96) Or (myRes.Width = 800) Then 'Compensate for small display on high resolution monitors
                ' These throwaway controls supply type names for exact comparison, so subclasses
                ' of these types do not match and keep their fonts.
                Dim lbX As New Label
                Dim chkX As New CheckBox
                Dim cbX As New ComboBox
                Dim opX As New RadioButton
                Dim btnX As New Button
                Dim gbX As New GroupBox
                Dim txX As New TextBox
                Dim tbX As New RichTextBox
                Dim llX As New LinkLabel
                Dim dtX As New DateTimePicker

                For Each ctl As Control In oCtrl.Controls
                    Try
                        ' Controls whose names start with "sbar" are skipped, along with their
                        ' children.
                        If Not ctl.Name.ToLower.StartsWith("sbar") Then
                            If ctl.GetType.ToString = lbX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = chkX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = cbX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = opX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = gbX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = txX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = tbX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = llX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = dtX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 1.25F, ctl.Font.Style)

                            ElseIf ctl.GetType.ToString = btnX.GetType.ToString Then
                                ctl.Font = New Font(ctl.Font.Name, ctl.Font.Size - 2, ctl.Font.Style)

                            End If

                            If ctl.HasChildren Then AdjustFonts(ctl)
                        End If

                        ' Status strips named "sbarstri…" have no font change of their own, but
                        ' each of their items loses 1 point.
                        If ctl.Name.ToLower.StartsWith("sbarstri") Then
                            Try
                                For Each obj As ToolStripItem In CType(ctl, StatusStrip).Items
                                    obj.Font = New Font(obj.Font.Name, obj.Font.Size - 1, obj.Font.Style)
                                Next

                            Catch exS As Exception

                            End Try
                        End If

                    Catch exCtl As Exception

                    End Try
                Next
            End If

        Catch ex As Exception
            If ex.Message = "225" Then
                Throw ex
            Else
                sbarExMsg.Text = ex.Message & " (268)"
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens the text-watermark wizard preloaded with the current text and copies the edited macro
    ''' back only on OK. The form is dimmed to 70% opacity while the modal wizard is open and set
    ''' back to fully opaque afterwards.
    ''' </summary>
    Private Sub picWMTextWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMTextWizard.Click
        Try
            Dim picX As PictureBox = DirectCast(sender, PictureBox)
            picX.Image = My.Resources.btnSettings19

            Dim fWMWizard As New wmTextWizard

            ' Fonts are adjusted before the wizard is shown, so it matches the scaling applied to
            ' this form.
            AdjustFonts(fWMWizard)
            fWMWizard.StartPosition = FormStartPosition.CenterParent
            fWMWizard.txWMMacro.Text = txWMText.Text

            Me.Opacity = 0.7 'Make behind window a little dimmer

            If fWMWizard.ShowDialog() = DialogResult.OK Then
                txWMText.Text = fWMWizard.txWMMacro.Text
            End If

            fWMWizard.Dispose()
            Me.Opacity = 1

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The pressed image is shown only in text-watermark mode; in graphic mode the wizard button
    ''' gives no pressed feedback.
    ''' </summary>
    Private Sub picWMTextWizard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWMTextWizard.MouseDown
        Try
            If Not ProcessingOptions.WatermarkOptions.UseGraphicsFile Then
                Dim picX As PictureBox = DirectCast(sender, PictureBox)
                picX.Image = My.Resources.btnSettings19_MClick

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
