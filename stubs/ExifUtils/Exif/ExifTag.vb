' Stands in for the third-party ExifUtils library (ExifUtils.Exif.ExifTag / ExifType): tag numbers
' as stored in the file (values 0-31 are GPS IFD tags) and the TIFF value types.
Namespace ExifUtils.Exif

    Public Enum ExifTag As Integer
        GPSVersionID = 0
        GPSLatitudeRef = 1
        GPSLatitude = 2
        GPSLongitudeRef = 3
        GPSLongitude = 4
        GPSAltitudeRef = 5
        GPSAltitude = 6
        GPSTimeStamp = 7
        GPSSatellites = 8
        GPSMapDatum = 18
        GPSDateStamp = 29
        ImageWidth = 256
        ImageHeight = 257
        ImageDescription = 270
        Make = 271
        Model = 272
        Orientation = 274
        Software = 305
        DateTime = 306
        Artist = 315
        ImageTitle = 800
        Copyright = 33432
        ExposureTime = 33434
        FNumber = 33437
        ExifIFD = 34665
        GPSIFD = 34853
        ISOSpeed = 34855
        DateTimeOriginal = 36867
        DateTimeDigitized = 36868
        FocalLength = 37386
        PixelXDimension = 40962
        PixelYDimension = 40963
        InteropIFD = 40965
        LensModel = 42036
    End Enum

    ''' <summary>
    ''' The TIFF field type numbers.
    ''' </summary>
    Public Enum ExifType As Integer
        Unknown = 0
        [Byte] = 1
        Ascii = 2
        [UShort] = 3
        [UInt] = 4
        URational = 5
        [SByte] = 6
        Raw = 7
        [Short] = 8
        Int = 9
        Rational = 10
        Float = 11
        [Double] = 12
    End Enum

End Namespace
