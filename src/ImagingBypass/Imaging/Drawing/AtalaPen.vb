Imports System.Drawing

Namespace BrateNo.ImagingBypass.Imaging.Drawing
    Public Class AtalaPen
        ''' <summary>
        ''' Both arguments are ignored, so the pen keeps no color or width.
        ''' </summary>
        Public Sub New(color As Color, width As Integer)
        End Sub
    End Class
End Namespace
