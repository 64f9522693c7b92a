Imports EXIF_Helper

Public Class fNewTitleSetup

    ''' <summary>
    ''' The EXIF options being set up (the caller's own object). On OK the dialog writes the title
    ''' flags, OverwriteCurrentTitle (when that choice is shown) and the built title into NewTitle.
    ''' </summary>
    Friend oExifOpt As clsEXIFOptions
    ''' <summary>
    ''' The photo the title is for; its TakenDate fills the date macros.
    ''' </summary>
    Friend oFileInfo As clsExtendedInfo

    Dim bOverwriteCurrent As Boolean = False
    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub fNewTitleSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            chkFullDate.Checked = oExifOpt.TitleUseFullDate
            chkMonth.Checked = oExifOpt.TitleUseMonth
            chkDay.Checked = oExifOpt.TitleUseDay
            chkYear.Checked = oExifOpt.TitleUseYear
            chkPicNumber.Checked = oExifOpt.TitleAddPicNumber
            bOverwriteCurrent = oExifOpt.OverwriteCurrentTitle
            picOverwriteCurrent.Image = If(bOverwriteCurrent, My.Resources.chkBox18Check, My.Resources.chkBox18UnCheck)
            ShowSample()
        Catch ex As Exception
            lbSample.Text = "Title options unavailable (8701)"
        End Try
    End Sub

    ''' <summary>
    ''' A copy of the options with this dialog's choices and its title macro, for the sample and for OK.
    ''' </summary>
    Private Function TitleOptions() As clsEXIFOptions
        Dim oOpt As clsEXIFOptions = CType(oExifOpt.Clone, clsEXIFOptions)
        oOpt.TitleUseFullDate = chkFullDate.Checked
        oOpt.TitleUseMonth = chkMonth.Checked
        oOpt.TitleUseDay = chkDay.Checked
        oOpt.TitleUseYear = chkYear.Checked
        oOpt.TitleAddPicNumber = chkPicNumber.Checked
        oOpt.BuildMacro(txTitleBase.Text)
        Return oOpt
    End Function

    Private Sub ShowSample()
        Try
            lbSample.Text = "Sample: " & clsEXIFOptions.TranslateMacro(TitleOptions(), oFileInfo.TakenDate)
        Catch ex As Exception
            lbSample.Text = ""
        End Try
    End Sub

    Private Sub Title_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTitleBase.TextChanged, chkFullDate.CheckedChanged, chkMonth.CheckedChanged, chkDay.CheckedChanged, chkYear.CheckedChanged, chkPicNumber.CheckedChanged
        Try
            ' The full date takes the place of month, day and year.
            chkMonth.Enabled = Not chkFullDate.Checked
            chkDay.Enabled = Not chkFullDate.Checked
            chkYear.Enabled = Not chkFullDate.Checked
            ShowSample()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picOverwriteCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOverwriteCurrent.Click, lbOverwriteCurrent.Click
        Try
            bOverwriteCurrent = Not bOverwriteCurrent
            picOverwriteCurrent.Image = If(bOverwriteCurrent, My.Resources.chkBox18Check, My.Resources.chkBox18UnCheck)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click
        Try
            Dim oOpt As clsEXIFOptions = TitleOptions()
            With oExifOpt
                .TitleUseFullDate = oOpt.TitleUseFullDate
                .TitleUseMonth = oOpt.TitleUseMonth
                .TitleUseDay = oOpt.TitleUseDay
                .TitleUseYear = oOpt.TitleUseYear
                .TitleAddPicNumber = oOpt.TitleAddPicNumber
                If picOverwriteCurrent.Visible Then .OverwriteCurrentTitle = bOverwriteCurrent
                ' The title for this photo; the caller writes it and then counts the picture number.
                .NewTitle = clsEXIFOptions.TranslateMacro(oOpt, oFileInfo.TakenDate)
            End With
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Unable to build the photo title (8702)", MsgBoxStyle.Critical, "SET TITLE - ERROR")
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
