Imports System.Drawing.Printing
Imports BrateNo.ImagingBypass.Imaging.WinControls

Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing
    ''' <summary>
    ''' Provides printing capabilnility
    ''' </summary>
    Public Class ImagePrintDocument
        Inherits PrintDocument

        ''' <summary>
        ''' This class never raises it, and Images stays Nothing until assigned.
        ''' </summary>
        Public Event AfterPrintPage(ByVal sender As Object, ByVal e As PrintImageEventArgs)

        Friend ScaleMode As PrintScaleMode
        Friend Images As AtalaImage()

    End Class

    Public Class PrintImageEventArgs

    End Class

End Namespace
