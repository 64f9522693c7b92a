' Stands in for the third-party ExifUtils library (ExifUtils.GpsCoordinate): one GPS latitude or
' longitude in decimal degrees.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace ExifUtils

    <Serializable()>
    Public Class GpsCoordinate

        Public Property Value As Decimal

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Accepts degrees, minutes and seconds (D° M' S.ss", as ExifProperty.DisplayValue gives) or a
        ''' plain decimal; a leading "-" or a S/W letter makes the value negative.
        ''' </summary>
        Public Shared Function Parse(ByVal sText As String) As GpsCoordinate
            Dim cParts As MatchCollection = Regex.Matches(sText, "\d+(\.\d+)?")
            If cParts.Count = 0 Then Throw New FormatException("Not a GPS coordinate: " & sText)
            Dim dValue As Decimal = 0
            Dim dScale As Decimal = 1
            For i As Integer = 0 To Math.Min(cParts.Count, 3) - 1
                dValue += Decimal.Parse(cParts(i).Value, CultureInfo.InvariantCulture) / dScale
                dScale *= 60
            Next
            Dim sTrim As String = sText.Trim.ToUpperInvariant
            If sTrim.StartsWith("-") OrElse sTrim.Contains("S") OrElse sTrim.Contains("W") Then dValue = -dValue
            Return New GpsCoordinate With {.Value = dValue}
        End Function

    End Class

End Namespace
