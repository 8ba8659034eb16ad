' Names three editor tools: hand, selector and magnify.
Namespace BrateNo.DocImaging
Public Enum EditorToolEnum

    Hand
    Selector
    Magnify

End Enum
End Namespace
