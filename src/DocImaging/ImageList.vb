' Holds a document's pages as a list of image sources and tracks which page is current. The stream
' constructor decodes a multi-page image, copies each page frame into its own ImageSource cached
' to disk, and then disposes the decoded image. Collection members pass straight through to the
' inner list. Page members convert between 1-based page numbers and the 0-based _currentIndex.
' Adding, inserting or removing items leaves _currentIndex unchanged, and GetCurrentImage indexes
' the list with it directly.
Imports System.Drawing.Imaging
Imports System.IO

Namespace BrateNo.DocImaging
    Public Class ImageList
        Implements IList(Of IImageSource), IImageList

        ''' <summary>
        ''' Backing store for every collection member and for page lookup; list position n-1 holds
        ''' page n.
        ''' </summary>
        Private _list As New List(Of IImageSource)
        ''' <summary>
        ''' 0-based position of the current page, starting at the first page; CurrentPage adds 1 to
        ''' it.
        ''' </summary>
        Private _currentIndex As Integer = 0

        Public Property Name As String Implements BrateNo.DocImaging.IImageList.Name

        Public Sub Add(ByVal item As BrateNo.DocImaging.IImageSource) Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).Add
            _list.Add(item)
        End Sub

        Public Sub New(ByVal stream As System.IO.Stream)
            ' The decoded image is cast to Bitmap because ImageSource takes a Bitmap.
            Dim img As Bitmap = System.Drawing.Image.FromStream(stream)
            ' Counts frames along the page dimension, so a single-page image gives 1 and the loop
            ' below runs once.
            Dim pagecount As Integer = img.GetFrameCount(Imaging.FrameDimension.Page)
            For i As Integer = 1 To pagecount
                ' The loop counts pages from 1, while frames are numbered from 0. For a 3-page
                ' file, frames 0, 1 and 2 are selected in turn.
                img.SelectActiveFrame(FrameDimension.Page, i - 1)
                ' With CacheToDisk, ImageSource copies the active frame and saves it to its own
                ' temp TIFF file, so each page is fixed before the next frame is selected.
                _list.Add(New BrateNo.DocImaging.ImageSource(img, ImageSourceModes.CacheToDisk))
            Next
            ' Safe to dispose here because every page has already been copied out to its own file.
            img.Dispose()
        End Sub

        Public Sub Clear() Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).Clear
            _list.Clear()
        End Sub

        Public Function Contains(ByVal item As BrateNo.DocImaging.IImageSource) As Boolean Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).Contains
            Return _list.Contains(item)
        End Function

        Public Sub CopyTo(ByVal array() As BrateNo.DocImaging.IImageSource, ByVal arrayIndex As Integer) Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).CopyTo
            _list.CopyTo(array, arrayIndex)
        End Sub

        Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).Count
            Get
                Return _list.Count
            End Get
        End Property

        Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).IsReadOnly
            Get
                Return False
            End Get
        End Property

        Public Function Remove(ByVal item As BrateNo.DocImaging.IImageSource) As Boolean Implements System.Collections.Generic.ICollection(Of BrateNo.DocImaging.IImageSource).Remove
            Return _list.Remove(item)
        End Function

        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of BrateNo.DocImaging.IImageSource) Implements System.Collections.Generic.IEnumerable(Of BrateNo.DocImaging.IImageSource).GetEnumerator
            Return _list.GetEnumerator
        End Function

        Public Function IndexOf(ByVal item As BrateNo.DocImaging.IImageSource) As Integer Implements System.Collections.Generic.IList(Of BrateNo.DocImaging.IImageSource).IndexOf
            Return _list.IndexOf(item)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal item As BrateNo.DocImaging.IImageSource) Implements System.Collections.Generic.IList(Of BrateNo.DocImaging.IImageSource).Insert
            _list.Insert(index, item)
        End Sub

        Default Public Property Item(ByVal index As Integer) As BrateNo.DocImaging.IImageSource Implements System.Collections.Generic.IList(Of BrateNo.DocImaging.IImageSource).Item
            Get
                Return _list.Item(index)
            End Get
            Set(ByVal value As BrateNo.DocImaging.IImageSource)
                _list.Item(index) = value
            End Set
        End Property

        Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.Generic.IList(Of BrateNo.DocImaging.IImageSource).RemoveAt
            _list.RemoveAt(index)
        End Sub

        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return _list.GetEnumerator
        End Function

        Public ReadOnly Property CurrentPage() As Integer Implements BrateNo.DocImaging.IImageList.CurrentPage
            Get
                ' Index 0 is reported as page 1.
                Return _currentIndex + 1
            End Get
        End Property

        Public Function GoToPage(ByVal page As Integer) As Boolean Implements BrateNo.DocImaging.IImageList.GoToPage
            ' Accepts only 1 to Count. With 3 pages, 4 or 0 returns False and leaves the current
            ' page unchanged.
            If page > 0 AndAlso page <= _list.Count Then
                _currentIndex = page - 1
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property HasNextPage() As Boolean Implements BrateNo.DocImaging.IImageList.HasNextPage
            Get
                ' At index 2 of a 3-page list, 3 < 3 is False, so the last page has no next page.
                If (_currentIndex + 1) < _list.Count Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public ReadOnly Property HasPreviousPage() As Boolean Implements BrateNo.DocImaging.IImageList.HasPreviousPage
            Get
                If _currentIndex > 0 Then
                    Return True
                Else
                    Return False
                End If

            End Get
        End Property

        Public Function NextPage() As Boolean Implements BrateNo.DocImaging.IImageList.NextPage
            If HasNextPage Then
                _currentIndex += 1
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property PageCount() As Integer Implements BrateNo.DocImaging.IImageList.PageCount
            Get
                Return _list.Count
            End Get
        End Property

        Public Function PreviousPage() As Boolean Implements BrateNo.DocImaging.IImageList.PreviousPage
            If HasPreviousPage Then
                _currentIndex -= 1
                Return True
            Else
                Return False
            End If
        End Function

        Public Function GetCurrentImage() As System.Drawing.Image Implements BrateNo.DocImaging.IImageList.GetCurrentImage
            ' The list holds IImageSource, but the item is narrowed to ImageSource, so an item of
            ' another implementation throws InvalidCastException. On an empty list, index 0 throws
            ' ArgumentOutOfRangeException.
            Dim img As ImageSource = _list(_currentIndex)
            Return img.GetImage
        End Function

        Public Function GetImage(ByVal page As Integer) As System.Drawing.Image Implements BrateNo.DocImaging.IImageList.GetImage
            ' Same 1-to-Count range as GoToPage. Outside it, the function ends without a Return,
            ' so VB gives back Nothing.
            If page > 0 AndAlso page <= _list.Count Then
                Dim imgsrc As ImageSource = _list(page - 1)
                Return imgsrc.GetImage
            Else


            End If
        End Function
    End Class
End Namespace
