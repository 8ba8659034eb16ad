' Holds integer city and subdivision IDs with block and lot strings.
Namespace BrateNo
Public Class CityLegalFilter
    Public Property CityID As Integer
    Public Property SubdivisionID As Integer
    Public Property Block As String
    Public Property Lot As String

End Class
End Namespace
