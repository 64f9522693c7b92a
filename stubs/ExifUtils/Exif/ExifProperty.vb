' Stands in for the third-party ExifUtils library (ExifUtils.Exif.ExifProperty): one EXIF tag and
' its value (String, UShort, UInteger, Integer, Rational(Of UInteger/Integer), an array of these
' when the count is above 1, or Byte() for raw data).
Imports System.Globalization

Namespace ExifUtils.Exif

    <Serializable()>
    Public Class ExifProperty

        Public Property Tag As ExifTag
        Public Property Type As ExifType = ExifType.Unknown
        Public Property Value As Object

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The tag number (same as Tag).
        ''' </summary>
        Public Property ID As Integer
            Get
                Return CInt(Tag)
            End Get
            Set(value As Integer)
                Tag = CType(value, ExifTag)
            End Set
        End Property

        ''' <summary>
        ''' Readable text of the value; GPS latitude/longitude as D° M' S.ss".
        ''' </summary>
        Public ReadOnly Property DisplayValue As String
            Get
                If IsNothing(Value) Then Return ""
                If TypeOf Value Is String Then Return CStr(Value)
                If (Tag = ExifTag.GPSLatitude OrElse Tag = ExifTag.GPSLongitude) AndAlso TypeOf Value Is Rational(Of UInteger)() Then
                    Dim aParts() As Rational(Of UInteger) = CType(Value, Rational(Of UInteger)())
                    If aParts.Length = 3 Then
                        Return String.Format(CultureInfo.InvariantCulture, "{0}° {1}' {2:0.##}""", ToDouble(aParts(0)), ToDouble(aParts(1)), ToDouble(aParts(2)))
                    End If
                End If
                If TypeOf Value Is Byte() Then
                    Dim aBytes() As Byte = CType(Value, Byte())
                    If Array.TrueForAll(aBytes, Function(b) b >= 32 AndAlso b < 127) Then Return Text.Encoding.ASCII.GetString(aBytes)
                    Return BitConverter.ToString(aBytes)
                End If
                If TypeOf Value Is Array Then
                    Dim cItems As New List(Of String)
                    For Each oItem As Object In CType(Value, Array)
                        cItems.Add(Convert.ToString(oItem, CultureInfo.InvariantCulture))
                    Next
                    Return String.Join(" ", cItems)
                End If
                Return Convert.ToString(Value, CultureInfo.InvariantCulture)
            End Get
        End Property

        Private Shared Function ToDouble(ByVal r As Rational(Of UInteger)) As Double
            If r.Denominator = 0 Then Return 0
            Return CDbl(r.Numerator) / CDbl(r.Denominator)
        End Function

    End Class

End Namespace
