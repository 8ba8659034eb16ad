Imports BrateNo.ReportDesigner
Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' The bride or the groom of a licence (MarriageParties), with their parents.
    ''' </summary>
    <Serializable()> _
    Public Class MarriageParty

        Private _parents As New List(Of MarriagePartyParent)

        Public Sub New()
        End Sub

        Public Sub New(ByVal type As MarriagePartyType)
            Me.Type = type
        End Sub

#Region "Stored values"
        Public Property Id As Integer
        Public Property LicenseId As Integer
        Public Property Type As MarriagePartyType
        Public Property FirstName As String = String.Empty
        Public Property MiddleName As String = String.Empty
        Public Property LastName As String = String.Empty
        Public Property MaidenName As String = String.Empty
        Public Property BirthName As String = String.Empty
        Public Property SSN As String = String.Empty
        Public Property DOB As Date?
        ''' <summary>
        ''' The state or country of birth (States).
        ''' </summary>
        Public Property PobStateId As Integer
        ''' <summary>
        ''' Place of birth typed as text; it wins over PobStateId when given.
        ''' </summary>
        Public Property Birthplace As String = String.Empty
        Public Property RaceId As Integer
        ''' <summary>
        ''' Years of schooling and of college, as digits.
        ''' </summary>
        Public Property Education As String = String.Empty
        Public Property College As String = String.Empty
        Public Property Street As String = String.Empty
        Public Property City As String = String.Empty
        Public Property County As String = String.Empty
        Public Property StateId As Integer
        Public Property Zip As String = String.Empty
        Public Property InCityLimits As Boolean
        Public Property AlternateStreet As String = String.Empty
        Public Property AlternateCity As String = String.Empty
        Public Property AlternateCounty As String = String.Empty
        Public Property AlternateStateId As Integer
        Public Property AlternateZip As String = String.Empty
        Public Property AltInCityLimits As Boolean
        ''' <summary>
        ''' Which marriage this is for the party: 1 for a first marriage, 0 when not given.
        ''' </summary>
        Public Property MarriageCount As Integer
        Public Property PrevEndReasonId As Integer
        Public Property DateEnded As Date?
        Public Property CourtType As String = String.Empty
        Public Property PrevMarriageLocation As String = String.Empty
        Public Property ProofTypeId As Integer
        Public Property ProofDescription As String = String.Empty

        Public ReadOnly Property Parents As List(Of MarriagePartyParent)
            Get
                Return _parents
            End Get
        End Property
#End Region

#Region "Display values"

        ''' <summary>
        ''' Whole years between the date of birth and today; 0 without a date of birth.
        ''' </summary>
        Public Function Age() As Integer
            If Not DOB.HasValue Then Return 0
            Dim years As Integer = Today.Year - DOB.Value.Year
            If DOB.Value.Date.AddYears(years) > Today Then years -= 1
            Return Math.Max(years, 0)
        End Function

        Public Function RaceName() As String
            Return MarriageDataFactory.LookupText(ValidationType.Race, RaceId)
        End Function

        Public Function EndReasonName() As String
            Return MarriageDataFactory.LookupText(ValidationType.EndReason, PrevEndReasonId)
        End Function

        Public Function ProofName() As String
            Return MarriageDataFactory.LookupText(ValidationType.Proof, ProofTypeId)
        End Function

        Public Function StateName() As String
            Return MarriageDataFactory.LookupText(ValidationType.State, StateId)
        End Function

        Public Function AltStateName() As String
            Return MarriageDataFactory.LookupText(ValidationType.State, AlternateStateId)
        End Function

        Public ReadOnly Property POBName As String
            Get
                If Not String.IsNullOrEmpty(Birthplace) Then Return Birthplace
                Return MarriageDataFactory.LookupText(ValidationType.State, PobStateId)
            End Get
        End Property

        ''' <summary>
        ''' "1st", "2nd" ...; empty when the count was not given.
        ''' </summary>
        Public ReadOnly Property MarriageCountSuffixed As String
            Get
                If MarriageCount <= 0 Then Return String.Empty
                Return MarriageCount.Suffixed
            End Get
        End Property

        ''' <summary>
        ''' Fills a name pattern: [first], [middle], [last], [maiden] and [birth] are replaced by
        ''' those names, and the spaces left by empty parts are closed up. "[last], [first]" gives
        ''' "Smith, Ann".
        ''' </summary>
        Public Function FullName(ByVal format As String) As String
            If String.IsNullOrEmpty(format) Then format = "[first] [middle] [last]"
            Dim result As String = format.Replace("[first]", FirstName).Replace("[middle]", MiddleName) _
                                         .Replace("[last]", LastName).Replace("[maiden]", MaidenName).Replace("[birth]", BirthName)
            Do While result.Contains("  ")
                result = result.Replace("  ", " ")
            Loop
            Return result.Replace(" ,", ",").Trim.TrimEnd(","c)
        End Function

        Public ReadOnly Property ParentsOfParty As IEnumerable(Of MarriagePartyParent)
            Get
                Return _parents
            End Get
        End Property

        ''' <summary>
        ''' The parent of that type, or Nothing when none was entered.
        ''' </summary>
        Public Function ParentOfParty(ByVal type As ParentType) As MarriagePartyParent
            Return _parents.FirstOrDefault(Function(p) p.Type = type)
        End Function

#End Region

    End Class
End Namespace
