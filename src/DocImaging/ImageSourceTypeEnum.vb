' Names three image source kinds: file, memory stream, image object.
Namespace BrateNo.DocImaging
Public Enum ImageSourceTypeEnum
    File
    MemoryStream
    ImageObject
End Enum
End Namespace
