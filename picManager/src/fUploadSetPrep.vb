' Builds a borderless options dialog for preparing a share set, where the user sets a target
' folder, watermark text, auto-rotation, resizing and EXIF/GPS removal before processing. Every
' toggle or edit writes into the shared oSharProcOptions object first and then calls
' SynchProcOptions, which redraws all checkboxes, text boxes and tooltips from that object.
' Control therefore flows one way: control event, then option change, then SynchProcOptions, then
' control update. On OK, the options and the checked files from photoManager are handed to a new
' fReview dialog, and this form closes once that dialog returns.
Imports System.IO
Imports helperClasses
Public Class fUploadSetPrep
    ''' <summary>
    ''' Options this dialog edits in place. Nothing in this class assigns the field, so the code
    ''' that creates the form must set it before Load; Load, SetToolTips, SynchProcOptions and every
    ''' handler read it.
    ''' </summary>
    Friend oSharProcOptions As clsConfigOptions

    Public Sub New()
        InitializeComponent()
        ' The drag bar's MouseDown is wired here with AddHandler rather than a Handles clause;
        ' MouseMove and MouseUp use Handles, and all three must stay in place for dragging to
        ' work.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#Region "FORM MANIPULATION"
    ''' <summary>
    ''' Drag state shared by the three lbDragBar handlers: bDrag is set on a left-button press and
    ''' cleared on release, and pntMStart holds the mouse position in screen coordinates at the
    ''' press.
    ''' </summary>
    Private bDrag As Boolean = False
    Private pntMStart As Point
    ''' <summary>
    ''' Form location at the moment the drag started; MouseMove adds the mouse delta to this point
    ''' rather than to the current location, so small errors do not build up over many moves.
    ''' </summary>
    Private pntFStart As Point

    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the "pressed" image for any of the image buttons listed in Handles. The sender's Name
    ''' picks the image, so a new button needs a case here and in MouseEnter and MouseLeave, or it
    ''' keeps a stale image. A sender that is not a PictureBox fails the cast, and the empty Catch
    ''' ignores it.
    ''' </summary>
    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown, picOK.MouseDown, picCancel.MouseDown, picShareTarget.MouseDown, picHelpFixRotation.MouseDown, picHelpRemEXIF.MouseDown, picHelpWMark.MouseDown, picHelpGPS.MouseDown, picWMTextWizard.MouseDown
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            Select Case PBox.Name
                Case Me.picClose.Name
                    PBox.Image = My.Resources.ExitSquare50_MClick
                Case Me.picCancel.Name
                    PBox.Image = My.Resources.btnCancel_XRed30_MClick
                Case Me.picOK.Name
                    PBox.Image = My.Resources.btnOK_CheckGreen30_MClick
                Case Me.picShareTarget.Name
                    PBox.Image = My.Resources.btnGetFiles30MClick
                Case Me.picHelpFixRotation.Name, Me.picHelpRemEXIF.Name, Me.picHelpWMark.Name, Me.picHelpGPS.Name
                    PBox.Image = My.Resources.btnHelp19_MClick
                Case Me.picWMTextWizard.Name
                    PBox.Image = My.Resources.btnSettings19_MClick
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover state of the same three-image scheme: the pressed image on MouseDown, this hover
    ''' image, and the idle image on MouseLeave.
    ''' </summary>
    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter, picOK.MouseEnter, picCancel.MouseEnter, picShareTarget.MouseEnter, picHelpFixRotation.MouseEnter, picHelpRemEXIF.MouseEnter, picHelpWMark.MouseEnter, picHelpGPS.MouseEnter, picWMTextWizard.MouseEnter
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            Select Case PBox.Name
                Case Me.picClose.Name
                    PBox.Image = My.Resources.ExitSquare50_MOver
                Case Me.picCancel.Name
                    PBox.Image = My.Resources.btnCancel_XRed30_MOver
                Case Me.picOK.Name
                    PBox.Image = My.Resources.btnOK_CheckGreen30_MOver
                Case Me.picShareTarget.Name
                    PBox.Image = My.Resources.btnGetFiles30MOver
                Case Me.picHelpFixRotation.Name, Me.picHelpGPS.Name, Me.picHelpRemEXIF.Name, Me.picHelpWMark.Name
                    PBox.Image = My.Resources.btnHelp19_MOver
                Case Me.picWMTextWizard.Name
                    PBox.Image = My.Resources.btnSettings19_MOver
            End Select
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Restores the idle image when the pointer leaves, undoing both the hover and the pressed
    ''' images.
    ''' </summary>
    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave, picOK.MouseLeave, picCancel.MouseLeave, picShareTarget.MouseLeave, picHelpFixRotation.MouseLeave, picHelpGPS.MouseLeave, picHelpRemEXIF.MouseLeave, picHelpWMark.MouseLeave, picWMTextWizard.MouseLeave
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            Select Case PBox.Name
                Case Me.picClose.Name
                    PBox.Image = My.Resources.ExitSquare50
                Case Me.picCancel.Name
                    PBox.Image = My.Resources.btnCancel_XRed30
                Case Me.picOK.Name
                    PBox.Image = My.Resources.btnOK_CheckGreen30
                Case Me.picShareTarget.Name
                    PBox.Image = My.Resources.btnGetFiles30
                Case Me.picHelpFixRotation.Name, Me.picHelpGPS.Name, Me.picHelpRemEXIF.Name, Me.picHelpWMark.Name
                    PBox.Image = My.Resources.btnHelp19
                Case Me.picWMTextWizard.Name
                    PBox.Image = My.Resources.btnSettings19
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Setting DialogResult is enough to close the form when it is shown modally; no explicit Close
    ''' is needed.
    ''' </summary>
    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens the watermark text wizard, seeded with the current text, and dims this form to 70%
    ''' opacity while the wizard is open.
    ''' </summary>
    Private Sub picWMTextWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMTextWizard.Click
        Try
            Dim Pbox As PictureBox = CType(sender, PictureBox)
            ' Restores the idle image before the modal wizard takes focus, so the pressed image is
            ' not left behind.
            Pbox.Image = My.Resources.btnSettings19

            Dim wiz As New wmTextWizard
            photoManager.AdjustFonts(wiz)
            wiz.StartPosition = FormStartPosition.CenterParent
            wiz.txWMMacro.Text = txWMText.Text
            Me.Opacity = 0.7
            ' Only an OK result writes the wizard's text back into the options; a cancel leaves
            ' CustomText as it was.
            If wiz.ShowDialog() = Windows.Forms.DialogResult.OK Then
                oSharProcOptions.WatermarkOptions.CustomText = wiz.txWMMacro.Text
            End If
            wiz.Dispose()

            ' SynchProcOptions copies the new CustomText into txWMText and rebuilds the
            ' sample-preview tooltip. It runs even after a cancel, which simply redraws the
            ' unchanged state.
            SynchProcOptions()
            txWMText.Focus()
            Me.Opacity = 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Gives the form rounded top corners, then builds the tooltips and fills every control from
    ''' oSharProcOptions. Both of those calls need oSharProcOptions to be set already.
    ''' </summary>
    Private Sub fUploadSetPrep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The arcs are drawn in 40x40 boxes, so each top corner is a quarter circle of radius
            ' 20.
            Dim Radius As Integer = 40

            Dim MyPath As New System.Drawing.Drawing2D.GraphicsPath
            MyPath.StartFigure()
            ' The path runs clockwise from the left edge: top-left arc (180 to 270 degrees), top
            ' edge, top-right arc, right edge, bottom edge. CloseFigure then joins back up the
            ' left edge, so the bottom corners stay square. For a 400-pixel-wide form the right
            ' arc sits in the box from x=360 to x=400.
            MyPath.AddArc(New Rectangle(0, 0, Radius, Radius), 180, 90)
            MyPath.AddLine(Radius \ 2, 0, Me.Width - Radius, 0)
            MyPath.AddArc(New Rectangle(Me.Width - Radius, 0, Radius, Radius), -90, 90)
            MyPath.AddLine(Me.Width, Radius \ 2, Me.Width, Me.Height)
            MyPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            MyPath.CloseFigure()
            ' Region clips both drawing and hit-testing, so the clipped corners are transparent to
            ' clicks as well. The path can be disposed once the Region has been built from it.
            Me.Region = New Region(MyPath)
            MyPath.Dispose()

            ' ShowHelp off gives the short, quick-vanishing tooltips (bShort = True); ShowHelp on
            ' gives the long explanatory ones.
            SetToolTips(Not photoManager.DefaultOptions.ShowHelp)
            SynchProcOptions()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Starts a drag only on the left button. Both the mouse point and the form location are
    ''' captured in screen coordinates so MouseMove can work from a fixed origin.
    ''' </summary>
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the form by the mouse's screen delta since the press. Example: mouse pressed at
    ''' (500,300) with the form at (400,200); the mouse now at (520,290) gives a delta of (20,-10),
    ''' so the form moves to (420,190).
    ''' </summary>
    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        If bDrag Then
            Try
                With Me
                    ' The point is converted to screen coordinates because e.X/e.Y are relative to
                    ' lbDragBar, which moves with the form; a relative delta would stay near zero
                    ' and the form would not follow.
                    Dim pntNL As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                    Dim lX As Integer = pntNL.X - pntMStart.X
                    .Left = pntFStart.X + lX
                    Dim lY As Integer = pntNL.Y - pntMStart.Y
                    .Top = pntFStart.Y + lY
                End With
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag and brings opacity back to full. If FadeIn throws, the Catch still clears the
    ''' flag and forces opacity to 1, so the form cannot stay stuck half-transparent.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Lowers opacity in steps of 0.001 until it reaches sngOpacity. A 600 ms time limit forces the
    ''' target value so the loop ends even if stepping is slow. On a 32-bit OS the loop is skipped
    ''' and opacity is set to 1.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim t As Date = DateAndTime.Now
            If Environment.Is64BitOperatingSystem Then
                Do Until Me.Opacity <= sngOpacity
                    Me.Opacity = Me.Opacity - 0.001
                    If DateAndTime.Now.Subtract(t).TotalMilliseconds > 600 Then
                        Me.Opacity = sngOpacity
                    End If
                Loop
            Else
                Me.Opacity = 1
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Raises opacity in steps of 0.002 until it reaches 0.99, with a 600 ms limit that jumps
    ''' straight to 1. From 0.7 this takes about 145 steps. The loop stops on 0.99, not on
    ''' sngOpacity. On a 32-bit OS opacity is set to 1 at once.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim t As Date = DateAndTime.Now
            If Environment.Is64BitOperatingSystem Then
                Do Until Me.Opacity >= 0.99
                    Me.Opacity = Me.Opacity + 0.002
                    If DateAndTime.Now.Subtract(t).TotalMilliseconds > 600 Then
                        Me.Opacity = 1
                    End If
                Loop
            Else
                Me.Opacity = 1
            End If

            ' Clears TopMost after the fade, so the form does not stay above other windows after a
            ' drag.
            If Me.TopMost Then
                Me.TopMost = False
            End If
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

#End Region

#Region "OK AND SHAREPATH"


    ''' <summary>
    ''' Proceeds only when the target folder is non-empty and exists. Otherwise it shows a message
    ''' and opens the folder picker, and the user must press OK again.
    ''' </summary>
    Private Sub picOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOK.Click
        Dim PBox As PictureBox = CType(sender, PictureBox)
        Try
            PBox.Image = My.Resources.btnOK_CheckGreen30_MOver
            ' The Length check runs first, and AndAlso skips Directory.Exists for an empty path.
            If oSharProcOptions.Sharing.TargetFolder.Length > 0 AndAlso Directory.Exists(oSharProcOptions.Sharing.TargetFolder) Then
                Dim fReview As New fReview
                fReview.cDeletes = New List(Of String)
                ' CreateShareSet is set on the shared options before Clone is called, so the value
                ' is in place when the options handed to fReview are produced.
                oSharProcOptions.Sharing.CreateShareSet = True
                fReview.oProcOptions = oSharProcOptions.Clone
                fReview.cFiles = New Queue(Of clsProcessFile)
                'send list of selected files
                Dim cSelected As List(Of String) = photoManager.getCheckedNodes
                PBox.Image = My.Resources.btnOK_CheckGreen30
                ' One clsProcessFile is queued per checked node, in the order getCheckedNodes
                ' returns them. An empty selection still opens fReview, with an empty queue.
                For Each fName As String In cSelected
                    Dim oBasic As EXIF_Helper.exifBasicInfo = photoManager.GetBasicInfo(fName, False)
                    fReview.cFiles.Enqueue(New clsProcessFile(oBasic))
                Next
                ' The form is hidden rather than closed while fReview runs modally, and closed
                ' only after fReview returns and has been disposed.
                Me.Hide()
                fReview.ShowDialog()
                fReview.Dispose()
                Me.Close()

            Else
                Dim fMsg As New fCustomMsg
                ' The message box is used as a plain notice: its second line is hidden and Cancel
                ' is disabled, with its greyed image, leaving OK as the only way out.
                fMsg.lbMsg01.Text = "Target Folder Missing" & vbCrLf & vbCrLf & "The output folder for your photos is not selected. Please select/create a folder to hold your processed files and try again"
                fMsg.lbMsg02.Visible = False
                fMsg.picCancel.Enabled = False
                fMsg.picCancel.Image = My.Resources.btnCancel_XRed30_Disabled
                fMsg.ShowDialog()
                fMsg.Dispose()
                GetTargetPath()
            End If
        Catch ex As Exception
            ' On any failure the OK button goes back to its hover image, since the pointer is
            ' still over it.
            PBox.Image = My.Resources.btnOK_CheckGreen30_MOver
        End Try
    End Sub


    ''' <summary>
    ''' Resets the button image before the modal folder dialog opens, then reuses the shared
    ''' folder-picking routine.
    ''' </summary>
    Private Sub picShareTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picShareTarget.Click
        Dim Pbox As PictureBox = CType(sender, PictureBox)
        Try
            Pbox.Image = My.Resources.btnGetFiles30
            GetTargetPath()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Lets the user pick the share target folder, starting at the current folder if it exists and
    ''' at C:\ otherwise. The options change and the form is redrawn only when the user confirms a
    ''' folder that differs from the current one.
    ''' </summary>
    Private Sub GetTargetPath()
        Try
            Dim FDialog As New FolderBrowserDialog
            FDialog.Description = "Please Select Your Sharing Target Folder"
            If oSharProcOptions.Sharing.TargetFolder.Length > 0 AndAlso Directory.Exists(oSharProcOptions.Sharing.TargetFolder) Then
                FDialog.SelectedPath = oSharProcOptions.Sharing.TargetFolder
            Else
                Try
                    FDialog.SelectedPath = "C:\"
                Catch ex As Exception
                End Try
            End If

            ' The comparison ignores case, so picking "D:\Share" when "d:\share" is stored counts
            ' as no change and skips the redraw.
            If FDialog.ShowDialog = Windows.Forms.DialogResult.OK AndAlso oSharProcOptions.Sharing.TargetFolder.ToLower <> FDialog.SelectedPath.ToLower Then
                oSharProcOptions.Sharing.TargetFolder = FDialog.SelectedPath
                SynchProcOptions()
            End If
            FDialog.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The single place that pushes oSharProcOptions into the controls. Every toggle handler and
    ''' text handler calls it after changing an option, so control state is always derived from the
    ''' options, never the other way round.
    ''' </summary>
    Private Sub SynchProcOptions()

        '*******************************************************************
        'Synch fUploadSetPrep with oSharProcOptions
        '*******************************************************************
        Try
            ' The sections below are independent: target folder, watermark, rotation, resize and
            ' EXIF/GPS are each drawn only from their own option flags.
            With oSharProcOptions
                'Share process options
                '-------------------------------------------------
                If .Sharing.TargetFolder.Length > 0 Then
                    ' An empty folder shows a grey placeholder; its text is never read back as a
                    ' path, since picOK_Click and GetTargetPath check the option, not the text
                    ' box.
                    txSharePath.ForeColor = Color.DarkSlateGray
                    txSharePath.Text = .Sharing.TargetFolder
                Else
                    txSharePath.ForeColor = Color.Silver
                    txSharePath.Text = "[ Please select a target folder for your photos ]"
                End If

                ' Watermark on has two modes. In graphics-file mode the text box is locked, greyed
                ' and the text tools disabled. In text mode the text box is editable and its
                ' tooltip previews the expanded text.
                If .Sharing.Watermark Then
                    picWatermark.Image = My.Resources.chkBox18Check
                    If .WatermarkOptions.UseGraphicsFile Then
                        ' The tooltip names the graphic file in upper case. Path.GetFileName
                        ' throws on invalid path characters, and the outer Catch would then stop
                        ' the rest of the redraw.
                        ttipShareWiz.SetToolTip(txWMText, "Watermark With Graphic File " & vbCrLf & vbCrLf & "With your current settings a graphic file:  " & vbCrLf & Path.GetFileName(.WatermarkOptions.GraphicsFilePath).ToUpper & "   will be used as a watermark.")

                        txWMText.ReadOnly = True
                        txWMText.BackColor = Color.White
                        txWMText.ForeColor = Color.Silver
                        picWMTextWizard.Enabled = False
                        picHelpWMark.Enabled = False
                    Else
                        txWMText.ReadOnly = False
                        txWMText.BackColor = Color.White
                        txWMText.ForeColor = Color.DarkSlateGray
                        picWMTextWizard.Enabled = True
                        picHelpWMark.Enabled = True

                        ' An empty CustomText leaves the text box as it is and only clears the
                        ' tooltip; a non-empty one is copied into the box with the caret at its
                        ' end.
                        If oSharProcOptions.WatermarkOptions.CustomText.Length = 0 Then
                            ttipShareWiz.SetToolTip(txWMText, "")
                        Else
                            ' Setting Text fires txWMText_TextChanged, which returns at once
                            ' because the text now equals CustomText. That equality check is what
                            ' stops the two methods from calling each other endlessly.
                            txWMText.Text = oSharProcOptions.WatermarkOptions.CustomText
                            txWMText.SelectionStart = txWMText.Text.Length
                            ttipShareWiz.SetToolTip(txWMText, "  *** SAMPLE WATERMARK STRING  ***" & vbCrLf & vbCrLf & clsWMarkOptions.SamplePreview(oSharProcOptions.WatermarkOptions.CustomText))
                        End If
                    End If
                Else
                    picWatermark.Image = My.Resources.chkBox18UnCheck
                    txWMText.ReadOnly = True
                    txWMText.BackColor = Color.White
                    txWMText.ForeColor = Color.Silver
                    ttipShareWiz.SetToolTip(txWMText, "")
                    ' With watermarking off, focus moves to the checkbox image, away from the now
                    ' read-only text box.
                    picWatermark.Focus()

                End If

                ' Auto-rotation has no dependent controls; only its checkbox image changes.
                If .FixRotation Then picFixRotation.Image = My.Resources.chkBox18Check Else picFixRotation.Image = My.Resources.chkBox18UnCheck
                If .ReduceImageSize Then
                    picReducePicSize.Image = My.Resources.chkBox18Check
                    txMaxPicWidth.ReadOnly = False
                    txMaxPicWidth.BackColor = Color.White
                    txMaxPicWidth.ForeColor = Color.DarkSlateGray
                    lbMaxLongEdge.ForeColor = Color.WhiteSmoke

                    ' Text is rewritten only when it differs from MaxLongEdge, because each write
                    ' fires txMaxPicWidth_TextChanged. Example: typing "0016" stores 16, the box
                    ' differs from "16" and is rewritten, and the second TextChanged finds them
                    ' equal and stops.
                    If txMaxPicWidth.Text <> .MaxLongEdge.ToString Then
                        txMaxPicWidth.Text = .MaxLongEdge.ToString
                    End If

                Else
                    picReducePicSize.Image = My.Resources.chkBox18UnCheck
                    lbMaxLongEdge.ForeColor = Color.Silver
                    txMaxPicWidth.ReadOnly = True
                    txMaxPicWidth.BackColor = Color.White
                    txMaxPicWidth.ForeColor = Color.Silver
                End If

                ' Removing all EXIF includes GPS, so the GPS box shows the indeterminate image and
                ' is disabled; picRemoveGPS_Click ignores clicks in this state too. RemoveGPSData
                ' keeps its own value and shows again when RemoveAllEXIF is turned off.
                If .EXIFOptions.RemoveAllEXIF Then
                    picRemoveEXIF.Image = My.Resources.chkBox18Check
                    picRemoveGPS.Image = My.Resources.chkBox18NotSure
                    picRemoveGPS.Enabled = False
                    lbRemoveGPS.ForeColor = Color.Silver
                Else
                    picRemoveEXIF.Image = My.Resources.chkBox18UnCheck
                    picRemoveGPS.Enabled = True
                    ' Turning all-EXIF removal off gives the GPS label back its active color and
                    ' shows the stored RemoveGPSData value.
                    lbRemoveGPS.ForeColor = Color.FromArgb(236, 45, 17)
                    If .EXIFOptions.RemoveGPSData Then
                        picRemoveGPS.Image = My.Resources.chkBox18Check
                    Else
                        picRemoveGPS.Image = My.Resources.chkBox18UnCheck
                    End If
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the path text opens the folder picker, the same as the folder button.
    ''' </summary>
    Private Sub txSharePath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txSharePath.Click
        Try
            GetTargetPath()

        Catch ex As Exception
        End Try
    End Sub


#End Region

#Region "IMAGE TRANSFORMATION"


    ''' <summary>
    ''' Shows a help message about watermark text. The message box's second line and OK button are
    ''' hidden, so the remaining Cancel button closes it.
    ''' </summary>
    Private Sub picHelpWMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpWMark.Click
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            PBox.Image = My.Resources.btnHelp19
            Dim fCmm As New fCustomMsg
            fCmm.lbDragBar.Text = "WATERMARK TEXT HELP"
            fCmm.lbMsg01.Text = "Photo Manager provides extensive options for setting up a watermark text defaults. You can use a constant string or a dynamic 'Macrow' that uses some of EXIF metadata values embedded in the photo file. For more help with macros use the 'Watermark Text Wizard'."
            fCmm.lbMsg02.Text = ""
            fCmm.lbMsg02.Visible = False
            fCmm.picOK.Visible = False
            fCmm.ShowDialog()
            fCmm.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The checkbox image and its label share this handler, so clicking either toggles
    ''' watermarking; the redraw then switches the text-box state.
    ''' </summary>
    Private Sub picWatermark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWatermark.Click, lbWatermark.Click
        Try
            oSharProcOptions.Sharing.Watermark = Not oSharProcOptions.Sharing.Watermark
            SynchProcOptions()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The image and its label share the handler, so both toggle auto-rotation.
    ''' </summary>
    Private Sub picFixRotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFixRotation.Click, picFixRotation.Click
        Try
            oSharProcOptions.FixRotation = Not oSharProcOptions.FixRotation
            SynchProcOptions()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggling resize also unlocks or locks the max-size box through SynchProcOptions.
    ''' </summary>
    Private Sub picReducePicSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReducePicSize.Click, lbReducePicSize.Click
        Try
            oSharProcOptions.ReduceImageSize = Not oSharProcOptions.ReduceImageSize
            SynchProcOptions()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Filters typed keys for the max-size box: digits (codes 48 to 57), Delete (127) and Backspace
    ''' (8) pass, and every other key is swallowed by setting Handled. Text can still arrive without
    ''' a key press, so TextChanged validates as well.
    ''' </summary>
    Private Sub txMaxPicWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txMaxPicWidth.KeyPress
        Try
            Dim asci As Integer = Asc(e.KeyChar)
            If asci >= 48 AndAlso asci <= 57 Then Exit Sub 'numbers 0-9
            If asci = 127 Then Exit Sub 'delete
            If asci = 8 Then Exit Sub 'Back space
            e.Handled = True

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Parses the max-size box into MaxLongEdge: numeric text is stored with CInt, and empty or
    ''' non-numeric text stores 0. Example: deleting every digit stores 0, and with resizing on the
    ''' redraw writes "0" back into the box. Text too large for an Integer makes CInt throw; the
    ''' Catch then leaves MaxLongEdge as it was.
    ''' </summary>
    Private Sub txMaxPicWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txMaxPicWidth.TextChanged
        Try
            ' The caret is saved first because a redraw that rewrites Text resets SelectionStart
            ' to 0; it is restored after the redraw so typing continues where it was.
            Dim lActionStart As Integer = txMaxPicWidth.SelectionStart
            If txMaxPicWidth.Text.Length > 0 AndAlso IsNumeric(txMaxPicWidth.Text) Then
                oSharProcOptions.MaxLongEdge = CInt(txMaxPicWidth.Text)
                SynchProcOptions()
            Else
                oSharProcOptions.MaxLongEdge = 0
            End If
            SynchProcOptions()
            txMaxPicWidth.SelectionStart = lActionStart
            txMaxPicWidth.Focus()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Copies user edits into CustomText only when they differ. Writes made by SynchProcOptions
    ''' already match and fall through, which keeps the two from re-entering each other. The caret
    ''' is saved and restored around the redraw, as in the max-size handler.
    ''' </summary>
    Private Sub txWMText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txWMText.TextChanged
        If oSharProcOptions.WatermarkOptions.CustomText <> txWMText.Text Then
            oSharProcOptions.WatermarkOptions.CustomText = txWMText.Text
            Dim lastPos As Integer = txWMText.SelectionStart
            SynchProcOptions()
            txWMText.SelectionStart = lastPos
            txWMText.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Toggles full EXIF removal; the redraw then enables or disables the GPS option to match.
    ''' </summary>
    Private Sub picRemoveEXIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRemoveEXIF.Click, lbRemoveEXIF.Click
        Try
            oSharProcOptions.EXIFOptions.RemoveAllEXIF = Not oSharProcOptions.EXIFOptions.RemoveAllEXIF
            SynchProcOptions()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ignored while all EXIF is being removed, so RemoveGPSData keeps its value under the
    ''' disabled, indeterminate checkbox.
    ''' </summary>
    Private Sub picRemoveGPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRemoveGPS.Click, lbRemoveGPS.Click
        Try
            If Not oSharProcOptions.EXIFOptions.RemoveAllEXIF Then
                oSharProcOptions.EXIFOptions.RemoveGPSData = Not oSharProcOptions.EXIFOptions.RemoveGPSData
                SynchProcOptions()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "HELP"

    ''' <summary>
    ''' Sets tooltips for every control in one of two sets: short captions shown for 1 second when
    ''' bShort is True, or longer explanations shown for 10 seconds. The help, OK and Cancel buttons
    ''' get the same text in both sets. The watermark texts depend on UseGraphicsFile at the time of
    ''' the call, and Load is the only caller here.
    ''' </summary>
    Private Sub SetToolTips(ByVal bShort As Boolean)
        Try
            With ttipShareWiz
                .SetToolTip(Me.picHelpFixRotation, "Show More Auto-Rotation Info")
                .SetToolTip(Me.picHelpGPS, "Show More GPS Info")
                .SetToolTip(Me.picHelpRemEXIF, "Show More EXIF Info")
                .SetToolTip(Me.picHelpWMark, "Show More Watermark Text Info")
                .SetToolTip(Me.picOK, "Continue" & vbCrLf & vbCrLf & "Accept current settings and continue.")
                .SetToolTip(Me.picCancel, "Cancel" & vbCrLf & vbCrLf & "Abort current operation and return to the main window.")

                ' In the short set the path box gets no tooltip at all; only the folder button
                ' carries the caption.
                If bShort Then
                    .AutoPopDelay = 1000
                    .SetToolTip(Me.txSharePath, "")
                    .SetToolTip(Me.picShareTarget, "Target Folder")

                    .SetToolTip(Me.picWatermark, "Watermark Processed Images")
                    .SetToolTip(Me.lbWatermark, "Watermark Processed Images")
                    ' In graphics-file mode the text-help button tooltip is cleared, matching its
                    ' disabled state in SynchProcOptions.
                    If oSharProcOptions.WatermarkOptions.UseGraphicsFile Then
                        .SetToolTip(Me.picWMTextWizard, "Watermark With Graphic File")
                        .SetToolTip(Me.picHelpWMark, "")
                    Else
                        .SetToolTip(Me.picWMTextWizard, "Watermark Text Helper")
                        .SetToolTip(Me.picHelpWMark, "Show More Watermark Text Info")
                    End If

                    .SetToolTip(Me.picFixRotation, "Auto-Rotate Portrait Photos")
                    .SetToolTip(Me.lbFixRotation, "Auto-Rotate Portrait Photos")

                    .SetToolTip(Me.picReducePicSize, "Resize Processed Photos")
                    .SetToolTip(Me.lbReducePicSize, "Resize Processed Photos")
                    .SetToolTip(Me.lbMaxLongEdge, "Set Maximum Photo Pixel Size")
                    .SetToolTip(Me.txMaxPicWidth, "Set Maximum Photo Pixel Size")

                    .SetToolTip(Me.picRemoveEXIF, "Remove All EXIF Information")
                    .SetToolTip(Me.lbRemoveEXIF, "Remove All EXIF Information")

                    .SetToolTip(Me.picRemoveGPS, "Remove GPS Information")
                    .SetToolTip(Me.lbRemoveGPS, "Remove GPS Information")
                    .SetToolTip(Me.lbWMText, "Watermark Text and/or Macros")
                Else
                    .AutoPopDelay = 10000
                    .SetToolTip(Me.txSharePath, "Target Folder" & vbCrLf & vbCrLf & "Please select/create a folder to hold your processed files.")
                    .SetToolTip(Me.picShareTarget, "Target Folder" & vbCrLf & vbCrLf & "Please select/create a folder to hold your processed files.")

                    If oSharProcOptions.WatermarkOptions.UseGraphicsFile Then
                        .SetToolTip(Me.picWatermark, "Watermark Processed Images" & vbCrLf & vbCrLf & "With your current settings, photos will be watermarked with an image from a graphic file. ")
                        .SetToolTip(Me.lbWatermark, "Watermark Processed Images" & vbCrLf & vbCrLf & "With your current settings, photos will be watermarked with an image from a graphic file. ")
                        .SetToolTip(Me.lbWMText, "")
                        .SetToolTip(Me.picWMTextWizard, "")
                    Else
                        .SetToolTip(Me.picWatermark, "Watermark Processed Images" & vbCrLf & vbCrLf & "Use the box below to enter a text to be used as watermark. " & vbCrLf & _
                        "Watermark options used for watermarking are then same as your options selected on 'WATERMARK' tab in the main application window. " & vbCrLf & _
                          "If you check the box and leave the text empty, the graphic file selected in the main window will be used as watermark.")

                        .SetToolTip(Me.lbWatermark, "Watermark Processed Images" & vbCrLf & vbCrLf & _
                            "Type the text that you want to use as watermark." & vbCrLf & _
                            "Entered text will not auto-wrap so to create a multi-line watermark please use enter key to create multi-line text watermark." & vbCrLf & _
                            "Use context menu (right-button click) to add copyright character " & Chr(169) & " or a copy right notice.")

                        .SetToolTip(Me.lbWMText, "Watermark Text and/or Macros" & vbCrLf & vbCrLf & _
                                    "Type the text that you want to use as watermark." & vbCrLf & _
                                    "Entered text will not auto-wrap so to create a multi-line watermark please use enter key to create multi-line text watermark." & vbCrLf & _
                                    "Use context menu (right-button click) to add copyright character " & Chr(169) & " or a copy right notice.")

                        .SetToolTip(Me.picWMTextWizard, "Watermark Text Wizard" & vbCrLf & vbCrLf & _
                            "Type the text that you want to use as watermark." & vbCrLf & _
                            "Entered text will not auto-wrap so to create a multi-line watermark please use enter key ")

                    End If

                    .SetToolTip(Me.picFixRotation, "Auto-Rotate Portrait Photos" & vbCrLf & vbCrLf & "Read EXIF orientation info and rotate picture to reflect the camera position.")
                    .SetToolTip(Me.lbFixRotation, "Auto-Rotate Portrait Photos" & vbCrLf & vbCrLf & "Read EXIF orientation info and rotate picture to reflect the camera position.")

                    .SetToolTip(Me.picReducePicSize, "Resize Processed Photos" & vbCrLf & vbCrLf & "Reduce picture size by specifying a maximum long edge size in pixels.")
                    .SetToolTip(Me.lbReducePicSize, "Resize Processed Photos" & vbCrLf & vbCrLf & "Reduce picture size by specifying a maximum long edge size in pixels.")
                    .SetToolTip(Me.lbMaxLongEdge, "Set Maximum Photo Pixel Size" & vbCrLf & vbCrLf & "Reduce picture size by specifying a maximum long edge size in pixels.")
                    .SetToolTip(Me.txMaxPicWidth, "Set Maximum Photo Pixel Size" & vbCrLf & vbCrLf & "Reduce picture size by specifying a maximum long edge size in pixels.")

                    .SetToolTip(Me.picRemoveGPS, "Remove GPS Information" & vbCrLf & vbCrLf & "Some digital cameras (e.g. smart phone) are capable of recording the GPS coordinates" & vbCrLf & "of the place where the picture was taken. Check this option to remove this information from all processed photos.")
                    .SetToolTip(Me.lbRemoveGPS, "Remove GPS Information" & vbCrLf & vbCrLf & "Some digital cameras (e.g. smart phone) are capable of recording the GPS coordinates" & vbCrLf & "of the place where the picture was taken. Check this option to remove this information from all processed photos.")

                    .SetToolTip(Me.lbRemoveEXIF, "Remove EXIF Information" & vbCrLf & vbCrLf & "Most photo files contain metadata information (GPS Info, Camera Info, Author etc.) in the picture EXIF record." & vbCrLf & "Photo Manager can remove this information during processing.")
                    .SetToolTip(Me.picRemoveEXIF, "Remove EXIF Information" & vbCrLf & vbCrLf & "Most photo files contain metadata information (GPS Info, Camera Info, Author etc.) in the picture EXIF record." & vbCrLf & "Photo Manager can remove this information during processing.")

                End If
            End With


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows help on auto-rotation. This message box disables its Cancel button, so OK closes it,
    ''' unlike the GPS and EXIF help boxes, which hide OK.
    ''' </summary>
    Private Sub picHelpFixRotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelpFixRotation.Click
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            PBox.Image = My.Resources.btnHelp19
            Dim fCmm As New fCustomMsg
            fCmm.lbMsg01.Text = "Most of today's digital cameras have a built-in orientation sensor. The output of this sensor is used to set the EXIF orientation flag in the image file's metatdata to reflect the positioning of the camera with respect to the ground. This setting can be used to auto correct picture orientation when displayed on a screen."
            fCmm.lbMsg02.Visible = False
            fCmm.picCancel.Enabled = False
            fCmm.picCancel.Image = My.Resources.btnCancel_XRed30_Disabled
            fCmm.ShowDialog()
            fCmm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows GPS-removal help with a custom title. The OK button is hidden, so Cancel closes the
    ''' box.
    ''' </summary>
    Private Sub picHelpGPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpGPS.Click
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            PBox.Image = My.Resources.btnHelp19

            Dim fCmm As New fCustomMsg
            fCmm.lbDragBar.Text = "Photo Manager - GPS Info Removal Help"
            fCmm.lbMsg01.Text = "Some modern digital cameras (smart phones) are equiped in GPS sensor and are capable of recording the location information in the picture EXIF record. Photo Manager can remove this information during processing."
            fCmm.lbMsg02.Visible = False
            fCmm.picOK.Visible = False
            fCmm.ShowDialog()
            fCmm.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows EXIF-removal help laid out the same way as the GPS help.
    ''' </summary>
    Private Sub picHelpRemEXIF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpRemEXIF.Click
        Try
            Dim PBox As PictureBox = CType(sender, PictureBox)
            PBox.Image = My.Resources.btnHelp19

            Dim fCmm As New fCustomMsg
            fCmm.lbDragBar.Text = "Photo Manager - EXIF Info Removal Help"
            fCmm.lbMsg01.Text = "Most photo files contain metadata information (GPS Info, Camera Info, Author etc.) in the picture EXIF record. Photo Manager can remove this information during processing."
            fCmm.lbMsg02.Visible = False
            fCmm.picOK.Visible = False
            fCmm.ShowDialog()
            fCmm.Dispose()
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "CONTEXTMENU"
    Private Sub mnuCRightNotice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCRightNotice.Click
        Try
            ' The new caret position is worked out before Text is replaced, because assigning Text
            ' resets SelectionStart.
            Dim lstart As Integer = txWMText.SelectionStart + (Chr(169) & " " & Now.Year.ToString("0000") & "  [^A] ").Length
            ' Changing Text fires txWMText_TextChanged, so the notice is stored in CustomText at
            ' once.
            txWMText.Text = txWMText.Text.Insert(txWMText.SelectionStart, Chr(169) & " " & Now.Year.ToString("0000") & "  [^A] ")
            txWMText.SelectionStart = lstart
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Inserts just "© " at the caret and moves the caret two characters forward, using the same
    ''' save-then-restore as the full notice.
    ''' </summary>
    Private Sub mnuCopyrightMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyrightMark.Click
        Try
            Dim lstart As Integer = txWMText.SelectionStart + (Chr(169) & " ").Length
            txWMText.Text = txWMText.Text.Insert(txWMText.SelectionStart, Chr(169) & " ")
            txWMText.SelectionStart = lstart
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Finds the control the menu was opened on through its owning ContextMenuStrip's
    ''' SourceControl. Only txWMText is acted on, so the same menu attached elsewhere would do
    ''' nothing.
    ''' </summary>
    Private Sub cmnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuCopy.Click
        Try
            Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = DirectCast(mnuItem.Owner, ContextMenuStrip)
            Dim ParentName As String = owner.SourceControl.Name
            '-------------------------------------------------------
            Select Case ParentName
                '-------------------------------------------------------
                Case txWMText.Name
                    ' Copies only the selected text.
                    Clipboard.SetText(txWMText.SelectedText)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the whole watermark text, regardless of the selection.
    ''' </summary>
    Private Sub cmnuCopyAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuCopyAll.Click
        Try
            Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = DirectCast(mnuItem.Owner, ContextMenuStrip)
            Dim ParentName As String = owner.SourceControl.Name
            '-------------------------------------------------------
            Select Case ParentName
                '-------------------------------------------------------
                Case txWMText.Name
                    Clipboard.SetText(txWMText.Text)
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inserts clipboard text at the caret, without replacing any selection, and places the caret
    ''' after the inserted text. Non-text clipboard content is ignored.
    ''' </summary>
    Private Sub cmnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuPaste.Click
        Try
            Dim mnuItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            Dim owner As ContextMenuStrip = DirectCast(mnuItem.Owner, ContextMenuStrip)
            Dim ParentName As String = owner.SourceControl.Name
            '-------------------------------------------------------
            Select Case ParentName
                '-------------------------------------------------------
                Case txWMText.Name
                    Dim clipString As String = ""
                    Dim iData As IDataObject = Clipboard.GetDataObject()
                    If iData.GetDataPresent(DataFormats.Text) Then
                        clipString = iData.GetData(System.Windows.Forms.DataFormats.Text).ToString
                        Dim lPos As Integer = txWMText.SelectionStart + clipString.Length
                        ' The Text assignment fires TextChanged, which stores the pasted result in
                        ' CustomText.
                        txWMText.Text = txWMText.Text.Insert(txWMText.SelectionStart, clipString)
                        txWMText.SelectionStart = lPos
                    End If

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the watermark text; through TextChanged this also sets CustomText to empty, so the
    ''' redraw clears the sample tooltip.
    ''' </summary>
    Private Sub ClearAllAndUseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuClearAll.Click
        Try
            txWMText.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the "Clear All" caption each time the menu opens. It names the graphic file from
    ''' photoManager.ProcessingOptions when that path is non-empty and the file exists; otherwise it
    ''' is plain "Clear All".
    ''' </summary>
    Private Sub cmnuCText_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuCText.Opening
        Try
            If photoManager.ProcessingOptions.WatermarkOptions.GraphicsFilePath.Length > 0 AndAlso File.Exists(photoManager.ProcessingOptions.WatermarkOptions.GraphicsFilePath) Then
                cmnuClearAll.Text = "Clear All and Use: " & Path.GetFileName(photoManager.ProcessingOptions.WatermarkOptions.GraphicsFilePath)
            Else
                cmnuClearAll.Text = "Clear All"
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
