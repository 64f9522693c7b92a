''' <summary>
''' One deletion of a photo: where the hidden copy went and when.
''' </summary>
<Serializable()> Public Class clsRestoreInfo

    Private sArchivePath As String = ""

    Public Property DeletionDate As Date = Nothing

    Public Property ArchivePath As String
        Get
            If IsNothing(sArchivePath) Then sArchivePath = ""
            Return sArchivePath
        End Get
        Set(ByVal value As String)
            sArchivePath = value
        End Set
    End Property

End Class
