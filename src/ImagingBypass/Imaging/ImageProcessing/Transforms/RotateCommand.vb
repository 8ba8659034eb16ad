Imports System.Drawing.Drawing2D

Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Transforms
    Public Class RotateCommand
        Inherits ImageCommand
        ''' <summary>
        ''' Starts at 0 until assigned. There is no Apply override here.
        ''' </summary>
        Friend Angle As Integer
    End Class
End Namespace
