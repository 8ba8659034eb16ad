' Adds a settable Tag object to the Atalasoft text annotation, so any value can be attached to
' each annotation.
Imports Atalasoft.Annotate.UI

Namespace BrateNo
Public Class LayoutAnnotation
    Inherits TextAnnotation

    Private mTag As Object = New Object

    Public Property Tag() As Object
        Get
            Return mTag
        End Get
        Set(ByVal value As Object)
            mTag = value
        End Set
    End Property

End Class
End Namespace
