Imports System.Windows.Forms

Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Document
    Public Class BorderRemovalCommand
        Inherits ImageCommand

        Friend Edges As BorderRemovalEdges

        ''' <summary>
        ''' Both arguments are ignored, so Edges keeps its default value.
        ''' </summary>
        Public Sub New(edges As BorderRemovalEdges, tollerance As Double)

        End Sub

        Public Sub New()

        End Sub

    End Class
End Namespace
