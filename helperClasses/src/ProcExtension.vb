''' <summary>
''' One extension of the processing list: ".jpg" for the search pattern "*.jpg", and whether it is processed.
''' </summary>
<Serializable()> Public Class ProcExtension

    Private sProcessingExtension As String = ""

    Public Property Selected As Boolean = False

    Public Sub New(ByVal sSearchExt As String, ByVal bSelected As Boolean)
        sProcessingExtension = sSearchExt.TrimStart("*"c)
        Selected = bSelected
    End Sub

    Public ReadOnly Property ProcessingExtension As String
        Get
            Return sProcessingExtension
        End Get
    End Property

End Class
