Namespace BrateNo.ImagingBypass.Imaging.Codec
    Public Enum TiffCompression
        ''' <summary>
        ''' This is the only member and has value 0, so an unset TiffCompression field equals
        ''' Default.
        ''' </summary>
        [Default]
    End Enum
End Namespace
