' Lets the user move a borderless window by dragging a label, fades the window's opacity, clips
' the window to rounded top corners, and marks one of three request-type options. The three drag
' handlers share pntMStart, pntFStart and bDrag: MouseDown records them, MouseMove moves the form
' only while bDrag is set, and MouseUp clears it and calls FadeIn. On load the window is shaped,
' only panCurrent is shown, and the request type is reset to 0 and shown through SynchRequestType.
Partial Public Class fRegPM
    Inherits System.Windows.Forms.Form

    ' **** dragging form *****
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            ' Where the drag starts, in screen coordinates, and where the form was then.
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            bDrag = True
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                Dim pp As Point
                pp = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                ' The form moves by the mouse's offset from the drag start. For example, with the
                ' mouse starting at (500,300) and the form at (100,50), a mouse at (530,290) puts
                ' the form at (130,40).
                Dim lDeltX As Integer = pp.X - pntMStart.X
                Me.Left = pntFStart.X + lDeltX
                Dim lDeltY As Integer = pp.Y - pntMStart.Y
                Me.Top = pntFStart.Y + lDeltY
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            ' Restores full opacity and clears TopMost.
            FadeIn(1.0F)
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub


    ' Fade form out
    Private Sub FadeOut(ByVal sngOpacity As Single)
        Try
            Dim endDate As Date
            endDate = Now

            ' On systems that are not 64-bit there is no fade, and opacity is set to 1 whatever
            ' target was passed.
            If Environment.Is64BitOperatingSystem Then
                While Opacity > sngOpacity
                    Opacity -= 0.001
                    ' The loop busy-waits on the UI thread, and endDate holds the start time.
                    ' After 600 ms the opacity is snapped to the target, which ends the loop.
                    If Now.Subtract(endDate).TotalMilliseconds > 600 Then
                        Opacity = sngOpacity
                    End If
                End While
            Else
                Opacity = 1
            End If
        Catch : End Try
    End Sub

    ' Fade form in
    Private Sub FadeIn(ByVal sngOpacity As Single)
        Try
            Dim endDate As Date
            endDate = Now
            If Environment.Is64BitOperatingSystem Then

                ' Opacity rises in steps of 0.002 until it is at least 0.99. After 600 ms it is
                ' snapped to 1.0.
                While Opacity < 0.99
                    Opacity += 0.002
                    If Now.Subtract(endDate).TotalMilliseconds > 600 Then
                        Opacity = 1.0
                    End If
                End While

            Else
                Opacity = 1.0
            End If

            If TopMost = True Then TopMost = False
        Catch
            Opacity = 1.0
        End Try
    End Sub


    Private Sub SynchRequestType()
        Try
            ' A value of 2 checks Pro and 1 checks TLimit. Any other value is reset to 0 and
            ' checks Trial, so exactly one image is ever checked.
            Select Case iRequestType
                Case 2
                    Me.picCI_Pro.Image = My.Resources.optButtonChecked
                    Me.picCI_TLimit.Image = My.Resources.optButtonUnChecked
                    Me.picCI_Trial.Image = My.Resources.optButtonUnChecked

                Case 1
                    Me.picCI_Pro.Image = My.Resources.optButtonUnChecked
                    Me.picCI_TLimit.Image = My.Resources.optButtonChecked
                    Me.picCI_Trial.Image = My.Resources.optButtonUnChecked
                Case Else
                    iRequestType = 0
                    Me.picCI_Pro.Image = My.Resources.optButtonUnChecked
                    Me.picCI_TLimit.Image = My.Resources.optButtonUnChecked
                    Me.picCI_Trial.Image = My.Resources.optButtonChecked
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Diameter of the corner arcs. A 40-pixel circle gives rounded top corners with a
            ' 20-pixel radius, while the bottom corners stay square.
            Dim iOrnament As Integer = 40

            Dim interestRegionPath As New System.Drawing.Drawing2D.GraphicsPath
            interestRegionPath.StartFigure()
            ' AddArc adds an arc to the current figure of this path. 
            interestRegionPath.AddArc(New Rectangle(0, 0, iOrnament, iOrnament), 180, 90)
            interestRegionPath.AddLine(iOrnament \ 2, 0, Me.Width - iOrnament, 0)

            interestRegionPath.AddArc(New Rectangle(Me.Width - iOrnament, 0, iOrnament, iOrnament), -90, 90)
            interestRegionPath.AddLine(Me.Width, iOrnament \ 2, Me.Width, Me.Height)
            interestRegionPath.AddLine(Me.Width, Me.Height, 0, Me.Height)
            interestRegionPath.CloseFigure()

            ' For a 300-pixel-wide form, the pixels outside the arcs within (0,0)-(40,40) and
            ' (260,0)-(300,40) are cut away.
            Me.Region = New Region(interestRegionPath)
            interestRegionPath.Dispose()

        Catch
        End Try

        Try
            ' The window starts showing only the current-state panel, with Trial selected.
            panGotKey.Visible = False
            panRequest.Visible = False
            panCurrent.Visible = True

            iRequestType = 0
            SynchRequestType()
        Catch ex As Exception

        End Try
    End Sub

End Class
