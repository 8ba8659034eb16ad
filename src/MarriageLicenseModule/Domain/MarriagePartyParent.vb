Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' A parent of the bride or the groom (MarriagePartyParents).
    ''' </summary>
    <Serializable()> _
    Public Class MarriagePartyParent

        Public Property Id As Integer
        Public Property PartyId As Integer
        Public Property Type As ParentType
        Public Property FirstName As String = String.Empty
        Public Property MiddleName As String = String.Empty
        Public Property LastName As String = String.Empty
        Public Property MaidenName As String = String.Empty
        Public Property Address As String = String.Empty
        Public Property City As String = String.Empty
        Public Property StateId As Integer
        Public Property Zip As String = String.Empty
        ''' <summary>
        ''' The state or country of birth (States).
        ''' </summary>
        Public Property PobStateId As Integer
        ''' <summary>
        ''' Place of birth typed as text; it wins over PobStateId when given.
        ''' </summary>
        Public Property Location As String = String.Empty

        ''' <summary>
        ''' First, middle and last name with single spaces, leaving out the parts that are empty.
        ''' </summary>
        Public Function FullName() As String
            Return JoinNames(FirstName, MiddleName, LastName)
        End Function

        Public ReadOnly Property POBName As String
            Get
                If Not String.IsNullOrEmpty(Location) Then Return Location
                Return MarriageDataFactory.LookupText(ValidationType.State, PobStateId)
            End Get
        End Property

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return JoinNames(FirstName, MiddleName, LastName, MaidenName, Location) = String.Empty AndAlso PobStateId <= 0
            End Get
        End Property

        Friend Shared Function JoinNames(ByVal ParamArray parts() As String) As String
            Return String.Join(" ", (From p In parts Where Not String.IsNullOrEmpty(p) Select p.Trim).ToArray).Trim
        End Function

    End Class
End Namespace
