''' <summary>
''' Asks for a new author name and stores it in the caller-supplied tExifOpt when OK is clicked,
''' while Cancel or the close picture leave it untouched. Dragging the label bar moves the window:
''' MouseDown with the left button records the cursor and form positions, MouseMove shifts the form
''' by the cursor's travel, and MouseUp ends the drag.
''' </summary>
Public Class fAuthor

    ''' <summary>
    ''' The EXIF options the new author goes into on OK (Author); the caller writes it as tag 315.
    ''' </summary>
    Friend tExifOpt As clsEXIFOptions

    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click
        Try
            ' If tExifOpt was never set this throws, the error box appears and the dialog stays
            ' open; otherwise the text is stored exactly as typed, even when empty.
            tExifOpt.Author = txNewAuthor.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Unable to set the new author (8401)", MsgBoxStyle.Critical, "SET AUTHOR - ERROR")
        End Try
    End Sub

    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click, picClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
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
            ' A failed start clears the flag so MouseMove never moves the form from stale points.
            bDrag = False
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pntM As Point = lbDragBar.PointToScreen(e.Location)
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
