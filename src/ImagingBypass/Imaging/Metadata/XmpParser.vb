Namespace BrateNo.ImagingBypass.Imaging.Metadata

    ''' <summary>
    ''' Class used to parse XmpData
    ''' </summary>
    Public Class XmpParser
        ''' <summary>
        ''' Returns Nothing for every file name, and no file is read.
        ''' </summary>
        Public Function BytesFromImage(imageFile As String) As Byte()
            Return Nothing
        End Function

    End Class

End Namespace
