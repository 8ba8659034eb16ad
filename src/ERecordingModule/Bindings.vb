Imports System.Collections.ObjectModel
Imports Atalasoft.Annotate.Wpf
Imports ERecordingModule

Namespace BrateNo.eRecording.UI

''' <summary>
''' What the package review (eRecPackageReview) binds to: the package and one DocumentBinding per
''' document, in the package's order.
''' </summary>
Public Class PackageBinding

    Private ReadOnly _package As IRequestPackage
    Private ReadOnly _documents As New ObservableCollection(Of DocumentBinding)

    Public Sub New(ByVal package As IRequestPackage)
        _package = package
        For Each document As IERecordDocument In package.Documents
            _documents.Add(New DocumentBinding(package, document))
        Next
    End Sub

    Public ReadOnly Property Package As IRequestPackage
        Get
            Return _package
        End Get
    End Property

    Public ReadOnly Property Documents As ObservableCollection(Of DocumentBinding)
        Get
            Return _documents
        End Get
    End Property

End Class

''' <summary>
''' What a document card, the document details and the image editor bind to.
''' </summary>
Public Class DocumentBinding

    Private ReadOnly _package As IRequestPackage
    Private ReadOnly _document As IERecordDocument
    Private ReadOnly _pageAnnotations As New Dictionary(Of Integer, List(Of WpfAnnotationUI))

    Public Sub New(ByVal package As IRequestPackage, ByVal document As IERecordDocument)
        _package = package
        _document = document
    End Sub

    Public ReadOnly Property Package As IRequestPackage
        Get
            Return _package
        End Get
    End Property

    Public ReadOnly Property Document As IERecordDocument
        Get
            Return _document
        End Get
    End Property

    ''' <summary>
    ''' Puts the page's annotations into the layer the editor shows (the editor clears it first).
    ''' </summary>
    Public Sub LoadAnnotations(ByVal layer As WpfLayerAnnotation, ByVal page As Integer)
        Dim annotations As List(Of WpfAnnotationUI) = Nothing
        If layer Is Nothing OrElse Not _pageAnnotations.TryGetValue(page, annotations) Then Return
        For Each annotation As WpfAnnotationUI In annotations
            layer.Items.Add(annotation)
        Next
    End Sub

End Class

End Namespace
