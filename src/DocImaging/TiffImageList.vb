' Reads a TIFF stream through Atalasoft's TiffFile, saves it to a temp file, and decodes single
' pages from that file on request. Only the page count, the current page and the file name are
' kept in memory. Unlike the other lists, _currentPage holds the 1-based page number itself.
' Dispose deletes the temp file.
Imports System.IO
Imports Atalasoft.Imaging.Codec.Tiff
Imports Atalasoft.Imaging
Imports System.Drawing.Imaging

Namespace BrateNo.DocImaging
    Public Class TiffImageList
        Implements IImageList, IDisposable

        ''' <summary>
        ''' A 1-based page number. It stays 0 when the stream is empty, because no page exists then.
        ''' </summary>
        Private _currentPage As Integer = 0
        Private _totalPages As Integer = 0
        Private _imageFile As String
        Private _name As String
        Private disposedValue As Boolean

        Public Sub New(ByVal stream As Stream)
            ' With an empty stream, nothing is read or saved: PageCount and CurrentPage stay 0,
            ' and _imageFile stays Nothing.
            If stream.Length > 0 Then
                Dim t As New TiffFile
                t.Read(stream)
                _totalPages = t.Images.Count
                _currentPage = 1
                ' All later page reads come from this file rather than from the caller's stream,
                ' so the stream isn't needed after construction.
                _imageFile = GetTempFilename()
                t.Save(_imageFile)
            End If
        End Sub

        Public ReadOnly Property CurrentPage() As Integer Implements BrateNo.DocImaging.IImageList.CurrentPage
            Get
                Return _currentPage
            End Get
        End Property

        Public Function GetCurrentImage() As System.Drawing.Image Implements BrateNo.DocImaging.IImageList.GetCurrentImage
            ' Passes the 1-based number on unchanged, because GetImage does the conversion.
            Return GetImage(_currentPage)
        End Function

        Public Function GetImage(ByVal page As Integer) As System.Drawing.Image Implements BrateNo.DocImaging.IImageList.GetImage
            ' page - 1 turns the 1-based page into Atalasoft's 0-based frame index. Each call
            ' decodes from disk and returns a new Bitmap from ToBitmap. The Using block disposes
            ' the AtalaImage once that Bitmap exists, and the caller owns the Bitmap.
            Using img As New Atalasoft.Imaging.AtalaImage(_imageFile, page - 1, Nothing)
                Return img.ToBitmap
            End Using
        End Function

        Public Function GoToPage(ByVal page As Integer) As Boolean Implements BrateNo.DocImaging.IImageList.GoToPage
            ' Accepts only 1 to PageCount, so an empty list rejects every page.
            If page > 0 AndAlso page <= _totalPages Then
                _currentPage = page
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property HasNextPage() As Boolean Implements BrateNo.DocImaging.IImageList.HasNextPage
            Get
                ' At page 3 of 3, 3 < 3 is False. An empty list (0 < 0) has no next page.
                Return _currentPage < _totalPages
            End Get
        End Property

        Public ReadOnly Property HasPreviousPage() As Boolean Implements BrateNo.DocImaging.IImageList.HasPreviousPage
            Get
                ' Page 1 has no previous page, and neither does an empty list, whose page is 0.
                Return _currentPage > 1
            End Get
        End Property

        Public Property Name() As String Implements BrateNo.DocImaging.IImageList.Name
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Function NextPage() As Boolean Implements BrateNo.DocImaging.IImageList.NextPage
            If HasNextPage Then
                _currentPage += 1
                Return True
            Else
                Return False
            End If
        End Function

        Public ReadOnly Property PageCount() As Integer Implements BrateNo.DocImaging.IImageList.PageCount
            Get
                Return _totalPages
            End Get
        End Property

        Public Function PreviousPage() As Boolean Implements BrateNo.DocImaging.IImageList.PreviousPage
            If HasPreviousPage Then
                _currentPage -= 1
                Return True
            Else
                Return False
            End If
        End Function

        Private Function GetTempFilename() As String
            Return Path.GetTempFileName
        End Function

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If

                ' A failed delete is swallowed so that Dispose never throws. The temp file is then
                ' simply left behind.
                Try
                    File.Delete(_imageFile)
                Catch ex As Exception

                End Try

            End If
            ' Set even when the delete failed, so a second Dispose does nothing.
            Me.disposedValue = True
        End Sub
#Region " IDisposable Support "
        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean).
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            ' Asks the garbage collector not to run a finalizer for this object, since cleanup is
            ' already done.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class

End Namespace
