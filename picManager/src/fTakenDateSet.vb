Imports EXIF_Helper

''' <summary>
''' The caller sets tExifExtInfo and tExifOpt before showing the dialog, and after OK reads the new
''' date and the choices back from tExifOpt.
''' </summary>
Public Class fTakenDateSet

    ''' <summary>
    ''' The photo whose date is set (its current taken date and its file).
    ''' </summary>
    Friend tExifExtInfo As clsExtendedInfo
    ''' <summary>
    ''' On OK the chosen date goes into NewTakenDate, and the choices into TDateSelectNew, UseFileDate,
    ''' OffsetCurrentDate and the four offsets.
    ''' </summary>
    Friend tExifOpt As clsEXIFOptions

    ''' <summary>
    ''' Read once on Load; used in the check box's label and as the base date on OK when
    ''' chkUseFileDate is checked.
    ''' </summary>
    Dim dFileDate As Date = Nothing
    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub fTakenDateSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dTaken As Date = tExifExtInfo.TakenDate
            ' A year above 1800 is this form's test for "has a date"; an unset Date (year 1) fails
            ' it.
            If dTaken.Year > 1800 Then
                lbCurrentDate.Text = "Current date taken: " & dTaken.ToString
            Else
                lbCurrentDate.Text = "Current date taken: none"
            End If
            ' The file date comes from an exifBasicInfo built on the photo's full path.
            dFileDate = New exifBasicInfo(tExifExtInfo.FullPath, True).FileDate
            chkUseFileDate.Text = "Use the file date (" & dFileDate.ToString & ")"

            ' The picker starts at the last new date used, else at the date taken, else now.
            If tExifOpt.TDateLastUsedNew.Year > 1800 Then
                dtpicNewDate.Value = tExifOpt.TDateLastUsedNew
            ElseIf dTaken.Year > 1800 Then
                dtpicNewDate.Value = dTaken
            Else
                dtpicNewDate.Value = Now
            End If

            ' Set as opposites so that exactly one of the two modes is chosen.
            optNewDate.Checked = tExifOpt.TDateSelectNew
            optChangeDate.Checked = Not tExifOpt.TDateSelectNew
            chkUseFileDate.Checked = tExifOpt.UseFileDate
            chkOffset.Checked = tExifOpt.OffsetCurrentDate
            ' Shown as text and read back through OffsetValue, so any non-number typed here
            ' becomes 0.
            txDays.Text = tExifOpt.DaysOffset.ToString
            txHours.Text = tExifOpt.HoursOffset.ToString
            txMinutes.Text = tExifOpt.MinutesOffset.ToString
            txSeconds.Text = tExifOpt.SecondsOffset.ToString
        Catch ex As Exception
            MsgBox("Unable to read the photo dates (8301)", MsgBoxStyle.Critical, "SET DATE TAKEN - ERROR")
        End Try
    End Sub

    Private Sub picOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOK.Click
        Try
            Dim dNew As Date
            ' In new-date mode the file date and the offsets play no part in the result.
            If optNewDate.Checked Then
                dNew = dtpicNewDate.Value
            Else
                ' The current date taken (or the file date) is the base; the offsets are added to it.
                dNew = If(chkUseFileDate.Checked, dFileDate, tExifExtInfo.TakenDate)
                ' With no date taken and the file date not chosen, this message is shown by the
                ' Catch and the dialog stays open with the options unchanged.
                If dNew.Year <= 1800 Then Throw New ApplicationException("The photo has no date taken to change (8302)")
                If chkOffset.Checked Then
                    ' Offsets may be negative: a base of 10:00:00 with 1 day, -2 hours, 30 minutes
                    ' and 0 seconds gives 08:30:00 on the next day.
                    dNew = dNew.AddDays(OffsetValue(txDays)).AddHours(OffsetValue(txHours))
                    dNew = dNew.AddMinutes(OffsetValue(txMinutes)).AddSeconds(OffsetValue(txSeconds))
                End If
            End If

            ' All choices and all four offsets are saved in either mode, even when chkOffset is
            ' off, so the dialog reopens with them.
            With tExifOpt
                .TDateSelectNew = optNewDate.Checked
                .UseFileDate = chkUseFileDate.Checked
                .OffsetCurrentDate = chkOffset.Checked
                .DaysOffset = OffsetValue(txDays)
                .HoursOffset = OffsetValue(txHours)
                .MinutesOffset = OffsetValue(txMinutes)
                .SecondsOffset = OffsetValue(txSeconds)
                .NewTakenDate = dNew
            End With
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SET DATE TAKEN - ERROR")
        End Try
    End Sub

    ''' <summary>
    ''' The whole number in an offset box; 0 when it holds none.
    ''' </summary>
    Private Function OffsetValue(ByVal txBox As TextBox) As Integer
        Try
            ' Empty text fails IsNumeric and gives 0. "2.6" rounds to 3. A number too large for
            ' Integer makes CInt throw, which also gives 0.
            If IsNumeric(txBox.Text) Then Return CInt(txBox.Text)
        Catch ex As Exception
        End Try
        Return 0
    End Function

    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click, picClose.Click
        ' Cancel writes nothing into tExifOpt.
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
                ' The form moves by the cursor's screen offset since MouseDown.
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
