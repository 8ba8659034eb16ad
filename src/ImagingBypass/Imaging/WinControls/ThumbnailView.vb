Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports BrateNo.ImagingBypass.Imaging
Imports BrateNo.ImagingBypass.Imaging.Drawing

Namespace BrateNo.ImagingBypass.Imaging.WinControls

    ''' <summary>
    ''' This class never raises its events, and hit testing and scrolling do nothing.
    ''' </summary>
    Public Class ThumbnailView
        Inherits Control

        Public Event ThumbnailClicked(ByVal sender As Object, ByVal e As ThumbnailEventArgs)
        Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' Items starts empty. SelectedItems and SelectedIndices stay Nothing until assigned.
        ''' </summary>
        Friend Items As New ThumbnailCollection
        Friend Asynchronous As Boolean
        Friend LoadMethod As ThumbLoadMethod
        Friend SelectedItems As SelectedThumbnailCollection
        Friend SelectedIndices As Integer()

        Public Sub EnsureVisible(index As Integer)

        End Sub

        ''' <summary>
        ''' Returns Nothing for every point.
        ''' </summary>
        Public Function GetItemAt(x As Integer, y As Integer) As Thumbnail
            Return Nothing
        End Function

        Friend SortBy As ThumbViewAttribute

        Private Sub ThumbnailView_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
            Dim captionFont As Font
            ' Order matters: the hatch fills the area being repainted first, then the header
            ' gradient and caption are drawn over it.
            Dim hatch As New HatchBrush(HatchStyle.BackwardDiagonal, Color.Silver, Color.Gray)
            captionFont = New Font("Verdana", 10.0F, FontStyle.Bold, GraphicsUnit.Point)
            Dim gradient As LinearGradientBrush
            ' The header is 40 pixels high and spans the control's width at paint time.
            Dim headerRect As New Rectangle(0, 0, Width, 40)
            gradient = New LinearGradientBrush(headerRect, Color.White, Color.SlateGray, LinearGradientMode.Vertical)
            e.Graphics.FillRectangle(hatch, e.ClipRectangle)
            e.Graphics.FillRectangle(gradient, headerRect)
            e.Graphics.DrawString("ImagingBypass", captionFont, Brushes.White, 10.0F, 10.0F)
        End Sub

    End Class

    ''' <summary>
    ''' Represents a collection of Thumbnails
    ''' </summary>
    Public Class ThumbnailCollection
        Inherits CollectionBase

        ''' <summary>
        ''' The returned thumbnail is not stored, so the collection's Count does not change.
        ''' </summary>
        Public Function Add(image As AtalaImage, caption As String) As Thumbnail
            Return New Thumbnail
        End Function

        ''' <summary>
        ''' Adds a new image to the collection
        ''' </summary>
        Public Function Add(fileName As String, frameIndex As Integer, caption As String) As Thumbnail
            ' Returns Nothing, as Insert does, and nothing is added.
            Return Nothing
        End Function

        Public Sub Cancel()

        End Sub

        Public Sub Remove(thumbnail As Thumbnail)


        End Sub

        Public Function Insert(index As Integer, fileName As String, frameIndex As Integer, caption As String) As Thumbnail
            Return Nothing
        End Function

        Public Sub Update(item As Thumbnail, image As AtalaImage)
        End Sub
    End Class

    ''' <summary>
    ''' Represents a collection of selected thumbnails
    ''' </summary>
    Public Class SelectedThumbnailCollection
        Inherits ThumbnailCollection
    End Class

    ''' <summary>
    ''' Provides data for ThumbnailClicked and thumbnail selection events
    ''' </summary>
    Public Class ThumbnailEventArgs
        Friend Thumbnail As Thumbnail
    End Class

    ''' <summary>
    ''' Represents one thumbnail in the ThumbnailView control
    ''' </summary>
    Public Class Thumbnail

        Friend Tag As Object
        Friend Selected As Boolean

    End Class

End Namespace
