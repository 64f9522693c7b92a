''' <summary>
''' Lets the user compose watermark text from typed words and macro buttons, and re-renders a sample
''' preview after every edit. OK and Cancel only set DialogResult, so the caller reads txWMMacro
''' itself after the dialog closes. The three drag handlers share bDrag and the two start points:
''' MouseDown sets them, MouseMove uses them, and MouseUp ends the drag.
''' </summary>
Public Class wmTextWizard

    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub txWMMacro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txWMMacro.TextChanged
        Try
            ' The sample fills the macros with a sample author and today's date.
            lbPreviewText.Text = clsWMarkOptions.SamplePreview(txWMMacro.Text)
        Catch ex As Exception
            ' A failed preview blanks the label rather than leaving text that no longer matches
            ' the box.
            lbPreviewText.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Each macro button holds its macro in Tag; it goes in at the caret, replacing any selection.
    ''' </summary>
    Private Sub btnMacro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAuthor.Click, btnFullDate.Click, btnMonth.Click, btnDay.Click, btnYear.Click
        Try
            txWMMacro.SelectedText = CStr(CType(sender, Button).Tag)
            ' The click moved focus to the button, so focus goes back to let typing continue at
            ' the caret.
            txWMMacro.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' The close picture counts as Cancel.
    ''' </summary>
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
            ' A failed start leaves dragging off, so MouseMove does nothing.
            bDrag = False
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pntM As Point = lbDragBar.PointToScreen(e.Location)
                ' Example: the mouse started at (500,400) with the form at (80,60). With the mouse
                ' now at (510,390), the form goes to (90,50).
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
