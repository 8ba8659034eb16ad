' Stand-in for the imaging toolkit's thumbnail strip (Atalasoft.Imaging.WinControls): a WinForms ListView in
' large-icon view whose items are page thumbnails drawn from the images or image files given to it.
Namespace Atalasoft.Imaging.WinControls

    Public Enum ThumbLoadMethod
        Synchronous
        Priority
    End Enum

    ''' <summary>
    ''' One page in a ThumbnailView.
    ''' </summary>
    Public Class Thumbnail
        Inherits ListViewItem

        Friend Sub New(text As String, key As String)
            MyBase.New(text, key)
        End Sub
    End Class

    Public Class ThumbnailEventArgs
        Inherits EventArgs

        Friend Sub New(thumbnail As Thumbnail)
            Me.Thumbnail = thumbnail
        End Sub

        Public ReadOnly Property Thumbnail As Thumbnail
    End Class

    ''' <summary>
    ''' The thumbnails of a ThumbnailView. Each is drawn when added, so no load is ever pending.
    ''' </summary>
    Public Class ThumbnailCollection
        Private ReadOnly _view As ThumbnailView
        Private _nextKey As Integer

        Friend Sub New(view As ThumbnailView)
            _view = view
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Thumbnail
            Get
                Return CType(_view.BaseItems(index), Thumbnail)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _view.BaseItems.Count
            End Get
        End Property

        Public Function Add(image As AtalaImage, text As String) As Thumbnail
            Return Insert(Count, image, text)
        End Function

        ''' <summary>
        ''' Inserts the thumbnail of page <paramref name="frame"/> (zero-based) of an image file.
        ''' </summary>
        Public Function Insert(index As Integer, fileName As String, frame As Integer, text As String) As Thumbnail
            Using img As New AtalaImage(fileName, frame, Nothing)
                Return Insert(index, img, text)
            End Using
        End Function

        Private Function Insert(index As Integer, image As AtalaImage, text As String) As Thumbnail
            Dim thumb As New Thumbnail(text, AddPicture(image))
            _view.BaseItems.Insert(index, thumb)
            Return thumb
        End Function

        Public Sub Update(thumbnail As Thumbnail, image As AtalaImage)
            Dim old As String = thumbnail.ImageKey
            thumbnail.ImageKey = AddPicture(image)
            _view.LargeImageList.Images.RemoveByKey(old)
        End Sub

        ''' <summary>
        ''' Draws the page into the view's image list under a new key, which it returns.
        ''' </summary>
        Private Function AddPicture(image As AtalaImage) As String
            _nextKey += 1
            Dim key As String = "t" & _nextKey
            _view.LargeImageList.Images.Add(key, _view.Draw(image))
            Return key
        End Function

        Public Sub Remove(thumbnail As Thumbnail)
            _view.BaseItems.Remove(thumbnail)
            _view.LargeImageList.Images.RemoveByKey(thumbnail.ImageKey)
        End Sub

        Public Sub Clear()
            _view.BaseItems.Clear()
            _view.LargeImageList.Images.Clear()
        End Sub

        ''' <summary>
        ''' Stops loads still pending; thumbnails here are drawn when added, so none are.
        ''' </summary>
        Public Sub Cancel()
        End Sub
    End Class

    ''' <summary>
    ''' A strip of page thumbnails; a click on one raises ThumbnailClicked. One thumbnail is selected at a time.
    ''' </summary>
    Public Class ThumbnailView
        Inherits ListView

        Public Event ThumbnailClicked(sender As Object, e As ThumbnailEventArgs)

        Private ReadOnly _items As ThumbnailCollection

        Public Sub New()
            _items = New ThumbnailCollection(Me)
            View = System.Windows.Forms.View.LargeIcon
            MultiSelect = False
            HideSelection = False
            LargeImageList = New ImageList() With {.ImageSize = New Size(96, 128), .ColorDepth = ColorDepth.Depth24Bit}
        End Sub

        Public Shadows ReadOnly Property Items As ThumbnailCollection
            Get
                Return _items
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ListViewItemCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        ''' <summary>
        ''' Thumbnails are drawn as they are added, so both settings only record what the caller asked for.
        ''' </summary>
        Public Property Asynchronous As Boolean

        Public Property LoadMethod As ThumbLoadMethod

        ''' <summary>
        ''' The page scaled into the thumbnail box on white, with a grey frame; a blank page when there is no image.
        ''' </summary>
        Friend Function Draw(image As AtalaImage) As Bitmap
            Dim box As Size = LargeImageList.ImageSize
            Dim thumb As New Bitmap(box.Width, box.Height)
            Using g As Graphics = Graphics.FromImage(thumb)
                g.Clear(BackColor)
                Dim r As New Rectangle(0, 0, box.Width - 1, box.Height - 1)
                If image IsNot Nothing Then
                    Dim s As Double = Math.Min((box.Width - 1) / image.Width, (box.Height - 1) / image.Height)
                    Dim w As Integer = Math.Max(1, CInt(image.Width * s)), h As Integer = Math.Max(1, CInt(image.Height * s))
                    r = New Rectangle((box.Width - w) \ 2, (box.Height - h) \ 2, w - 1, h - 1)
                    g.FillRectangle(Brushes.White, r)
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear
                    g.DrawImage(image.Bitmap, r)
                End If
                g.DrawRectangle(Pens.Gray, r)
            End Using
            Return thumb
        End Function

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim thumb As Thumbnail = TryCast(HitTest(e.Location).Item, Thumbnail)
            If thumb IsNot Nothing Then RaiseEvent ThumbnailClicked(Me, New ThumbnailEventArgs(thumb))
        End Sub
    End Class

End Namespace
