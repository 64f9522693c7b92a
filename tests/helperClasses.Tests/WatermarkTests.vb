Imports System.Drawing
Imports System.IO
Imports Xunit

Public Class WatermarkTests
    Implements IDisposable

    ''' <summary>
    ''' Supplies the folder that gray.png is written to and is disposed with the test class.
    ''' </summary>
    Private ReadOnly oFiles As New ExifTestFiles

    <Fact>
    Public Sub WatermarkChangesPixelsOnlyInChosenCell()
        Dim sPath As String = Path.Combine(oFiles.sDir, "gray.png")
        ' Every pixel starts as Color.Gray, so any pixel whose ARGB value differs afterwards was
        ' drawn by the watermark.
        Using bmp As New Bitmap(90, 90)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Gray)
            End Using
            bmp.Save(sPath, Imaging.ImageFormat.Png)
        End Using
        ' Location 0 is the bottom-right cell; Medium (2) fits inside one cell.
        Dim oOpts As New Global.helperClasses.clsWMarkOptions With {.CustomText = "MARK", .WatermarkLocation = 0, .WatermarkSize = 2, .Opacity = 1, .FontColor = Color.White}
        Dim iChanged As Integer = 0
        Using oStamped As Bitmap = CType(photoBranding.clsWMarkHelper.StampWatermark(sPath, oOpts), Bitmap)
            For x As Integer = 0 To 89
                For y As Integer = 0 To 89
                    If oStamped.GetPixel(x, y).ToArgb <> Color.Gray.ToArgb Then
                        ' On this 90 x 90 image the bottom-right cell covers x and y from 60 to
                        ' 89, the last third of each side, so a change anywhere else fails.
                        Assert.True(x >= 60 AndAlso y >= 60, "changed pixel outside the cell at " & x & "," & y)
                        iChanged += 1
                    End If
                Next
            Next
        End Using
        ' More than 20 changed pixels shows that text was actually drawn, not only that nothing
        ' was drawn outside the cell.
        Assert.True(iChanged > 20)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oFiles.Dispose()
    End Sub
End Class
