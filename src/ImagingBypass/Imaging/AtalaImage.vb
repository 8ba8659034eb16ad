Imports BrateNo.ImagingBypass.Imaging.Drawing

Namespace BrateNo.ImagingBypass.Imaging
    ''' <summary>
    ''' Every member does nothing or returns a fixed value: no pixels, no annotations.
    ''' </summary>
    Partial Public Class AtalaImage
        ''' <summary>
        ''' Always False, so callers that check this first never reach BurnAnnotations.
        ''' </summary>
        Public ReadOnly Property CanBurnAnnotations() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing; callers must check the result before using it.
        ''' </summary>
        Public Function BurnAnnotations() As AtalaImage
            Return Nothing
        End Function

        ''' <summary>
        ''' Gets the pen which is used to draw annotations on the image
        ''' </summary>
        Public ReadOnly Property AnnotationPen() As AtalaPen
            Get
                Return Nothing
            End Get
        End Property
    End Class
End Namespace
