''' <summary>
''' Lists the EXIF tags that ExifUtils' ExifReader finds in the photo at sImgPath, and shows the
''' selected tag's value in txValue. Load puts the file name in the drag bar and then fills the
''' list, so sImgPath must be set before the form loads. Any read failure ends up as a message in
''' txValue. Pressing, moving and releasing the mouse on lbDragBar moves the form, using the start
''' points kept in shared fields. The close picture returns Cancel.
''' </summary>
Public Class fExifInfo

    ''' <summary>
    ''' The photo whose EXIF tags are listed.
    ''' </summary>
    Friend sImgPath As String = ""
    ''' <summary>
    ''' Set by callers that only show the tags; the list never changes them.
    ''' </summary>
    Friend bViewOnly As Boolean = False

    ''' <summary>
    ''' bDrag is true only from a left-button MouseDown to the next MouseUp on the drag bar; the two
    ''' points are the cursor and form positions at that MouseDown.
    ''' </summary>
    Dim bDrag As Boolean = False, pntMStart As Point, pntFStart As Point

    Private Sub fExifInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lbDragBar.Text = "EXIF - " & System.IO.Path.GetFileName(sImgPath)
            LoadTags()
        Catch ex As Exception
            ' LoadTags wraps every failure as the 8202 ApplicationException, so this shows the
            ' wrapper's message, not the inner cause.
            txValue.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' One row per tag: its name (or number) and its value as text; the row's Tag holds the property.
    ''' </summary>
    Private Sub LoadTags()
        Try
            ' Clearing first keeps a repeated load from doubling the rows.
            lstExif.Items.Clear()
            txValue.Text = ""
            For Each tProp As ExifUtils.Exif.ExifProperty In ExifUtils.Exif.IO.ExifReader.GetExifData(sImgPath)
                Dim lvItem As New ListViewItem(tProp.Tag.ToString)
                lvItem.SubItems.Add(tProp.DisplayValue)
                lvItem.Tag = tProp
                lstExif.Items.Add(lvItem)
            Next
            ' An empty tag list is not an error: the list stays empty and only this note appears.
            If lstExif.Items.Count = 0 Then txValue.Text = "No EXIF information found (8201)"
        Catch ex As Exception
            Throw New ApplicationException("EXIF Read Failure (8202)", ex)
        End Try
    End Sub

    Private Sub lstExif_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstExif.SelectedIndexChanged
        Try
            ' With no row selected (the change event also fires on deselection), txValue keeps its
            ' last text.
            If lstExif.SelectedItems.Count = 1 Then
                ' Every row's Tag is set in LoadTags, so this cast holds for any row.
                Dim tProp As ExifUtils.Exif.ExifProperty = CType(lstExif.SelectedItems(0).Tag, ExifUtils.Exif.ExifProperty)
                txValue.Text = tProp.DisplayValue
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click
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
                ' Form at (100,50), press at screen (130,60), move to (150,80): the form goes to
                ' (120,70).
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
