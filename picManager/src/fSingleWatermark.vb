Imports EXIF_Helper

Public Class fSingleWatermark

    ''' <summary>
    ''' The watermark options; the dialog edits them and the caller reads them back after OK (picSave).
    ''' </summary>
    Friend WatermarkOptions As clsWMarkOptions
    ''' <summary>
    ''' The photo being watermarked.
    ''' </summary>
    Friend oSourceExInfo As clsExtendedInfo

    ''' <summary>
    ''' A copy of the photo at the preview's size; the preview is stamped on it, so changes show at once.
    ''' </summary>
    Dim sPreviewPath As String = ""
    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub fSingleWatermark_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' List positions are the option values: sizes 0 Large, 1 Maximum, 2 Medium, 3 Small;
            ' locations 0 bottom right, then 1 to 8 from top left to bottom center.
            cmbSize.Items.AddRange(New String() {"Large", "Maximum", "Medium", "Small"})
            cmbLocation.Items.AddRange(New String() {"Bottom Right", "Top Left", "Top Center", "Top Right", "Middle Left",
                                                     "Middle Center", "Middle Right", "Bottom Left", "Bottom Center"})
            txWMText.Text = WatermarkOptions.CustomText
            cmbSize.SelectedIndex = WatermarkOptions.WatermarkSize
            cmbLocation.SelectedIndex = WatermarkOptions.WatermarkLocation
            trackOpacity.Value = Math.Max(trackOpacity.Minimum, Math.Min(trackOpacity.Maximum, CInt(WatermarkOptions.Opacity * 100)))

            ' The caller puts the photo in picPhoto; it is shrunk to fit the preview and saved once.
            Dim imgPhoto As Image = picPhoto.Image
            Dim dblScale As Double = Math.Min(1, Math.Min(picPhoto.Width / imgPhoto.Width, picPhoto.Height / imgPhoto.Height))
            Using bmpPreview As New Bitmap(imgPhoto, Math.Max(1, CInt(imgPhoto.Width * dblScale)), Math.Max(1, CInt(imgPhoto.Height * dblScale)))
                sPreviewPath = System.IO.Path.Combine(System.IO.Path.GetTempPath, "~PHM" & Guid.NewGuid.ToString("N") & ".png")
                bmpPreview.Save(sPreviewPath, Imaging.ImageFormat.Png)
            End Using
            ShowPreview()
        Catch ex As Exception
            MsgBox("Watermark preview unavailable (8801)", MsgBoxStyle.Exclamation, "CREATE WATERMARK")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the dialog's choices into oOpt.
    ''' </summary>
    Private Sub SetOptions(ByVal oOpt As clsWMarkOptions)
        oOpt.CustomText = txWMText.Text
        oOpt.WatermarkSize = cmbSize.SelectedIndex
        oOpt.WatermarkLocation = cmbLocation.SelectedIndex
        oOpt.Opacity = CSng(trackOpacity.Value / 100)
    End Sub

    Private Sub ShowPreview()
        Try
            If sPreviewPath.Length = 0 Then Exit Sub
            Dim oPreview As clsWMarkOptions = CType(WatermarkOptions.Clone, clsWMarkOptions)
            SetOptions(oPreview)
            ' The copy has no EXIF, so the macros are filled from the photo's own information.
            oPreview.CustomText = oPreview.MacroTranslation(oSourceExInfo)
            Dim imgOld As Image = picPhoto.Image
            picPhoto.Image = photoBranding.clsWMarkHelper.StampWatermark(sPreviewPath, oPreview)
            If Not IsNothing(imgOld) Then imgOld.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Option_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txWMText.TextChanged, cmbSize.SelectedIndexChanged, cmbLocation.SelectedIndexChanged, trackOpacity.ValueChanged
        ShowPreview()
    End Sub

    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            SetOptions(WatermarkOptions)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("Unable to set the watermark options (8802)", MsgBoxStyle.Critical, "CREATE WATERMARK - ERROR")
        End Try
    End Sub

    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click, picClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub fSingleWatermark_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If sPreviewPath.Length > 0 Then System.IO.File.Delete(sPreviewPath)
        Catch ex As Exception
        End Try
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
