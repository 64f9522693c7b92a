' Handles the photoManager form's events for the processing-options area and the main screen. It
' swaps button images on hover and press, and switches among three option tabs using the shared
' iProcOptionsTAB value. It owner-draws the extension list and keeps it in step with
' ProcessingOptions.ProcessingExtensionList. It also picks the watermark font, serves the e-mail
' and tweet menu items, turns EXIF GPS tags into a decimal "lat, long" string, collects file node
' names from the source tree, and builds the photo title macro. Most handlers wrap their work in a
' Try with an empty Catch, so a failure leaves the screen as it was and shows no message.
Imports System.IO
Imports System.Xml.XPath

Imports velbeVel.cdwLic
Imports helperClasses.commLib
Imports helperClasses.clsSimpleLogger
Imports helperClasses.clsMinimumShellIntegration

Imports photoBranding.Watermark
Imports photoBranding.clsPBrand

Imports EXIF_Helper
Imports ExifLib
Imports ExifUtils

Imports Twitterizer.TwitterErrorCollection

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region "Mouse Over/Out Events"

    ''' <summary>
    ''' Shows the pressed image only when ValidFileSelected(True) returns a non-empty string, so
    ''' without a valid selection the button keeps its normal look.
    ''' </summary>
    Private Sub picWatermark_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWatermark.MouseDown
        Try

            Dim tField As String = ValidFileSelected(True)

            If tField.Length > 0 Then

                Dim tbtn As PictureBox = CType(sender, PictureBox)
                tbtn.Image = My.Resources.bntWatermark30MClick

            End If

        Catch ex As Exception


        End Try


    End Sub

    ''' <summary>
    ''' Hover image follows the same rule as MouseDown: it appears only when ValidFileSelected(True)
    ''' returns a non-empty string.
    ''' </summary>
    Private Sub picWatermark_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWatermark.MouseEnter
        Try

            Dim tField As String = ValidFileSelected(True)

            If tField.Length > 0 Then

                Dim tbtn As PictureBox = CType(sender, PictureBox)
                tbtn.Image = My.Resources.bntWatermark30MOver

            End If

        Catch ex As Exception


        End Try

    End Sub


    ''' <summary>
    ''' Restores the normal image whatever the selection state, so a hover or press image never
    ''' stays behind; there is no Try because the handler is wired only to picWatermark, a
    ''' PictureBox.
    ''' </summary>
    Private Sub picWatermark_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWatermark.MouseLeave

        Dim tbtn As PictureBox = CType(sender, PictureBox)
        tbtn.Image = My.Resources.bntWatermark30


    End Sub

#End Region

    ''' <summary>
    ''' Copies a checkbox change in the list into the matching ProcessingExtensionList entry, which
    ''' is found by the ListViewItem's Name.
    ''' </summary>
    Private Sub lstProcExt_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lstProcExt.ItemChecked

        Try

            ' Each item Name must be a key of ProcessingExtensionList; a missing key throws and is
            ' swallowed. Comparing first turns a repeated event with an unchanged state into a
            ' no-op, so UpdateCheckedCount runs only on a real change.
            If ProcessingOptions.ProcessingExtensionList(e.Item.Name).Selected <> e.Item.Checked Then
                ProcessingOptions.ProcessingExtensionList(e.Item.Name).Selected = Not ProcessingOptions.ProcessingExtensionList(e.Item.Name).Selected
                UpdateCheckedCount()
            End If

        Catch ex As Exception

        End Try

    End Sub


    Private Sub lstProcExt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProcExt.LostFocus


    End Sub

    Private Sub lstProcExt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProcExt.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Paints each column header as default background plus the header text, centered and in bold
    ''' LightSlateGray.
    ''' </summary>
    Private Sub lstProcExt_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lstProcExt.DrawColumnHeader

        Try

            Dim tlv As ListView = CType(sender, ListView)

            '-- initialize stringformat class
            Dim tsf As StringFormat = New StringFormat

            ' Centering on both axes places the text in the middle of e.Bounds, the header cell.
            tsf.Alignment = StringAlignment.Center
            tsf.LineAlignment = StringAlignment.Center

            Dim tfont As System.Drawing.Font

            e.DrawBackground()
            ' The bold font is built from the list's own font name and size, so header text tracks
            ' the list font.
            tfont = New Font(tlv.Font.Name, tlv.Font.Size, FontStyle.Bold)

            Dim tfnt As System.Drawing.Font = New System.Drawing.Font("Seqoe UI", 8, FontStyle.Regular)
            If tfnt.Name = "Segoe" Then
                tfont.Dispose()
                tfont = New Font("Seqoe", tlv.Font.Size, FontStyle.Bold)
            End If

            e.Graphics.DrawString(e.Header.Text, tfont, Brushes.LightSlateGray, e.Bounds, tsf)
            ' These GDI objects are created anew on every header paint, so each one is disposed
            ' before the handler returns.
            tfont.Dispose()
            tfnt.Dispose()
            tsf.Dispose()

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Draws nothing; every cell, including the first column and its checkbox image, is painted in
    ''' lstProcExt_DrawSubItem.
    ''' </summary>
    Private Sub lstProcExt_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lstProcExt.DrawItem

        Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Paints one cell: a background and the subitem text, then a custom checkbox image when the
    ''' list has CheckBoxes on.
    ''' </summary>
    Private Sub lstProcExt_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lstProcExt.DrawSubItem

        Try

            Dim tlv As ListView = CType(sender, ListView)

            Dim tRect As Rectangle
            Dim tcolorStart As Color
            Dim tcolorEnd As Color

            If e.Bounds.X = 0 Then
                tRect = New Drawing.Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
            Else
                tRect = e.Bounds
            End If


            ' A selected row gets a vertical gradient from LightSlateGray at the top to
            ' DarkSlateGray at the bottom, with PaleTurquoise text. The brush is disposed right
            ' after the fill.
            If e.Item.Selected Then
                tcolorStart = Color.LightSlateGray
                tcolorEnd = Color.DarkSlateGray

                Dim tmyBrush As System.Drawing.Drawing2D.LinearGradientBrush = _
                New System.Drawing.Drawing2D.LinearGradientBrush(tRect, tcolorStart, tcolorEnd, Drawing2D.LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(tmyBrush, tRect)
                tmyBrush.Dispose()

                Using tFnt As New System.Drawing.Font(tlv.Font.Name, tlv.Font.Size, FontStyle.Regular)
                    e.Graphics.DrawString(e.SubItem.Text, tFnt, Brushes.PaleTurquoise, tRect)
                End Using
            Else
                ' An unselected row gets a plain white fill with DarkSlateGray text in the list's
                ' regular font.
                tcolorStart = Color.White

                Dim myBrush As New SolidBrush(tcolorStart)
                e.Graphics.FillRectangle(myBrush, tRect)
                myBrush.Dispose()


                Using tFnt As New System.Drawing.Font(tlv.Font.Name, tlv.Font.Size, FontStyle.Regular)
                    e.Graphics.DrawString(e.SubItem.Text, tFnt, Brushes.DarkSlateGray, tRect)
                End Using
            End If

            ' Draw checkbox
            If tlv.CheckBoxes Then
                ' Only the cell whose SubItem bounds start at X = 0 gets the checkbox. The image
                ' is a fixed 15x15, placed 3 px right and 1 px down from the cell's top-left
                ' corner, and it is chosen from e.Item.Checked.
                Dim tChkRect As Rectangle = e.SubItem.Bounds()

                If tChkRect.X = 0 Then 'this is the first column to draw...
                    Dim tItemRect As Rectangle = e.Bounds
                    tItemRect.Width = 15
                    tItemRect.Height = 15

                    If e.Item.Checked Then
                        e.Graphics.DrawImage(My.Resources.che18_60_Checked, New Rectangle(tItemRect.X + 3, tItemRect.Y + 1, 15, 15))
                    Else
                        e.Graphics.DrawImage(My.Resources.chkBox18UnCheck, New Rectangle(tItemRect.X + 3, tItemRect.Y + 1, 15, 15))
                    End If
                End If  'first column i.e. selection column
            End If   'If tlv.CheckBoxes Then


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Puts the button's normal image back, replacing the pressed image set on MouseDown, then
    ''' opens a font picker for the watermark.
    ''' </summary>
    Private Sub picFontSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMFontSelect.Click

        Try

            Dim tbtn As PictureBox = CType(sender, PictureBox)
            tbtn.Image = My.Resources.btnFont30

            Dim ofdSelect As FontDialog = New FontDialog()

            ' Setting MinSize and MaxSize both to 10 limits the dialog to 10-point sizes, so only
            ' face and style are really chosen.
            ofdSelect.MaxSize = 10
            ofdSelect.MinSize = 10

            If ofdSelect.ShowDialog() = DialogResult.OK Then

                ' The chosen Font is stored in the watermark options before SynchProcOptions is
                ' called; on Cancel nothing changes.
                ProcessingOptions.WatermarkOptions.fntFont = ofdSelect.Font
                SynchProcOptions()

            End If 'OFD dialog result

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Selects tab one: its tab image and light label color are set, iProcOptionsTAB is updated,
    ''' and only panel one is left visible.
    ''' </summary>
    Private Sub lbStab01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab01.Click
        Try
            ' iProcOptionsTAB holds the current tab, TAB01 to TAB03. Clicking the tab that is
            ' already current hits the empty case and does nothing.
            Select Case iProcOptionsTAB
                Case TAB01
                Case TAB02, TAB03

                    panSTabProcOpt01.BackgroundImage = My.Resources.STub01
                    lbStab01.ForeColor = Color.FromArgb(255, 142, 199, 208)
                    iProcOptionsTAB = TAB01

                    ' The other panels are hidden and their tab images and label colors reset
                    ' before panel one is shown. DoEvents lets those pending repaints run first,
                    ' so two panels never show at once.
                    panProcPanel02.Visible = False
                    panProcPanel03.Visible = False

                    panSTabProcOpt02.BackgroundImage = My.Resources.stubNoSelect02
                    panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02

                    lbStab02.ForeColor = Color.FromArgb(255, 18, 35, 46)
                    lbStab03.ForeColor = Color.FromArgb(255, 18, 35, 46)

                    Application.DoEvents()
                    panProcPanel01.Visible = True

            End Select

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The pressed image is applied only when another tab is current, so the selected tab keeps its
    ''' selected image.
    ''' </summary>
    Private Sub lbStab01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbStab01.MouseDown
        Try

            Select Case iProcOptionsTAB
                Case TAB01

                Case TAB02, TAB03

                    panSTabProcOpt01.BackgroundImage = My.Resources.stubNoSelect01_MClick

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The hover image and dark fore color are applied only when tab one is not current.
    ''' </summary>
    Private Sub lbStab01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab01.MouseEnter
        Try

            Select Case iProcOptionsTAB
                Case TAB01

                Case TAB02, TAB03

                    panSTabProcOpt01.BackgroundImage = My.Resources.stubNoSelect01_MOver
                    panSTabProcOpt01.ForeColor = Color.FromArgb(255, 18, 35, 46)

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Restores the unselected image only when tab one is not current, so leaving the selected tab
    ''' does not overwrite its selected image.
    ''' </summary>
    Private Sub lbStab01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab01.MouseLeave
        Try

            Select Case iProcOptionsTAB
                Case TAB01

                Case TAB02, TAB03

                    panSTabProcOpt01.BackgroundImage = My.Resources.stubNoSelect01

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Selects tab two. The TAB01 and TAB03 branches run the same steps: set the tab's image and
    ''' color, store TAB02, hide panels one and three, reset their tab visuals, then show panel two
    ''' after DoEvents.
    ''' </summary>
    Private Sub lbStab02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab02.Click
        Try
            Select Case iProcOptionsTAB
                Case TAB02

                Case TAB01

                    panSTabProcOpt02.BackgroundImage = My.Resources.STub02
                    lbStab02.ForeColor = Color.FromArgb(255, 142, 199, 208)
                    iProcOptionsTAB = TAB02

                    panProcPanel01.Visible = False
                    panProcPanel03.Visible = False

                    panSTabProcOpt01.BackgroundImage = My.Resources.stubNoSelect01
                    panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02

                    lbStab01.ForeColor = Color.FromArgb(255, 18, 35, 46)
                    lbStab03.ForeColor = Color.FromArgb(255, 18, 35, 46)

                    Application.DoEvents()
                    panProcPanel02.Visible = True


                Case TAB03

                    panSTabProcOpt02.BackgroundImage = My.Resources.STub02
                    lbStab02.ForeColor = Color.FromArgb(255, 142, 199, 208)
                    iProcOptionsTAB = TAB02

                    panProcPanel01.Visible = False
                    panProcPanel03.Visible = False

                    panSTabProcOpt01.BackgroundImage = My.Resources.stubNoSelect01
                    panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02

                    lbStab01.ForeColor = Color.FromArgb(255, 18, 35, 46)
                    lbStab03.ForeColor = Color.FromArgb(255, 18, 35, 46)

                    Application.DoEvents()
                    panProcPanel02.Visible = True

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Pressed image for tab two, shown only while tab one or three is current.
    ''' </summary>
    Private Sub lbStab02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbStab02.MouseDown
        Try

            Select Case iProcOptionsTAB
                Case TAB02

                Case TAB01, TAB03

                    panSTabProcOpt02.BackgroundImage = My.Resources.stubNoSelect02_MClick

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hover image for tab two, shown only while it is not the current tab.
    ''' </summary>
    Private Sub lbStab02_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab02.MouseEnter
        Try

            Select Case iProcOptionsTAB
                Case TAB02

                Case TAB01, TAB03

                    panSTabProcOpt02.BackgroundImage = My.Resources.stubNoSelect02_MOver

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Puts back tab two's unselected image unless tab two is current.
    ''' </summary>
    Private Sub lbStab02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab02.MouseLeave
        Try

            Select Case iProcOptionsTAB
                Case TAB02

                Case TAB01, TAB03

                    panSTabProcOpt02.BackgroundImage = My.Resources.stubNoSelect02

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Selects tab three with the same steps as the other tabs. Panels one and two are hidden
    ''' before panel three is shown, and tab two's tab is reset to the shared stubNoSelect02 image.
    ''' </summary>
    Private Sub lbStab03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab03.Click
        Try
            Select Case iProcOptionsTAB
                Case TAB03

                Case TAB01, TAB02

                    panSTabProcOpt03.BackgroundImage = My.Resources.STub03
                    lbStab03.ForeColor = Color.FromArgb(255, 142, 199, 208)
                    iProcOptionsTAB = TAB03

                    panProcPanel01.Visible = False
                    panProcPanel02.Visible = False

                    panSTabProcOpt01.BackgroundImage = My.Resources.stubNoSelect01
                    panSTabProcOpt02.BackgroundImage = My.Resources.stubNoSelect02

                    lbStab01.ForeColor = Color.FromArgb(255, 18, 35, 46)
                    lbStab02.ForeColor = Color.FromArgb(255, 18, 35, 46)

                    panProcPanel03.Visible = True

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Tab three reuses tab two's stubNoSelect02 image set. Its press, hover and leave handlers act
    ''' only while tab two is current, so with tab one current these three handlers leave the image
    ''' unchanged.
    ''' </summary>
    Private Sub lbStab03_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbStab03.MouseDown
        Try

            Select Case iProcOptionsTAB
                Case TAB03

                Case TAB02

                    panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02_MClick

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbStab03_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab03.MouseEnter
        Try

            Select Case iProcOptionsTAB
                Case TAB03

                Case TAB02

                    panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02_MOver

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lbStab03_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab03.MouseLeave
        Try

            Select Case iProcOptionsTAB
                Case TAB03

                Case TAB02

                    panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02

            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Pressed look for the font button; the Click handler later sets it back to the normal image.
    ''' </summary>
    Private Sub picFontSelect_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWMFontSelect.MouseDown
        Try

            Dim tbtn As PictureBox = CType(sender, PictureBox)
            tbtn.Image = My.Resources.btnFont30_MClick

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hover look for the font button, undone by MouseLeave.
    ''' </summary>
    Private Sub picFontSelect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMFontSelect.MouseEnter
        Try

            Dim tbtn As PictureBox = CType(sender, PictureBox)
            tbtn.Image = My.Resources.btnFont30_MOver

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Restores the font button's normal image when the pointer leaves.
    ''' </summary>
    Private Sub picFontSelect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picWMFontSelect.MouseLeave
        Try

            Dim tbtn As PictureBox = CType(sender, PictureBox)
            tbtn.Image = My.Resources.btnFont30

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hands a fixed address to commLib.ShellOpen; any failure to open it is ignored.
    ''' </summary>
    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click
        Try

            commLib.ShellOpen("http://www.brightlake.example")

        Catch ex As Exception

        End Try

    End Sub



    Private Sub lbDragBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDragBar.Click


    End Sub

    ''' <summary>
    ''' Turns one GPS EXIF property into decimal text by parsing its DisplayValue with
    ''' GpsCoordinate.Parse and returning Value.ToString. Any parse failure yields an empty string,
    ''' not an exception.
    ''' </summary>
    Public Function GetDecimalGPS(ByVal tProp As ExifUtils.Exif.ExifProperty) As String

        Try

            Dim cgc As GpsCoordinate = GpsCoordinate.Parse(tProp.DisplayValue)

            Return cgc.Value.ToString

        Catch ex As Exception

            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Builds a "latitude, longitude" decimal string from an image's GPS EXIF tags, or returns an
    ''' empty string when the tags cannot be read.
    ''' </summary>
    Private Function GetGPSLocation(ByVal tImg As Image) As String

        Try
            ' Declared with upper bound 3, so the array holds exactly the four tags requested from
            ' ExifReader.GetExifData.
            Dim ExifGPSTags(3) As Exif.ExifTag
            ExifGPSTags(0) = Exif.ExifTag.GPSLatitudeRef
            ExifGPSTags(1) = Exif.ExifTag.GPSLatitude
            ExifGPSTags(2) = Exif.ExifTag.GPSLongitudeRef
            ExifGPSTags(3) = Exif.ExifTag.GPSLongitude

            Dim tExifGPSData As Exif.ExifPropertyCollection = Exif.IO.ExifReader.GetExifData(tImg, ExifGPSTags)

            ' All four tags must come back. With any one missing, the hemisphere letters or the
            ' coordinates would be incomplete, so an empty string is returned.
            If tExifGPSData.Count < 4 Then
                Return ""
            End If

            ' A reference of "S" or "W" puts a minus sign before that coordinate. For example, "S"
            ' with latitude text "33.5", then "E" with "151.2", gives "-33.5, 151.2". A coordinate
            ' that fails to parse adds nothing, so the sign and separator can still appear.
            Dim tLoc As String = ""

            'Location
            If tExifGPSData.Item(Exif.ExifTag.GPSLatitudeRef).Value = "S" Then
                tLoc &= "-"
            End If
            tLoc &= GetDecimalGPS(tExifGPSData.Item(Exif.ExifTag.GPSLatitude))
            tLoc &= ", "
            If tExifGPSData.Item(Exif.ExifTag.GPSLongitudeRef).Value = "W" Then
                tLoc &= "-"
            End If
            tLoc &= GetDecimalGPS(tExifGPSData.Item(Exif.ExifTag.GPSLongitude))

            Return tLoc

        Catch ex As Exception

            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Any exception from SendEmail ends up here and its message is shown in the status bar.
    ''' </summary>
    Private Sub mnuEMailUs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEMailUs.Click
        Try

            SendEmail()

        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Tries to start the default mail client with a fixed recipient. The subject and body carry
    ''' the product name and version, and the body starts with three blank lines.
    ''' </summary>
    Private Sub SendEmail()
        Try

            Dim tDest As String = "support@brightlake.example"
            Dim tSubj As String = "Tech support request for: " & My.Application.Info.ProductName
            Dim tBody As String = ""

            tBody = vbCrLf & vbCrLf & vbCrLf & _
                "This EMail has been generated by " & _
                My.Application.Info.ProductName & " - v. " & My.Application.Info.Version.ToString

            ' When OpenEmail returns False, a custom message box is shown instead. Its web-contact
            ' link and OK button are active, Cancel is disabled, and the second message line is
            ' hidden.
            If Not OpenEmail(tDest, tSubj, tBody) Then

                Dim fMsg As New fCustomMsg

                fMsg.lbMsg01.Text = "If your default email application did not start, please use the link below to 'Contact Us' via web email. If you have an intrnet access, our website will be automatically open in your browser."

                '-- Web Link
                fMsg.lnkCylaZa.Visible = True

                '-- OK Button
                fMsg.picOK.Enabled = True
                fMsg.picOK.Image = My.Resources.btnOK_CheckGreen30

                '-- Close Button
                fMsg.picCancel.Enabled = False
                fMsg.picCancel.Image = My.Resources.btnCancel_XRed30_Disabled

                '-- Second Line Message
                fMsg.lbMsg02.Visible = False

                '-- Dragbar
                fMsg.lbDragBar.Text = "Send EMail To Brightlake Software"

                fMsg.ShowDialog()
                fMsg.Dispose()

            End If

        Catch ex As Exception
            ' Rethrows to the caller, so mnuEMailUs_Click can show the message in the status bar.
            Throw ex
        End Try

    End Sub

#Region "Menu Strip Handlers"

    ''' <summary>
    ''' Opens the tweet dialog modally while the main form is at half opacity.
    ''' </summary>
    Private Sub mnuTweetUs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTweetUs.Click

        Try

            Dim fTweetUs As New fTweetCylaZa

            ' Twitter objects are set up lazily, only when AuthorizedUsers is Nothing or empty, so
            ' repeated use does not set them up again.
            If IsNothing(AuthorizedUsers) OrElse AuthorizedUsers.Count = 0 Then
                InitializeTwitterObjects()
            End If

            ' Opacity is restored both after the dialog closes and in the Catch, so an exception
            ' does not leave the form dimmed.
            Me.Opacity = 0.5

            fTweetUs.ShowDialog()

            Me.Opacity = 1.0

            fTweetUs.Dispose()


        Catch ex As Exception

            Me.Opacity = 1.0

        End Try

    End Sub

#End Region

#Region "PhotoManagerProcessing"
    ''' <summary>
    ''' Returns the names of checked file nodes under the first root node of trvSourceFiles. If the
    ''' tree has no root, the exception is swallowed and the function returns Nothing, so callers
    ''' must handle that as well as an empty list.
    ''' </summary>
    Friend Function getCheckedNodes() As Generic.List(Of String)
        Try

            Return getFileNodes(trvSourceFiles.Nodes(0), True)

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Walks tRoot depth-first. Folder nodes recurse, and file nodes add their Name key: only
    ''' checked ones when bChecked is True, all of them when it is False. Nodes with no Tag or
    ''' another NodeType are skipped.
    ''' </summary>
    Private Function getFileNodes(ByVal tRoot As TreeNode, ByVal bChecked As Boolean) As Generic.List(Of String)
        Try
            Dim tNodes As New Generic.List(Of String)

            Dim tClsTag As clsTrvTag

            For Each tNode As TreeNode In tRoot.Nodes
                If Not IsNothing(tNode.Tag) Then
                    tClsTag = CType(tNode.Tag, clsTrvTag)
                    ' Recursion keeps tree order: a folder's files are added where the folder sits
                    ' among its siblings.
                    If tClsTag.NodeType = clsTrvTag.TYPE_FOLDER Then
                        tNodes.AddRange(getFileNodes(tNode, bChecked))
                    ElseIf tClsTag.NodeType = clsTrvTag.TYPE_FILE Then
                        If bChecked Then
                            If tClsTag.NodeState = clsTrvTag.STATE_CHECKED Then tNodes.Add(tNode.Name)
                        Else
                            tNodes.Add(tNode.Name)
                        End If

                    End If
                End If

            Next

            Return tNodes

        Catch ex As Exception
            ' Any failure, such as a Tag that is not a clsTrvTag, discards the partial result and
            ' returns an empty list at that level.
            Return New Generic.List(Of String)
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Shared by the picture and its label. It toggles ConfigOptions.ShowBorwsedPhoto, mirrors the
    ''' new state in the checkbox image, then calls ShowPhoto so the view follows the flag.
    ''' </summary>
    Private Sub picShowPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                  picShowPhoto.Click, lbShowPhoto.Click
        Try

            ConfigOptions.ShowBorwsedPhoto = Not ConfigOptions.ShowBorwsedPhoto

            If ConfigOptions.ShowBorwsedPhoto Then
                picShowPhoto.Image = My.Resources.chkBox18Check
            Else
                picShowPhoto.Image = My.Resources.chkBox18UnCheck
            End If

            ShowPhoto()

        Catch ex As Exception


        End Try
    End Sub

#Region "Main Screen Photo Title Setup"

    ''' <summary>
    ''' Opens the title setup dialog. On OK it builds ProcessingOptions.EXIFOptions.SetTitleMacro
    ''' from the typed base text plus date and number tokens, shows it in txTitle, and sets an
    ''' explanatory tooltip.
    ''' </summary>
    Private Sub picSetTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSetTitle.Click
        Try

            Dim tbtn As PictureBox = CType(sender, PictureBox)
            tbtn.Image = My.Resources.btnSettings19

            Dim fTitleCreate As New fNewTitleSetup

            ' The dialog's left edge is set half its width left of the main form's left edge, and
            ' its top to the main form's vertical middle. For example, Left 400, dialog width 300,
            ' Top 100 and Height 600 give Left 250 and Top 400.
            fTitleCreate.Left = Me.Left - (fTitleCreate.Width \ 2)
            fTitleCreate.Top = Me.Top + (Me.Height \ 2)

            fTitleCreate.picOverwriteCurrent.Visible = False
            fTitleCreate.lbSetTitle.Visible = True

            fTitleCreate.oExifOpt = ProcessingOptions.EXIFOptions

            ' A clsExtendedInfo whose TakenDate is the current time is given to the dialog as
            ' oFileInfo.
            Dim ofinfo As New clsExtendedInfo
            ofinfo.TakenDate = Now()

            fTitleCreate.oFileInfo = ofinfo

            fTitleCreate.picOverwriteCurrent.Visible = True
            fTitleCreate.lbOverwriteCurrent.Visible = True

            fTitleCreate.txTitleBase.Text = ConfigOptions.EXIFOptions.LastUsedTitleBase

            Me.Opacity = 0.8

            ' Only OK rebuilds the macro; on Cancel SetTitleMacro and txTitle keep their previous
            ' values.
            If fTitleCreate.ShowDialog() = Windows.Forms.DialogResult.OK Then

                With ProcessingOptions.EXIFOptions

                    .SetTitleMacro = fTitleCreate.txTitleBase.Text

                    ' A full date uses only [^FD]. Otherwise month, day and year tokens are
                    ' appended in that fixed order for each flag set. For example, base "Trip"
                    ' with month and year on, day off and picture number on gives
                    ' "Trip[^M][^Y][^N#000]".
                    If .TitleUseFullDate Then
                        .SetTitleMacro &= "[^FD]"
                    Else
                        If .TitleUseMonth Then
                            .SetTitleMacro &= "[^M]"
                        End If

                        If .TitleUseDay Then
                            .SetTitleMacro &= "[^D]"
                        End If

                        If .TitleUseYear Then
                            .SetTitleMacro &= "[^Y]"
                        End If
                    End If

                    If .TitleAddPicNumber Then
                        .SetTitleMacro &= "[^N#000]"
                    End If

                    txTitle.Text = .SetTitleMacro

                    ' The tooltip text comes from ExplainTitleMacro applied to the finished macro,
                    ' so it matches what was just put in txTitle.
                    ttipPhManager.SetToolTip(txTitle, ExplainTitleMacro(.SetTitleMacro))

                End With

            End If

            ' Opacity is restored and the dialog disposed whether the user chose OK or not.
            Me.Opacity = 1.0
            fTitleCreate.Dispose()

        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
