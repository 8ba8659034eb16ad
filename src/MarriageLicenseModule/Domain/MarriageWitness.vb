Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' A witness or the officiant of the ceremony (MarriageWitnesses). Type 1 is a witness and
    ''' type 2 the officiant.
    ''' </summary>
    <Serializable()> _
    Public Class MarriageWitness

        Public Const WitnessType As Integer = 1
        Public Const OfficiantType As Integer = 2

        Private _name As String = String.Empty

        Public Property Id As Integer
        Public Property LicenseId As Integer
        Public Property Type As Integer = WitnessType
        Public Property FirstName As String = String.Empty
        Public Property LastName As String = String.Empty
        Public Property Title As String = String.Empty
        Public Property Street As String = String.Empty
        Public Property City As String = String.Empty
        Public Property County As String = String.Empty
        Public Property StateId As Integer
        Public Property Zip As String = String.Empty

        ''' <summary>
        ''' The name as entered; when only first and last names were given, those two joined.
        ''' </summary>
        Public Property Name As String
            Get
                If String.IsNullOrEmpty(_name) Then Return MarriagePartyParent.JoinNames(FirstName, LastName)
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

    End Class
End Namespace
