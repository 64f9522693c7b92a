''' <summary>
''' Which date clsConfigOptions.UseDateType filters by.
''' </summary>
Public Enum UseType As Integer
    FileModifiedDate = 0
    DateTaken = 1
End Enum
