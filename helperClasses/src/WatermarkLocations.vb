''' <summary>
''' Watermark cells as stored in clsWMarkOptions.WatermarkLocation; 0 is bottom right.
''' </summary>
Public Enum WatermarkLocations As Integer
    TopLeft = 1
    TopCenter = 2
    TopRight = 3
    MiddleLeft = 4
    MiddleCenter = 5
    MiddleRight = 6
    BottomLeft = 7
    BottomCenter = 8
End Enum
