' Stands in for the third-party ExifUtils library (ExifUtils.Exif.IO.ExifReader): reads the EXIF
' of a photo file (IFD0, Exif IFD and GPS IFD) or the property items of a loaded Image.
Imports System.Drawing

Namespace ExifUtils.Exif.IO

    Public Class ExifReader

        ''' <summary>
        ''' The EXIF of a JPEG or TIFF file; an empty collection when there is none or the format
        ''' is another.
        ''' </summary>
        Public Shared Function GetExifData(ByVal sPath As String) As ExifPropertyCollection
            Dim cProps As New ExifPropertyCollection
            Dim oSeg As ExifSegment = ExifSegment.FromFile(sPath)
            For Each cIfd In {oSeg.Ifd0, oSeg.ExifIfd, oSeg.GpsIfd}
                For Each oProp As ExifProperty In cIfd.Values
                    cProps.Add(oProp)
                Next
            Next
            Return cProps
        End Function

        ''' <summary>
        ''' The image's property items with the given tags.
        ''' </summary>
        Public Shared Function GetExifData(ByVal oImage As Image, ByVal aTags() As ExifTag) As ExifPropertyCollection
            Dim cProps As New ExifPropertyCollection
            Dim aItems() As Imaging.PropertyItem = oImage.PropertyItems
            ' Mono's libgdiplus hands the values over in the file's own byte order.
            Dim bBig As Boolean = Not IsNothing(Type.GetType("Mono.Runtime")) AndAlso ExifSegment.IsBigEndian(aItems)
            For Each oItem In aItems
                If Array.IndexOf(aTags, CType(oItem.Id, ExifTag)) < 0 Then Continue For
                Dim oProp As New ExifProperty With {.Tag = CType(oItem.Id, ExifTag), .Type = CType(oItem.Type, ExifType)}
                Dim aVal() As Byte = If(oItem.Value, New Byte() {})
                If bBig Then ExifSegment.SwapUnits(aVal, oItem.Type)
                oProp.Value = ExifSegment.Decode(oItem.Type, aVal)
                cProps.Add(oProp)
            Next
            Return cProps
        End Function

    End Class

End Namespace
