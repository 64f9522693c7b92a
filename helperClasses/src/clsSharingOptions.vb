''' <summary>
''' Settings of a share set: where the copies go and whether they are watermarked.
''' </summary>
<Serializable()> Public Class clsSharingOptions

    Private sTargetFolder As String = ""

    Public Property Watermark As Boolean = False
    ''' <summary>
    ''' True = process a share set instead of the photos themselves.
    ''' </summary>
    Public Property CreateShareSet As Boolean = False

    Public Property TargetFolder As String
        Get
            If IsNothing(sTargetFolder) Then sTargetFolder = ""
            Return sTargetFolder
        End Get
        Set(ByVal value As String)
            sTargetFolder = value
        End Set
    End Property

End Class
