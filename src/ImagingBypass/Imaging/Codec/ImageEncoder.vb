Imports System.IO
Imports BrateNo.ImagingBypass.Imaging.Metadata

Namespace BrateNo.ImagingBypass.Imaging.Codec
    Public Class ImageEncoder

        ''' <summary>
        ''' Always returns -1 and writes nothing to the stream.
        ''' </summary>
        Public Function Save(stream As Stream, image As AtalaImage, progress As Object) As Integer
            Return -1
        End Function

    End Class
End Namespace
