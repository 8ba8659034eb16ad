' Declares a paged image source with a name, current page and page count, paging moves that each
' return a Boolean, and image lookup by page number or for the current page.
Namespace BrateNo.DocImaging
    Public Interface IImageList
        ReadOnly Property CurrentPage As Integer
        ReadOnly Property PageCount As Integer
        ReadOnly Property HasNextPage As Boolean
        ReadOnly Property HasPreviousPage As Boolean
        Property Name As String
        Function NextPage() As Boolean
        Function PreviousPage() As Boolean
        Function GoToPage(page As Integer) As Boolean
        Function GetImage(page As Integer) As System.Drawing.Image
        Function GetCurrentImage() As System.Drawing.Image
    End Interface
End Namespace
