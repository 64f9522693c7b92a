' Stands in for the third-party ExifUtils library (ExifUtils.Exif.ExifPropertyCollection): the
' properties of one photo keyed by tag. A missing tag reads as an empty property (Value Nothing).
Namespace ExifUtils.Exif

    <Serializable()>
    Public Class ExifPropertyCollection
        Implements IEnumerable(Of ExifProperty)

        Private ReadOnly cItems As New List(Of ExifProperty)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Adds the property, replacing one with the same tag.
        ''' </summary>
        Public Sub Add(ByVal oProp As ExifProperty)
            Dim i As Integer = cItems.FindIndex(Function(p) p.Tag = oProp.Tag)
            If i >= 0 Then cItems(i) = oProp Else cItems.Add(oProp)
        End Sub

        Public Function Contains(ByVal eTag As ExifTag) As Boolean
            Return cItems.Exists(Function(p) p.Tag = eTag)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return cItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal eTag As ExifTag) As ExifProperty
            Get
                Dim oProp As ExifProperty = cItems.Find(Function(p) p.Tag = eTag)
                If IsNothing(oProp) Then oProp = New ExifProperty With {.Tag = eTag}
                Return oProp
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ExifProperty) Implements IEnumerable(Of ExifProperty).GetEnumerator
            Return cItems.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return cItems.GetEnumerator()
        End Function

    End Class

End Namespace
