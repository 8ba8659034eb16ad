Imports System.Windows.Forms
Imports BrateNo.ImagingBypass.Imaging

Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Document

    ''' <summary>
    ''' Adds no members, so Apply still returns Nothing.
    ''' </summary>
    Public Class DocumentDespeckleCommand
        Inherits ImageCommand

    End Class

End Namespace
