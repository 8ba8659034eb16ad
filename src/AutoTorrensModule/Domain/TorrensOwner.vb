Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' The owner's address on a certificate.
    ''' </summary>
    <Serializable()> _
    Public Class TorrensOwner
        Public Property Address As String = String.Empty
        Public Property City As String = String.Empty
        Public Property County As String = String.Empty
        Public Property StateId As Integer
        Public Property StateName As String = String.Empty
        Public Property StateAbbreviation As String = String.Empty
        Public Property Zip As String = String.Empty
        Public Property OwnerType As String = String.Empty
    End Class

    ''' <summary>
    ''' A recorded document of the program that a certificate refers to (its deed).
    ''' </summary>
    <Serializable()> _
    Public Class TorrensDocument
        Public Property Id As Integer
        Public Property Number As String = String.Empty
        Public Property Recorded As Date?
    End Class
End Namespace
