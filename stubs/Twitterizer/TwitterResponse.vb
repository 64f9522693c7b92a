' Stand-in for Twitterizer's TwitterResponse(Of T), RequestResult and RateLimiting: the answer
' of every call to the local Twitter stand-in (see LocalTwitter.vb).

''' <summary>
'''     Outcome of a call; anything but Success is a refusal explained by ErrorMessage.
''' </summary>
Public Enum RequestResult
    Success = 0
    BadRequest = 1
    Unauthorized = 2
    FileNotFound = 3
    RateLimited = 4
    Unknown = 5
End Enum

''' <summary>
'''     Calls allowed and left in the current window of one resource, and when the window ends (UTC).
''' </summary>
Public Class RateLimiting
    Public Property Total As Integer = 0
    Public Property Remaining As Integer = 0
    Public Property ResetDate As DateTime = New DateTime
End Class

Public Class TwitterResponse(Of T)
    Public Property Result As RequestResult = RequestResult.Unknown
    Public Property ResponseObject As T
    Public Property RateLimiting As RateLimiting = New RateLimiting
    Public Property ErrorMessage As String = ""

    Friend Shared Function Refused(ByVal eResult As RequestResult, ByVal sMessage As String, ByVal oLimit As RateLimiting) As TwitterResponse(Of T)
        Dim oResp As New TwitterResponse(Of T)
        oResp.Result = eResult
        oResp.ErrorMessage = sMessage
        If Not IsNothing(oLimit) Then oResp.RateLimiting = oLimit
        Return oResp
    End Function

    Friend Shared Function Succeeded(ByVal oObject As T, ByVal oLimit As RateLimiting) As TwitterResponse(Of T)
        Dim oResp As New TwitterResponse(Of T)
        oResp.Result = RequestResult.Success
        oResp.ResponseObject = oObject
        oResp.RateLimiting = oLimit
        Return oResp
    End Function
End Class
