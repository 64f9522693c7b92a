' Stands in for the third-party ExifUtils library (ExifUtils.Exif.IO.ExifWriter): writes a copy of
' a JPEG with EXIF tags added or replaced; the source file is not changed.
Imports System.IO

Namespace ExifUtils.Exif.IO

    Public Class ExifWriter

        Public Shared Sub AddExifData(ByVal sSource As String, ByVal sTarget As String, ByVal oProp As ExifProperty)
            Dim cProps As New ExifPropertyCollection
            cProps.Add(oProp)
            AddExifData(sSource, sTarget, cProps)
        End Sub

        ''' <summary>
        ''' Copies sSource to sTarget with the properties added or replaced, the other tags kept.
        ''' A file that is not a JPEG is copied unchanged.
        ''' </summary>
        Public Shared Sub AddExifData(ByVal sSource As String, ByVal sTarget As String, ByVal cProps As ExifPropertyCollection)
            Dim aSource() As Byte = File.ReadAllBytes(sSource)
            If aSource.Length < 4 OrElse aSource(0) <> &HFF OrElse aSource(1) <> &HD8 Then
                File.WriteAllBytes(sTarget, aSource)
                Exit Sub
            End If
            Dim oSeg As ExifSegment = ExifSegment.FromFile(sSource)
            For Each oProp As ExifProperty In cProps
                oSeg.SetProperty(oProp)
            Next
            File.WriteAllBytes(sTarget, oSeg.SpliceInto(aSource))
        End Sub

    End Class

End Namespace
