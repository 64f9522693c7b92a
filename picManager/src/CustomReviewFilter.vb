''' <summary>
''' Holds twelve public Boolean flags and no logic of its own; a new instance starts with ShowAll
''' set to True and the other eleven set to False.
''' </summary>
Public Class CustomReviewFilter
    Public ShowAll As Boolean = True
    Public ShowOKs As Boolean = False
    Public ShowRotated As Boolean = False
    Public ShowRotateFailed As Boolean = False
    Public ShowSkippedExists As Boolean = False
    Public ShowSkippedDeleted As Boolean = False
    Public ShowWatermark As Boolean = False
    Public ShowWatermarkFailed As Boolean = False
    Public ShowResized As Boolean = False
    Public ShowResizeFailed As Boolean = False
    Public ShowProcErrors As Boolean = False
    Public ShowNoReviewedOnly As Boolean = False
End Class
