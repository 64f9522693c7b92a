''' <summary>
''' Source media kinds as stored in clsFlSrchOptions.MediaType.
''' </summary>
Public Class cFileSelectOptions
    Public Enum MEDIATYPE As Integer
        HARDDRIVE = 0
    End Enum
End Class
