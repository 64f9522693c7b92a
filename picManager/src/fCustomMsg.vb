' Shows a custom message dialog whose top corners are rounded, with picture-box OK, Cancel and
' close buttons that change their image on hover, press and leave. OK and Cancel set DialogResult,
' so a caller showing the form modally can read the user's choice. The "no more warnings" checkbox
' flips the shared photoManager.ProcessingOptions.ShowHelp flag. When the form closes, that flag
' is compared with DefaultOptions and written to the defaults file if they differ.
Imports helperClasses

Public Class fCustomMsg

    Private Sub fCustomMsg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            'This sub records the user's ShowHelp 

            With photoManager
                ' True only when the two flags differ, because DefaultOptions.ShowHelp is compared
                ' with the negation of ProcessingOptions.ShowHelp. For example, default True and
                ' processing False gives True = True, so the value is saved; if both are True, it
                ' gives True = False and nothing is written.
                If .DefaultOptions.ShowHelp = (.ProcessingOptions.ShowHelp = False) Then
                    .DefaultOptions.ShowHelp = .ProcessingOptions.ShowHelp
                    ' Serializes the updated defaults to sDefaultsPath, so the user's choice
                    ' carries over to later sessions.
                    clsConfigOptions.SerializeOptions(.DefaultOptions, .sDefaultsPath)
                End If
            End With

        Catch ex As Exception

        End Try

    End Sub

    Private Sub fCustomMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim path As New System.Drawing.Drawing2D.GraphicsPath
        ' Diameter of the corner arcs: each arc sits in a 40x40 square, which gives a 20-pixel
        ' corner radius.
        Dim Curve As Integer = 40

        path.StartFigure()
        ' The arc starts at 180 degrees (left edge) and sweeps 90 degrees to the top edge,
        ' rounding the top-left corner.
        path.AddArc(New Rectangle(0, 0, Curve, Curve), 180, 90)
        path.AddLine(Curve \ 2, 0, Me.Width - Curve, 0)
        path.AddArc(New Rectangle(Me.Width - Curve, 0, Curve, Curve), -90, 90)
        ' The right side, bottom and left side are straight lines, so only the top corners are
        ' rounded. CloseFigure draws the left edge back to the start.
        path.AddLine(Me.Width, Curve \ 2, Me.Width, Me.Height)
        path.AddLine(Me.Width, Me.Height, 0, Me.Height)
        path.CloseFigure()
        ' Clips the form to the path. The size is taken at load, so a later resize does not
        ' reshape the region.
        Me.Region = New System.Drawing.Region(path)
        path.Dispose()

    End Sub

    Private Sub picOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles picOK.Click
        Try
            'when closing this form with OK, this allows the opener to test for DialogResult.OK

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30

            ' Setting DialogResult on a modally shown form closes it, which raises FormClosing and
            ' saves the ShowHelp choice.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each button uses three images: MouseEnter shows the hover image, MouseDown the pressed
    ''' image, and MouseLeave or Click restores the normal one.
    ''' </summary>
    Private Sub picOK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOK.MouseDown

        Try

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30_MClick

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picOK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.MouseEnter

        Try

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30_MOver

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.MouseLeave

        Try

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown

        Try

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30_MClick

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter

        Try

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30_MOver

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave

        Try

            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown

        Try

            ' Only a left-button press shows the pressed image.
            If e.Button = Windows.Forms.MouseButtons.Left Then

                picClose.Image = My.Resources.ExitSquare50_MClick

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter

        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception

        End Try

    End Sub
    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave

        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception

        End Try

    End Sub
    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click

        Try
            ' DialogResult is not set here, so a modal caller sees Cancel. FormClosing still runs.
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Also handled for the label, so clicking the text toggles the box too.
    ''' </summary>
    Private Sub picNoMoreWarnings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNoMoreWarnings.Click, lbNoMoreWarnings.Click

        'Toggle Image
        Try

            photoManager.ProcessingOptions.ShowHelp = Not photoManager.ProcessingOptions.ShowHelp

            ' The box is drawn checked when ShowHelp is False, so "checked" means help is
            ' suppressed. The early return keeps the unchecked image from being overwritten.
            If photoManager.ProcessingOptions.ShowHelp Then
                Me.picNoMoreWarnings.Image = My.Resources.chkBox18UnCheck
                Return
            End If

            Me.picNoMoreWarnings.Image = My.Resources.chkBox18Check

        Catch ex As Exception

        End Try


    End Sub

    Private Sub lnkCylaZa_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCylaZa.LinkClicked

        'Link ClickEvent
        Try

            ' Opens the contact page through the commLib helper.
            commLib.ShellOpen("http://www.vendorsite.example/Contact.aspx")

        Catch ex As Exception

        End Try

    End Sub

End Class
