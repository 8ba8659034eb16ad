Namespace BrateNo.DocImaging
    ''' <summary>
    ''' One page of a DocImaging.ImageList: where it comes from, how it is kept, and the page itself.
    ''' </summary>
    Public Interface IImageSource
        ReadOnly Property SourceType As ImageSourceTypeEnum
        ReadOnly Property SourceMode As ImageSourceModes
        Function GetImage() As System.Drawing.Bitmap
    End Interface
End Namespace
