' Stands in for the third-party ExifUtils library (ExifUtils.Rational): a fraction as stored in
' EXIF RATIONAL / SRATIONAL values.
Namespace ExifUtils

    <Serializable()>
    Public Structure Rational(Of T)

        Public Numerator As T
        Public Denominator As T

        Public Sub New(ByVal oNumerator As T, ByVal oDenominator As T)
            Numerator = oNumerator
            Denominator = oDenominator
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}/{1}", Numerator, Denominator)
        End Function

    End Structure

End Namespace
