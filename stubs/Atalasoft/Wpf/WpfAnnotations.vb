' Stand-in for the imaging toolkit's WPF annotation viewer (assembly Atalasoft.dotImage.Wpf.Annotations; namespaces
' Atalasoft.Annotate.Wpf and Atalasoft.Imaging.Wpf), used by ImageEditor.xaml. WPF does not run under Mono, so these
' types only hold what the editor gives them (image, layers, annotations, mouse tool) and draw nothing; saving the
' image goes through the TIFF encoder of the WinForms stand-in.
Imports System.Collections.ObjectModel
Imports Atalasoft.Imaging

Namespace Atalasoft.Imaging.Wpf

    Public Enum AutoZoomMode
        None
        BestFit
        FitToWidth
    End Enum

    Public MustInherit Class MouseTool
    End Class

    Public Class PanningMouseTool
        Inherits MouseTool
    End Class

    Public Class SelectionMouseTool
        Inherits MouseTool
    End Class

    Public Class MagnifierMouseTool
        Inherits MouseTool

        Public Property Magnification As Double = 2
        Public Property RenderGeometry As System.Windows.Media.Geometry
    End Class

    Public Class AtalaImageViewer
        Public Property Image As AtalaImage
        Public Property AutoZoom As AutoZoomMode
        Public Property MouseTool As MouseTool

        Public Sub Save(fileName As String, encoder As Codec.ImageEncoder, progress As Object)
            Image.Save(fileName, encoder, progress)
        End Sub
    End Class

End Namespace

Namespace Atalasoft.Annotate.Wpf

    Public MustInherit Class WpfAnnotationUI
        Public Property CanMove As Boolean = True
        Public Property CanResize As Boolean = True
        Public Property CanRotate As Boolean = True
        Public Property CanSelect As Boolean = True
        Public Property Location As System.Windows.Point
        Public Property Size As System.Windows.Size
    End Class

    Public Class WpfLayerAnnotation
        Inherits WpfAnnotationUI

        Public ReadOnly Property Items As New Collection(Of WpfAnnotationUI)

        Public Property Name As String
        Public Property IsVisible As Boolean = True
    End Class

    Public Class WpfLineAnnotation
        Inherits WpfAnnotationUI

        Public Sub New(data As LineData)
        End Sub
    End Class

    Public Class WpfPolygonAnnotation
        Inherits WpfAnnotationUI

        Public Sub New(data As PolygonData)
        End Sub

        Public Property Fill As AnnotationBrush
    End Class

    Public Class WpfRectangleAnnotation
        Inherits WpfAnnotationUI
    End Class

    Public Class WpfEmbeddedImageAnnotation
        Inherits WpfAnnotationUI

        Public Property Image As AnnotationImage
    End Class

    Public Class WpfAnnotationController
        Private _currentLayer As WpfLayerAnnotation

        Public ReadOnly Property Layers As New Collection(Of WpfLayerAnnotation)

        ''' <summary>
        ''' The layer new annotations go into; while it is not one of Layers, the first layer.
        ''' </summary>
        Public Property CurrentLayer As WpfLayerAnnotation
            Get
                If _currentLayer IsNot Nothing AndAlso Layers.Contains(_currentLayer) Then Return _currentLayer
                Return If(Layers.Count > 0, Layers(0), Nothing)
            End Get
            Set(value As WpfLayerAnnotation)
                _currentLayer = value
            End Set
        End Property

        Public Property RotationSnapInterval As Double
        Public Property RotationSnapThreshold As Double
    End Class

    Public Class AtalaAnnotationViewer
        Inherits System.Windows.Controls.Control

        Public ReadOnly Property Annotations As New WpfAnnotationController()

        Public ReadOnly Property ImageViewer As New Imaging.Wpf.AtalaImageViewer()
    End Class

End Namespace
