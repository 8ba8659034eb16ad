' Decodes a stream once, copies each page frame into its own in-memory Bitmap, and navigates them
' with a 0-based _currentFrame exposed as 1-based page numbers. _totalFrames, set in the
' constructor, bounds navigation, while images are read straight from _images. Nothing here adds
' or removes images after construction.
Imports System.Drawing.Imaging


Namespace BrateNo.DocImaging
    Public Class MultiFrameImageList
        Implements IImageList

        Private _images As New List(Of Bitmap)
        Private _imageFiles As New List(Of String)
        Private _currentFrame As Integer
        Private _totalFrames As Integer

        Public Property Name As String Implements BrateNo.DocImaging.IImageList.Name

        Public Sub New(ByVal stream As System.IO.Stream)

            Dim img As Bitmap = Bitmap.FromStream(stream)
            _totalFrames = img.GetFrameCount(FrameDimension.Page)
            ' A single-frame image is copied as-is, without selecting a frame.
            If _totalFrames > 1 Then
                For f As Integer = 1 To _totalFrames
                    img.SelectActiveFrame(FrameDimension.Page, f - 1)
                    ' Frames are selected by 0-based index. New Bitmap copies only the active
                    ' frame, so after the loop _images holds one Bitmap per page.
                    _images.Add(New Bitmap(img))
                Next
            Else
                _images.Add(New Bitmap(img))
            End If
            img.Dispose()
            _currentFrame = 0
        End Sub

        Public ReadOnly Property CurrentPage() As Integer Implements BrateNo.DocImaging.IImageList.CurrentPage
            Get
                Return _currentFrame + 1
            End Get
        End Property

        Public Function GetCurrentImage() As System.Drawing.Image Implements BrateNo.DocImaging.IImageList.GetCurrentImage
            ' Returns the stored instance itself, so every caller shares it. Disposing it breaks
            ' later calls for that page.
            Return _images(_currentFrame)
        End Function

        Public Function GoToPage(ByVal page As Integer) As Boolean Implements BrateNo.DocImaging.IImageList.GoToPage
            ' Uses And rather than AndAlso. Both comparisons are always evaluated, which gives the
            ' same result here because neither has side effects.
            If page > 0 And page <= _totalFrames Then
                _currentFrame = page - 1
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property HasNextPage() As Boolean Implements BrateNo.DocImaging.IImageList.HasNextPage
            Get
                ' With 3 frames and _currentFrame 2, 3 < 3 is False.
                Return _currentFrame + 1 < _totalFrames
            End Get
        End Property

        Public ReadOnly Property HasPreviousPage() As Boolean Implements BrateNo.DocImaging.IImageList.HasPreviousPage
            Get
                Return _currentFrame > 0
            End Get
        End Property

        Public Function NextPage() As Boolean Implements BrateNo.DocImaging.IImageList.NextPage
            If HasNextPage Then
                _currentFrame += 1
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property PageCount() As Integer Implements BrateNo.DocImaging.IImageList.PageCount
            Get
                Return _totalFrames
            End Get
        End Property

        Public Function PreviousPage() As Boolean Implements BrateNo.DocImaging.IImageList.PreviousPage
            If HasPreviousPage Then
                _currentFrame -= 1
                Return True
            Else
                Return False
            End If
        End Function

        Public Function GetImage(ByVal page As Integer) As System.Drawing.Image Implements BrateNo.DocImaging.IImageList.GetImage
            ' Has no range check: page 0 or a page above PageCount throws
            ' ArgumentOutOfRangeException from the list.
            Return _images(page - 1)
        End Function
    End Class

    Public Class MultiFrameImageSource

    End Class

End Namespace
