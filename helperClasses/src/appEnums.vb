''' <summary>
''' Option values as the defaults form compares them.
''' </summary>
Public Class appEnums
    Public Enum enumWGrapicSize As Integer
        SxL = 0
        SxXL = 1
        SxMd = 2
        SxS = 3
    End Enum
    Public Enum enumMediaType As Integer
        Folder = 0
        RemoveMedia = 1
        CDDVD = 2
    End Enum
    Public Enum enumDateType As Integer
        FileDate = 2
    End Enum
End Class
