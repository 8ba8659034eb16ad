' Names three ways to hold image source data: disk cache, memory, source-file link.
Namespace BrateNo

    Public Enum ImageSourceModes
        CacheToDisk
        KeepInMemory
        LinkToSourceFile
    End Enum
End Namespace
