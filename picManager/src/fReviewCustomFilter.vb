Option Explicit On

Imports System.Drawing.Drawing2D

Public Class fReviewCustomFilter

    ''' <summary>
    ''' The dialog reads and writes this object directly, so the caller must set it before the form
    ''' loads. If it is Nothing, SynchUI and every toggle handler throw inside their Try blocks and
    ''' fail silently, leaving the designer's NotSure images in place. Cancel does not undo toggles,
    ''' so a caller that needs to discard changes must pass a copy.
    ''' </summary>
    Friend oCustFilter As CustomReviewFilter

    Private bDrag As Boolean = False                    'Toggled when form containing region is being dragged.
    Private pntMStart, pntFStart As Point               'Tracks start locations of mouse and form when drag event starts.

    Public Sub New()
        InitializeComponent()
        ' lbDragBar_MouseMove moves the form only while bDrag is True and measures from pntMStart
        ' and pntFStart, so this MouseDown handler is where a drag starts.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#Region "Methods"
    ''' <summary>
    ''' Rebuilds every checkbox image and enabled state from oCustFilter, so after any flag change
    ''' the UI is redrawn from the object rather than patched. Any exception is swallowed and can
    ''' leave the boxes partly updated.
    ''' </summary>
    Private Sub SynchUI()
        Try
            With oCustFilter
                ' ShowAll only hides the nine detailed flags; it never clears them. Unchecking All
                ' therefore brings back the choices that were stored before.
                If .ShowAll Then
                    'Make All Checkbox Checked, everything else should fall in line from here
                    picAll.Image = My.Resources.chkBox18Check
                    'Dim everything below
                    picNoErrors.Enabled = False    'Skip sending anything outside of success, all others should show below
                    ' Disabled controls raise no Click, so neither the box nor its label can flip
                    ' a hidden flag while All is checked.
                    lbNoErrors.Enabled = False      'Tie other labels
                    picNoErrors.Image = My.Resources.chkBox18NotSure        'Toggles Not Sure icon
                    picRotated.Enabled = False      'Skip showing anything that was successfully rotated
                    lbRotated.Enabled = False       'Tie other labels
                    picRotated.Image = My.Resources.chkBox18NotSure        'Toggles Not Sure icon
                    picRotateFail.Enabled = False       'Skip showing anything that failed rotation
                    lbRotateFail.Enabled = False        'Tie other labels
                    picRotateFail.Image = My.Resources.chkBox18NotSure      'Toggles Not Sure icon
                    picExist.Enabled = False                           'Skip showing anything that already existed in target location 
                    lbExists.Enabled = False                         'Tie other labels
                    picExist.Image = My.Resources.chkBox18NotSure           'Toggles Not Sure icon
                    picDeleted.Enabled = False                          'Skip showing anything that had previously been deleted
                    lbDeleted.Enabled = False                        'Tie other labels
                    picDeleted.Image = My.Resources.chkBox18NotSure         'Toggles Not Sure icon
                    picWatermark.Enabled = False                        'Skip showing anything that was successfully watermarked
                    lbWatermark.Enabled = False                      'Tie other labels
                    picWatermark.Image = My.Resources.chkBox18NotSure       'Toggles Not Sure icon
                    picWatermarkFail.Enabled = False                    'Skip showing anything that failed watermarking
                    lbWatermarkFail.Enabled = False                  'Tie other labels
                    picWatermarkFail.Image = My.Resources.chkBox18NotSure   'Toggles Not Sure icon
                    picResize.Enabled = False                           'Skip showing anything that was successfully resized
                    lbResize.Enabled = False                         'Tie other labels
                    picResize.Image = My.Resources.chkBox18NotSure          'Toggles Not Sure icon
                    picResizeFail.Enabled = False                       'Skip showing anything that failed resize
                    lbResizeFail.Enabled = False                     'Tie other labels
                    picResizeFail.Image = My.Resources.chkBox18NotSure      'Toggles Not Sure icon
                    picErrors.Enabled = False                           'Skip anything that generated a general processing error
                    lbErrors.Enabled = False                         'Tie other labels
                    picErrors.Image = My.Resources.chkBox18NotSure          'Toggles Not Sure icon
                Else
                    'Make all Checkbox UnChecked
                    picAll.Image = My.Resources.chkBox18UnCheck
                    'Enable success checkbox
                    picNoErrors.Enabled = True                                              'Allow selecting
                    lbNoErrors.Enabled = True                                               'Tie other labels
                    If .ShowOKs Then                                                        'Toggles show success
                        picNoErrors.Image = My.Resources.chkBox18Check
                    Else
                        picNoErrors.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show Rotated checkbox
                    picRotated.Enabled = True                                               'Allow selecting
                    lbRotated.Enabled = True                                                'Tie other labels
                    If .ShowRotated Then                                                    'Toggles show rotated
                        picRotated.Image = My.Resources.chkBox18Check
                    Else
                        picRotated.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show Rotate Failed checkbox
                    picRotateFail.Enabled = True                                            'Allow selecting
                    lbRotateFail.Enabled = True                                              'Tie other labels
                    If .ShowRotateFailed Then                                               'Toggles show rotate failed
                        picRotateFail.Image = My.Resources.chkBox18Check
                    Else
                        picRotateFail.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show Skipped, already Exists checkbox
                    picExist.Enabled = True                                                 'Allow selecting
                    lbExists.Enabled = True                                                 'Tie other labels 
                    If .ShowSkippedExists Then                                              'Toggles show skipped due to already exists in target
                        picExist.Image = My.Resources.chkBox18Check
                    Else
                        picExist.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show Skipped, previously deleted checkbox
                    picDeleted.Enabled = True                                             'Allow selecting
                    lbDeleted.Enabled = True                                              'Tie other labels
                    If .ShowSkippedDeleted Then                                           'Toggles show skipped due to previously deleted
                        picDeleted.Image = My.Resources.chkBox18Check
                    Else
                        picDeleted.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show watermarked checkbox
                    picWatermark.Enabled = True                                           'Allow selecting
                    lbWatermark.Enabled = True                                            'Tie other labels
                    If .ShowWatermark Then                                                'Toggles show watermark
                        picWatermark.Image = My.Resources.chkBox18Check
                    Else
                        picWatermark.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show watermark failed checkbox
                    picWatermarkFail.Enabled = True                                      'Allow selecting
                    lbWatermarkFail.Enabled = True                                        'Tie other labels
                    If .ShowWatermarkFailed Then                                          'Toggles show watermark failed
                        picWatermarkFail.Image = My.Resources.chkBox18Check
                    Else
                        picWatermarkFail.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show resized checkbox
                    picResize.Enabled = True                                             'Allow selecting
                    lbResize.Enabled = True                                               'Tie other labels
                    If .ShowResized Then                                                'Toggles show Resized
                        picResize.Image = My.Resources.chkBox18Check
                    Else
                        picResize.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show resize failed checkbox
                    picResizeFail.Enabled = True                                        'Allow selecting
                    lbResizeFail.Enabled = True                                         'Tie other labels
                    If .ShowResizeFailed Then                                           'Toggles show resize failed
                        picResizeFail.Image = My.Resources.chkBox18Check
                    Else
                        picResizeFail.Image = My.Resources.chkBox18UnCheck
                    End If
                    'Enable show processing errors checkbox
                    picErrors.Enabled = True                                                 'Allow selecting
                    lbErrors.Enabled = True                                                 'Tie other labels
                    If .ShowProcErrors Then                                              'Toggles show processing errors
                        picErrors.Image = My.Resources.chkBox18Check
                    Else
                        picErrors.Image = My.Resources.chkBox18UnCheck
                    End If

                End If

                ' This check is outside the ShowAll branch, so Not Reviewed Only stays enabled and
                ' combines with either mode.
                If .ShowNoReviewedOnly Then
                    'Toggle Not Reviewed Only
                    picNotReviewed.Image = My.Resources.chkBox18Check
                Else
                    'Toggle Not Reviewed Only
                    picNotReviewed.Image = My.Resources.chkBox18UnCheck
                End If

            End With
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Click Events"
    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the caller.
    ''' </summary>
    Private Sub picSave_Click(sender As Object, e As EventArgs) Handles picSave.Click
        With DirectCast(sender, PictureBox)
            .Image = My.Resources.btnOK_CheckGreen30_MOver
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End With
    End Sub

    ''' <summary>
    ''' Shows the pressed image. MouseEnter and MouseLeave switch between the hover and normal
    ''' images.
    ''' </summary>
    Private Sub picSave_MouseDown(sender As Object, e As MouseEventArgs) Handles picSave.MouseDown
        Try
            With DirectCast(sender, PictureBox)
                .Image = My.Resources.btnOK_CheckGreen30_MClick
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseEnter(sender As Object, e As EventArgs) Handles picSave.MouseEnter
        Try
            With DirectCast(sender, PictureBox)
                .Image = My.Resources.btnOK_CheckGreen30_MOver
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseLeave(sender As Object, e As EventArgs) Handles picSave.MouseLeave
        Try
            With DirectCast(sender, PictureBox)
                .Image = My.Resources.btnOK_CheckGreen30
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_Click(sender As Object, e As EventArgs) Handles picCancel.Click
        With DirectCast(sender, PictureBox)
            .Image = My.Resources.btnCancel_XRed30_MOver
            ' Returns Cancel, but toggles already written to oCustFilter stay as they are.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End With
    End Sub

    Private Sub picCancel_MouseDown(sender As Object, e As MouseEventArgs) Handles picCancel.MouseDown
        Try
            With DirectCast(sender, PictureBox)
                .Image = My.Resources.btnCancel_XRed30_MClick
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseEnter(sender As Object, e As EventArgs) Handles picCancel.MouseEnter
        Try
            With DirectCast(sender, PictureBox)
                .Image = My.Resources.btnCancel_XRed30_MOver
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseLeave(sender As Object, e As EventArgs) Handles picCancel.MouseLeave
        Try
            With DirectCast(sender, PictureBox)
                .Image = My.Resources.btnCancel_XRed30
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseDown(sender As Object, e As MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Me.picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs) Handles picClose.MouseEnter
        Try
            Me.picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs) Handles picClose.MouseLeave
        Try
            Me.picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Close on a modal form also returns DialogResult.Cancel, the same as picCancel.
    ''' </summary>
    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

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

    Private Sub lbDragBar_MouseMove(sender As Object, e As MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                ' The point is converted to screen coordinates, so the offset stays correct while
                ' the form moves under the cursor. For example, with the mouse starting at
                ' (300,200) and the form at (100,50), moving the mouse to (340,190) puts the form
                ' at (140,40).
                Dim ptMEnd As Point = Me.lbDragBar.PointToScreen(New Point(e.X, e.Y))
                Dim intHMove As Integer = ptMEnd.X - pntMStart.X
                Me.Left = pntFStart.X + intHMove

                Dim intVMove As Integer = ptMEnd.Y - pntMStart.Y
                Me.Top = pntFStart.Y + intVMove
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(sender As Object, e As MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' Always returns the form to full opacity when the drag ends.
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            ' If FadeIn throws, opacity is still forced back to 1 so the form never stays
            ' translucent.
            Me.Opacity = 1
        End Try
    End Sub

    ''' <summary>
    ''' Busy loop on the calling thread with no yield, so the UI does not repaint or take input
    ''' until it ends. The 600 ms check is the only limit on how long it runs.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        'Desired final opacity value

        Try
            Dim dtfSTime As Date = Now()

            'Check to make sure form is compatible with animations...
            If (Environment.Is64BitOperatingSystem) Then
                'fade over at most 600ms
                While Me.Opacity > sngOpacity
                    ' Each pass lowers opacity by 0.001, so going from 1.0 to 0.5 takes 500
                    ' passes. After 600 ms opacity jumps to the target, which ends the loop.
                    Me.Opacity -= 0.001
                    If Now.Subtract(dtfSTime).TotalMilliseconds > 600 Then
                        Me.Opacity = sngOpacity
                    End If
                End While
            Else
                'Opacity is not supported here... 
                Me.Opacity = 1.0
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Always fades toward 1, no matter what sngOpacity is.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        'Desired final opacity value
        Try
            Dim dtfSTime As Date = Now()

            'Check to make sure form is compatible with animations...
            If (Environment.Is64BitOperatingSystem) Then
                'fade over at most 600ms
                While Me.Opacity < 0.99
                    ' Each pass adds 0.002, and the loop stops at 0.99 or above. Setting 1 after
                    ' 600 ms also ends it.
                    Me.Opacity += 0.002
                    If Now.Subtract(dtfSTime).TotalMilliseconds > 600 Then
                        Me.Opacity = 1
                    End If
                End While
            Else
                'Opacity is not supported here... 
                Me.Opacity = 1.0
            End If

            ' Every call to FadeIn leaves the form with TopMost cleared.
            If Me.TopMost Then
                Me.TopMost = False
            End If
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub
#End Region

    Private Sub fReviewCustomFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' 40 is the diameter of the corner arcs, so each rounded corner has a radius of 20.
            Dim intCurve As Integer = 40
            Using gpPath As New GraphicsPath()
            gpPath.StartFigure()
            ' Top-left quarter circle from (0,20) to (20,0).
            gpPath.AddArc(New Rectangle(0, 0, intCurve, intCurve), 180, 90)
            ' With Width 500, the top edge runs from x=20 to x=460, joining the two arcs.
            gpPath.AddLine(intCurve \ 2, 0, Me.Width - intCurve, 0)
            ' Top-right quarter circle inside the rectangle (460,0,40,40), ending at (500,20).
            gpPath.AddArc(New Rectangle(Me.Width - intCurve, 0, intCurve, intCurve), -90, 90)
            ' The right, bottom and left edges are straight, so only the top corners are rounded.
            gpPath.AddLine(Me.Width, intCurve \ 2, Me.Width, Me.Height)
            gpPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            gpPath.CloseFigure()
            ' The region is built once from the size at load time and is not rebuilt if the form
            ' is resized. The form is borderless, so Width and Height match the 500x400 client
            ' size.
            Me.Region = New Region(gpPath)
            End Using

            ' This runs after the region code in the same Try block, so if building the region
            ' throws, the checkboxes are not synced.
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every toggle handler is wired to both the picture and its label, so clicking the text also
    ''' flips the flag.
    ''' </summary>
    Private Sub picAll_Click(sender As Object, e As EventArgs) Handles picAll.Click, lbAll.Click
        Try
            ' Only ShowAll changes here. The other flags keep their values, and SynchUI decides
            ' whether they are shown or greyed out.
            oCustFilter.ShowAll = Not (oCustFilter.ShowAll)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picNoErrors_Click(sender As Object, e As EventArgs) Handles picNoErrors.Click, lbNoErrors.Click
        Try
            oCustFilter.ShowOKs = Not (oCustFilter.ShowOKs)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRotated_Click(sender As Object, e As EventArgs) Handles picRotated.Click, lbRotated.Click
        Try
            oCustFilter.ShowRotated = Not (oCustFilter.ShowRotated)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picRotateFail_Click(sender As Object, e As EventArgs) Handles picRotateFail.Click, lbRotateFail.Click
        Try
            oCustFilter.ShowRotateFailed = Not (oCustFilter.ShowRotateFailed)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picExist_Click(sender As Object, e As EventArgs) Handles picExist.Click, lbExists.Click
        Try
            oCustFilter.ShowSkippedExists = Not (oCustFilter.ShowSkippedExists)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picDeleted_Click(sender As Object, e As EventArgs) Handles picDeleted.Click, lbDeleted.Click
        Try
            oCustFilter.ShowSkippedDeleted = Not (oCustFilter.ShowSkippedDeleted)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWatermark_Click(sender As Object, e As EventArgs) Handles picWatermark.Click, lbWatermark.Click
        Try
            oCustFilter.ShowWatermark = Not (oCustFilter.ShowWatermark)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picWatermarkFail_Click(sender As Object, e As EventArgs) Handles picWatermarkFail.Click, lbWatermarkFail.Click
        Try
            oCustFilter.ShowWatermarkFailed = Not (oCustFilter.ShowWatermarkFailed)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picResize_Click(sender As Object, e As EventArgs) Handles picResize.Click, lbResize.Click
        Try
            oCustFilter.ShowResized = Not (oCustFilter.ShowResized)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picResizeFail_Click(sender As Object, e As EventArgs) Handles picResizeFail.Click, lbResizeFail.Click
        Try
            oCustFilter.ShowResizeFailed = Not (oCustFilter.ShowResizeFailed)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picErrors_Click(sender As Object, e As EventArgs) Handles picErrors.Click, lbErrors.Click
        Try
            oCustFilter.ShowProcErrors = Not (oCustFilter.ShowProcErrors)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picNotReviewed_Click(sender As Object, e As EventArgs) Handles picNotReviewed.Click, lbNotReviewed.Click
        Try
            ' Independent of ShowAll and can be toggled in either mode.
            oCustFilter.ShowNoReviewedOnly = Not (oCustFilter.ShowNoReviewedOnly)
            SynchUI()
        Catch ex As Exception

        End Try
    End Sub
End Class
