''' <summary>
''' A borderless-style dialog whose picture boxes act as buttons: OK sets DialogResult to OK, while
''' Cancel and Close both set it to Cancel, which closes the form when it was shown with ShowDialog.
''' On load it clips the window to a shape with rounded top corners and square bottom corners, puts
''' the caret after the last character of the message text, and focuses Cancel. The mouse handlers
''' swap each button's image between pressed, hover and resting versions.
''' </summary>
Public Class fReviewMsgs

    Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub fReviewMsgs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' d is the corner diameter, so with 40 each top corner is a quarter circle of radius
            ' 20 drawn inside a 40 by 40 square.
            Dim d As Integer = 40
            Dim gp As New System.Drawing.Drawing2D.GraphicsPath
            gp.StartFigure()
            gp.AddArc(New Rectangle(0, 0, d, d), 180, 90)
            ' The top edge runs from x = 20, where the left arc ends, across to the right arc,
            ' whose box starts at Width - 40.
            gp.AddLine(d \ 2, 0, Me.Width - d, 0)
            gp.AddArc(New Rectangle(Me.Width - d, 0, d, d), -90, 90)
            ' The right, bottom and left edges are straight, so only the top corners are rounded.
            gp.AddLine(Me.Width, d \ 2, Me.Width, Me.Height)
            gp.AddLine(Me.Width, Me.Height, 0, Me.Height)
            gp.CloseFigure()
            ' The shape uses the form's size at load time; the region is not rebuilt later, so a
            ' resize keeps the old outline.
            Me.Region = New Region(gp)
            gp.Dispose()

            With txMessages
                ' Moving SelectionStart to the text length leaves the caret after the last message
                ' with nothing highlighted.
                .SelectionStart = .Text.Length
                .SelectionLength = 0
            End With

            picCancel.Focus()

        Catch ex As Exception
        End Try
    End Sub

#Region "Picture Box GUI"
    ''' <summary>
    ''' The sender is cast to PictureBox; if that cast fails, the empty Catch leaves the image
    ''' unchanged.
    ''' </summary>
    Private Sub picOK_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picOK.MouseDown
        Try
            Dim p As PictureBox = DirectCast(sender, PictureBox)
            p.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picOK_MouseEnter(sender As Object, e As System.EventArgs) Handles picOK.MouseEnter
        Try
            Dim p As PictureBox = DirectCast(sender, PictureBox)
            p.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picOK_MouseLeave(sender As Object, e As System.EventArgs) Handles picOK.MouseLeave
        Try
            Dim p As PictureBox = DirectCast(sender, PictureBox)
            p.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim p As PictureBox = DirectCast(sender, PictureBox)
            p.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picCancel_MouseEnter(sender As Object, e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim p As PictureBox = DirectCast(sender, PictureBox)
            p.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim p As PictureBox = DirectCast(sender, PictureBox)
            p.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
