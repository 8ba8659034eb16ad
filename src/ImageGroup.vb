' Plain data holders: ImageGroup keeps a list of ImageInfo records describing image files and
' their positions.
Namespace BrateNo
Friend Class ImageGroup

    Friend Images As New List(Of ImageInfo)


End Class

Friend Class ImageInfo


    Friend ImagePath As String
    Friend FileBytes As Integer
    Friend IsExtra As Boolean
    Friend IsPrivate As Boolean

    Friend PageNumber As Integer

    Friend Index As Integer

End Class
End Namespace
