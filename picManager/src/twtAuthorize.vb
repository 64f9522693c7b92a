' A borderless dialog that shows a web page in an embedded browser. When a page finishes loading,
' it looks for a numeric PIN inside the element with id "oauth_pin". Clicking the authorize button
' passes that PIN to photoManager.WebAuthResponse.AccessPIN and closes the dialog with OK. On load
' the window is clipped so only its top corners are rounded. The drag bar moves the window through
' the bDrag flag and two start points set on mouse-down, read on mouse-move and cleared on
' mouse-up.
Imports helperClasses.WebBrowserHelper
Public Class twtAuthorize
    Friend bShowToolTips As Boolean = False
    ''' <summary>
    ''' True only between a left-button press and its release on lbDragBar; pntMStart holds the
    ''' cursor's screen position at that press and pntFStart the form's location then.
    ''' </summary>
    Private bDrag As Boolean = False
    Private pntMStart, pntFStart As System.Drawing.Point

    Public Sub New()
        InitializeComponent()
        ' lbDragBar_MouseDown has no Handles clause, so without this line dragging never starts.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webBrowse.DocumentCompleted
        ' This runs after every completed load; if the page has no oauth_pin element, the label
        ' and button keep their current state.
        Dim oBrowser As HtmlElement = webBrowse.Document.GetElementById("oauth_pin")
        If Not IsNothing(oBrowser) Then
            Dim oPinCollection As HtmlElementCollection = oBrowser.All
            Dim sPIN As String = ""
            ' The first element whose trimmed text is non-empty and numeric wins. Each
            ' non-matching element clears the label and disables the button, so the button stays
            ' disabled if nothing matches. An element that throws is skipped.
            For Each el As HtmlElement In oPinCollection
                Try
                    sPIN = el.InnerText.Trim
                    If sPIN.Length > 0 AndAlso IsNumeric(sPIN) Then
                        'Update the label used to capture the PIN and enable the button to continue authorization
                        lbPIN.Text = sPIN
                        cmdAuthorize.Enabled = True
                        Exit Sub
                    Else
                        'Keep searching
                        lbPIN.Text = ""
                        cmdAuthorize.Enabled = False
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAuthorize.Click
        ' Whenever the button is enabled, the label holds the numeric PIN found by the
        ' document-completed handler.
        photoManager.WebAuthResponse.AccessPIN = Me.lbPIN.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub TwitAuthorize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'http://www.codeproject.com/Questions/11281/Make-rounded-corners-ofor-non-rectangle-diaglog-f
            Dim iCornerDiameter As Integer = 40
            Dim formPath As New Drawing2D.GraphicsPath()
            formPath.StartFigure()
            formPath.AddArc(New System.Drawing.Rectangle(0, 0, iCornerDiameter, iCornerDiameter), 180, 90)
            formPath.AddLine(iCornerDiameter \ 2, 0, Width - iCornerDiameter, 0)
            formPath.AddArc(New Rectangle(Width - iCornerDiameter, 0, iCornerDiameter, iCornerDiameter), -90, 90)
            formPath.AddLine(Width, iCornerDiameter \ 2, Width, Height)
            formPath.AddLine(Width, Height, 0, Height)
            formPath.CloseFigure()

            ' The shape uses Width and Height at load time, so resizing later does not reshape it.
            Region = New Region(formPath)
            formPath.Dispose()
            ' Clearing the text raises TextChanged, which hides the status label.
            sbarExMsg.Text = ""

            photoManager.AdjustFonts(Me)
        Catch ex As Exception

        End Try
    End Sub

#Region "Status Strip"
    Private Sub sbarExMsg_Click(sender As Object, e As EventArgs) Handles sbarExMsg.Click
        Try
            sbarExMsg.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub sbarExMsg_TextChanged(sender As Object, e As EventArgs) Handles sbarExMsg.TextChanged
        Try
            ' The label shows only while its text has something other than whitespace.
            sbarExMsg.Visible = sbarExMsg.Text.Trim.Length > 0
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Forms Controls Manager"
    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        Me.Close()
    End Sub

    Private Sub picClose_MouseDown(sender As Object, e As MouseEventArgs) Handles picClose.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Only a left press shows the pressed image; the MouseEnter and MouseLeave
                ' handlers swap the other images.
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_Click(sender As Object, e As EventArgs) Handles lbDragBar.Click

    End Sub

    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                ' Both points are in screen coordinates, so the offset stays correct while the
                ' form moves under the cursor.
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(sender As Object, e As MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag Then
                Dim pnt As System.Drawing.Point = lbDragBar.PointToScreen(New System.Drawing.Point(e.X, e.Y))
                ' For example, a press at screen (500,300) with the form at (100,50), followed by
                ' the cursor reaching (530,320), puts the form at (130,70).
                Dim nMX As Integer = pnt.X - pntMStart.X
                Me.Left = pntFStart.X + CInt(nMX)
                Dim nMY As Integer = pnt.Y - pntMStart.Y
                Me.Top = pntFStart.Y + CInt(nMY)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(sender As Object, e As MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            ' After release, mouse moves are ignored until the next left press.
            bDrag = False
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

#End Region
End Class
