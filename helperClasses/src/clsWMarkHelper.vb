Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO

Namespace Global.photoBranding

    ''' <summary>
    ''' Stamps the watermark of a clsWMarkOptions on a photo.
    ''' </summary>
    Public Class clsWMarkHelper

        ''' <summary>
        ''' A new image of the photo at sPath with the options' text (macros filled from the photo)
        ''' or graphic file drawn in the chosen cell, at the chosen size and opacity. The file is not
        ''' locked; the caller saves and disposes the image.
        ''' </summary>
        Public Shared Function StampWatermark(ByVal sPath As String, ByVal oOptions As helperClasses.clsWMarkOptions) As Image
            ' Reads the photo from a byte copy so the file stays unlocked, copies it with its EXIF
            ' items into a new bitmap, then draws either a scaled graphic or a text path into one
            ' cell of a 3x3 grid. The area is a WatermarkSize share of the picture less a margin
            ' on each side. Both kinds of mark are scaled uniformly to fit it before CellPosition
            ' places them. Opacity drives a colour matrix for graphics and the brush and glow
            ' alpha for text, and failures surface as one ApplicationException with code 2401.
            Try
                Dim oPic As Bitmap
                Using ms As New MemoryStream(File.ReadAllBytes(sPath))
                    Using oSrc As Image = Image.FromStream(ms)
                        ' The Bitmap copy has 32-bit ARGB pixels that outlive the disposed stream,
                        ' so Graphics.FromImage works even for indexed sources. It carries no
                        ' metadata, so the loop copies the items back, skipping any the bitmap
                        ' rejects.
                        oPic = New Bitmap(oSrc)
                        For Each oItem As PropertyItem In oSrc.PropertyItems
                            Try : oPic.SetPropertyItem(oItem) : Catch pex As Exception : End Try
                        Next
                    End Using
                End Using

                ' The area is a share of the picture, by WatermarkSize: 1 Max, 0 Large, 2 Medium, 3 Small.
                Dim dShare As Double
                Select Case oOptions.WatermarkSize
                    Case 1 : dShare = 0.9
                    Case 2 : dShare = 0.33
                    Case 3 : dShare = 0.2
                    Case Else : dShare = 0.5
                End Select
                ' The margin is 2% of the shorter side and at least 2 px: a 4000x3000 photo gives
                ' 60.
                Dim iMargin As Integer = Math.Max(2, CInt(Math.Min(oPic.Width, oPic.Height) * 0.02))
                ' Large (0.5) on 4000x3000 with a 60 px margin gives a 1880x1380 area.
                Dim oArea As New SizeF(CSng(oPic.Width * dShare - 2 * iMargin), CSng(oPic.Height * dShare - 2 * iMargin))
                ' Opacity is clamped to 0..1 first; 0.5 gives 127.5, which CInt rounds to even,
                ' 128.
                Dim iAlpha As Integer = CInt(Math.Max(0, Math.Min(1, oOptions.Opacity)) * 255)

                Using g As Graphics = Graphics.FromImage(oPic)
                    g.SmoothingMode = SmoothingMode.AntiAlias
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    ' The graphic is used when chosen or when there is no text, but only if its
                    ' file exists; otherwise the text branch runs.
                    Dim bGraphic As Boolean = (oOptions.UseGraphicsFile OrElse oOptions.CustomText.Trim.Length = 0) AndAlso File.Exists(oOptions.GraphicsFilePath)
                    If bGraphic Then
                        Using msMark As New MemoryStream(File.ReadAllBytes(oOptions.GraphicsFilePath))
                            Using oMark As Image = Image.FromStream(msMark)
                                ' A 500x200 logo in a 1880x1380 area scales by min(3.76, 6.9) =
                                ' 3.76 to 1880x752, keeping its aspect ratio.
                                Dim dScale As Double = Math.Min(oArea.Width / oMark.Width, oArea.Height / oMark.Height)
                                Dim oSize As New Size(Math.Max(1, CInt(oMark.Width * dScale)), Math.Max(1, CInt(oMark.Height * dScale)))
                                Dim oAt As Point = CellPosition(oOptions.WatermarkLocation, oPic.Size, oSize, iMargin)
                                ' Matrix33 scales the alpha channel, so the mark's own
                                ' transparency is multiplied by the opacity.
                                Dim oMatrix As New ColorMatrix With {.Matrix33 = iAlpha / 255.0F}
                                Using oAttr As New ImageAttributes
                                    oAttr.SetColorMatrix(oMatrix)
                                    g.DrawImage(oMark, New Rectangle(oAt, oSize), 0, 0, oMark.Width, oMark.Height, GraphicsUnit.Pixel, oAttr)
                                End Using
                            End Using
                        End Using
                    Else
                        Dim sText As String = oOptions.MacroTranslation(New EXIF_Helper.clsExtendedInfo(sPath, True, Nothing)).Trim
                        If sText.Length > 0 Then
                            Using oPath As New GraphicsPath
                                ' Drawn at 100 em, then scaled to fit the area.
                                oPath.AddString(sText, oOptions.fntFont.FontFamily, CInt(oOptions.fntFont.Style), 100, New Point(0, 0), StringFormat.GenericTypographic)
                                ' The ink bounds of the path need not start at 0,0, so their
                                ' offset is removed before the text is placed.
                                Dim oBounds As RectangleF = oPath.GetBounds()
                                Dim dScale As Single = CSng(Math.Min(oArea.Width / oBounds.Width, oArea.Height / oBounds.Height))
                                Dim oSize As New Size(Math.Max(1, CInt(oBounds.Width * dScale)), Math.Max(1, CInt(oBounds.Height * dScale)))
                                Dim oAt As Point = CellPosition(oOptions.WatermarkLocation, oPic.Size, oSize, iMargin)
                                Using oMatrix As New Matrix
                                    ' Matrix calls prepend, so points are first shifted so the box
                                    ' starts at the origin, then scaled, then moved to the cell.
                                    ' This order keeps the offsets out of the scaling.
                                    oMatrix.Translate(oAt.X, oAt.Y)
                                    oMatrix.Scale(dScale, dScale)
                                    oMatrix.Translate(-oBounds.X, -oBounds.Y)
                                    oPath.Transform(oMatrix)
                                End Using
                                If oOptions.UseGlow Then
                                    ' The glow strokes the outline at half the text alpha and a
                                    ' sixth of the fitted height wide. It is drawn before the
                                    ' fill, so the fill covers its inner half.
                                    Using oGlow As New Pen(Color.FromArgb(iAlpha \ 2, oOptions.GlowColor), Math.Max(2, oSize.Height / 6.0F))
                                        oGlow.LineJoin = LineJoin.Round
                                        g.DrawPath(oGlow, oPath)
                                    End Using
                                End If
                                Using oBrush As New SolidBrush(Color.FromArgb(iAlpha, oOptions.FontColor))
                                    g.FillPath(oBrush, oPath)
                                End Using
                            End Using
                        End If
                    End If
                End Using
                Return oPic
            Catch ex As Exception
                Throw New ApplicationException(ex.Message & " - while stamping the watermark (2401)")
            End Try
        End Function

        ''' <summary>
        ''' Top-left corner of a mark of oMark size in cell iLocation: 1 TL, 2 TC, 3 TR, 4 ML, 5 MC,
        ''' 6 MR, 7 BL, 8 BC, 0 (or any other) BR.
        ''' </summary>
        Private Shared Function CellPosition(ByVal iLocation As Integer, ByVal oPic As Size, ByVal oMark As Size, ByVal iMargin As Integer) As Point
            Try
                ' Codes 1 to 8 fill the grid row by row, e.g. 6 gives column 2, row 1; any other
                ' code keeps column 2, row 2.
                Dim iCol As Integer = 2, iRow As Integer = 2
                If iLocation >= 1 AndAlso iLocation <= 8 Then
                    iCol = (iLocation - 1) Mod 3
                    iRow = (iLocation - 1) \ 3
                End If
                ' A mark 1880 wide on a picture 4000 wide with margin 60 gives an x of 60, 1060 or
                ' 2060.
                Dim aX() As Integer = {iMargin, (oPic.Width - oMark.Width) \ 2, oPic.Width - oMark.Width - iMargin}
                Dim aY() As Integer = {iMargin, (oPic.Height - oMark.Height) \ 2, oPic.Height - oMark.Height - iMargin}
                Return New Point(aX(iCol), aY(iRow))
            Catch ex As Exception
                Return New Point(iMargin, iMargin)
            End Try
        End Function

    End Class

End Namespace
