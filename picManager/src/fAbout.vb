Public Class fAbout

    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub fAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With My.Application.Info
                lbProduct.Text = .ProductName
                lbVersion.Text = "Version " & .Version.ToString
                lbCopyright.Text = .Copyright
            End With
        Catch ex As Exception
            ' A failure leaves any label already assigned as it is and replaces only the version
            ' text.
            lbVersion.Text = "Version information unavailable (8601)"
        End Try
    End Sub

    Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click, picClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#Region "drag functions"
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Both points are in screen coordinates, as MouseMove measures from them.
                bDrag = True
                pntMStart = lbDragBar.PointToScreen(e.Location)
                pntFStart = Me.Location
            End If
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pntM As Point = lbDragBar.PointToScreen(e.Location)
                ' Screen points are used because the bar moves with the form; e.g. cursor start
                ' (500,300), form start (400,250), cursor now (520,310) puts the form at
                ' (420,260).
                Me.Left = pntFStart.X + (pntM.X - pntMStart.X)
                Me.Top = pntFStart.Y + (pntM.Y - pntMStart.Y)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        bDrag = False
    End Sub
#End Region

End Class
