' Stand-in for the imaging toolkit's metadata reader (Atalasoft.Imaging.Metadata): reads the XMP packet that a
' TIFF file carries in tag 700, through BitMiracle.LibTiff.NET.
Namespace Atalasoft.Imaging.Metadata

    Public Class XmpParser
        ''' <summary>
        ''' The XMP packet of the file's first page, or Nothing when the file is no TIFF or has none.
        ''' </summary>
        Public Function BytesFromImage(fileName As String) As Byte()
            Return ImageFile.ReadXmp(ImageFile.ReadFile(fileName))
        End Function
    End Class

End Namespace
