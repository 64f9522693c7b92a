''' <summary>
''' A small dialog with rounded top corners that the user moves by dragging a label and dismisses
''' through picture boxes that swap images on hover and press. A left press on the drag bar records
''' the mouse and form positions in screen coordinates. Mouse moves shift the form by the mouse's
''' offset while bDrag is set, and release clears the flag and calls FadeIn. The check picture sets
''' DialogResult to Cancel, the Exif picture sets OK and the close picture calls Close, so a caller
''' using ShowDialog can tell which one ended the dialog.
''' </summary>
Public Class fMoreInfo

    Dim bDrag As Boolean = False    'is the form being dragged?
    Dim pntMStart As Point          'Mouse X,Y when the drag starts
    Dim pntFStart As Point          'Form X,Y when the drag starts

    Public Sub New()
        InitializeComponent()
        ' lbDragBar_MouseDown has no Handles clause, so this line is what wires it up. Without it
        ' bDrag is never set and MouseMove never moves the form.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#Region "Movement"

    Private Sub picClose_MouseDown(ByVal sender As System.Object, _
                                   ByVal e As System.Windows.Forms.MouseEventArgs) _
                                   Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Only the left button shows the pressed image. The hover image returns on
                ' MouseEnter and the plain one on MouseLeave.
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                ' Screen coordinates are used because the label moves with the form. Client
                ' coordinates from e would shift under the mouse as the form moves and make the
                ' offset drift.
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As System.Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                Dim pntMCurr As Point
                Dim lngDiffX As Integer, lngDiffY As Integer

                ' Example: a press at screen (500,300) with the form at (200,100), then a move to
                ' (530,290), gives offsets of 30 and -10, so the form moves to (230,90).
                pntMCurr = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                lngDiffX = pntMCurr.X - pntMStart.X
                Me.Left = pntFStart.X + lngDiffX
                lngDiffY = pntMCurr.Y - pntMStart.Y
                Me.Top = pntFStart.Y + lngDiffY
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As System.Object, _
                                  ByVal e As System.Windows.Forms.MouseEventArgs) _
                                  Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' After a drag FadeIn brings Opacity up to at least 0.99. If the fade throws, the
            ' catch clears the flag and forces full opacity, so the form is not left dragging or
            ' translucent.
            FadeIn(1)
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            ' Opacity drops by 0.001 per pass until it is at or below sngOpacity. Going from 1 to
            ' 0.5 takes up to 500 passes, but once 600 ms have passed the loop sets the target at
            ' once. The loop runs on the UI thread without yielding.
            Dim dteStart As Date = Now
            '*** For 32-bit applications running on 64-bit OS's that should run on Windows XP, the actual OS must be detected dynamically to prevent exceptions on XP.
            If Not Environment.Is64BitOperatingSystem Then
                ' On an operating system that is not 64-bit there is no fade: the form is made
                ' fully opaque and the method returns.
                Me.Opacity = 1
                Exit Sub
            End If

            Do Until Me.Opacity <= sngOpacity
                ' Reduce opacity by some value so that there appears to be a fade
                Me.Opacity -= 0.001

                If Now.Subtract(dteStart).TotalMilliseconds > 600 Then Me.Opacity = sngOpacity
            Loop
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            ' Opacity rises by 0.002 per pass while it is below 0.99. Going from 0.5 takes about
            ' 245 passes unless the 600 ms limit first sets it to 1. At 0.99 or above the loop
            ' does not run.
            Dim dteStart As Date = Now

            '*** For 32-bit applications running on 64-bit OS's that should run on Windows XP, the actual OS must be detected dynamically to prevent exceptions on XP.
            If Not Environment.Is64BitOperatingSystem Then
                ' Setting full opacity here makes the loop below exit at once, so no fade happens
                ' on a non-64-bit system.
                Me.Opacity = 1
            End If

            While Me.Opacity < 0.99
                ' Increase opacity by some value so that there appears to be a fade
                Me.Opacity += 0.002

                If Now.Subtract(dteStart).TotalMilliseconds > 600 Then Me.Opacity = 1
            End While
            ' TopMost is cleared only after the fade ends, whether the loop ran or not.
            If Me.TopMost Then Me.TopMost = False
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub
#End Region

#Region "Form Stuff"

    Private Sub fMoreInfo_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MyBase.Load
        'Make the form corners round
        Try
            ' With roundness 40, each top corner gets a quarter arc inside a 40x40 square, which
            ' gives a radius of 20. The lines join the top edge, run down the right side from
            ' y=20, and cross the bottom. CloseFigure adds the left side back to the first arc, so
            ' the bottom corners stay square.
            Dim intRoundness As Integer = 40
            Dim formPath As New Drawing2D.GraphicsPath()

            formPath.StartFigure()
            formPath.AddArc(New Rectangle(0, 0, intRoundness, intRoundness), 180, 90)
            formPath.AddLine(intRoundness \ 2, 0, Me.Width - intRoundness, 0)
            formPath.AddArc(New Rectangle(Me.Width - intRoundness, 0, intRoundness, intRoundness), -90, 90)
            formPath.AddLine(Me.Width, intRoundness \ 2, Me.Width, Me.Height)
            formPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            formPath.CloseFigure()
            ' The region is built from Width and Height at load time. If the form is resized
            ' later, the region is not rebuilt.
            Me.Region = New Region(formPath)
            formPath.Dispose()
        Catch ex As Exception
            ' If the rounded region cannot be built, the form closes instead of showing.
            Me.Close()
        End Try
    End Sub

    Private Sub picOK_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles picOK.Click
        Try
            ' This local hides the designer field of the same name. The handler is bound only to
            ' picOK, so sender is that control.
            Dim picOK As PictureBox = DirectCast(sender, PictureBox)
            picOK.Image = My.Resources.btnOK_CheckGreen30
            ' On a form shown with ShowDialog, setting DialogResult hides it and returns this
            ' value to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picOK_MouseDown(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles picOK.MouseDown
        Try
            Dim picOK As PictureBox = DirectCast(sender, PictureBox)
            picOK.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picOK_MouseEnter(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles picOK.MouseEnter
        Try
            Dim picOK As PictureBox = DirectCast(sender, PictureBox)
            picOK.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picOK_MouseLeave(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles picOK.MouseLeave
        Try
            Dim picOK As PictureBox = DirectCast(sender, PictureBox)
            picOK.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picExifInfo_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles picExifInfo.Click
        Try
            Dim picExif As PictureBox = DirectCast(sender, PictureBox)
            picExif.Image = My.Resources.btnExif30
            ' Returning OK here lets the caller tell this button apart from the check button,
            ' which returns Cancel.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try

    End Sub

    Private Sub picExifInfo_MouseDown(ByVal sender As System.Object, _
                                      ByVal e As System.Windows.Forms.MouseEventArgs) _
                                      Handles picExifInfo.MouseDown
        Try
            Dim picExif As PictureBox = DirectCast(sender, PictureBox)
            picExif.Image = My.Resources.btnExif30MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picExifInfo_MouseEnter(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles picExifInfo.MouseEnter
        Try
            Dim picExif As PictureBox = DirectCast(sender, PictureBox)
            picExif.Image = My.Resources.btnExif30MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picExifInfo_MouseLeave(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles picExifInfo.MouseLeave
        Try
            Dim picExif As PictureBox = DirectCast(sender, PictureBox)
            picExif.Image = My.Resources.btnExif30
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
