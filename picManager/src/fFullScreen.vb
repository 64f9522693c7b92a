Public Class fFullScreen

    ''' <summary>
    ''' Shows bmpPhoto; the form owns it from here and releases it on close.
    ''' </summary>
    Public Sub LoadPic(ByVal bmpPhoto As Bitmap)
        Try
            picFullScreen.Image = bmpPhoto
        Catch ex As Exception
            Throw New ApplicationException("Full Screen Photo Load Failure (8001)", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a copy of the photo at sPath, so the file is not held open while it is shown.
    ''' </summary>
    Public Sub LoadPic(ByVal sPath As String)
        Try
            Using fsPhoto As IO.FileStream = IO.File.Open(sPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Using imgFile As Image = Image.FromStream(fsPhoto, False, False)
                    picFullScreen.Image = New Bitmap(imgFile)
                End Using
            End Using
        Catch ex As Exception
            Throw New ApplicationException("Full Screen Photo Load Failure (8002)", ex)
        End Try
    End Sub

    Private Sub fFullScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caller places the form on a screen's working area; it then covers that screen.
            Me.Bounds = Screen.FromPoint(Me.Location).Bounds
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fFullScreen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Callers open the form almost transparent, so it fades itself in here (at most 600 ms).
            Dim dtmStartTime As Date = Now
            Do While Me.Opacity < 1 AndAlso Now.Subtract(dtmStartTime).TotalMilliseconds < 600
                Me.Opacity += 0.05
                Me.Refresh()
                Threading.Thread.Sleep(15)
            Loop
            Me.Opacity = 1
        Catch ex As Exception
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub picFullScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFullScreen.Click, Me.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fFullScreen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fFullScreen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The shown bitmap belongs to this form (callers hand over a clone).
            If Not IsNothing(picFullScreen.Image) Then
                picFullScreen.Image.Dispose()
                picFullScreen.Image = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
