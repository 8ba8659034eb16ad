Imports BrateNo.ReportDesigner
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' One marriage application and the licence issued on it (MarriageLicenses), with the bride,
    ''' the groom and the witnesses.
    ''' </summary>
    <Serializable()> _
    Public Class MarriageLicense

        ''' <summary>
        ''' Shown as the number of a licence whose number is given out when it is first saved.
        ''' </summary>
        Public Const AutoNumberText As String = "<- auto ->"

        Private _parties As New List(Of MarriageParty)
        Private _witnesses As New List(Of MarriageWitness)

        Public Sub New()
            _parties.Add(New MarriageParty(MarriagePartyType.Groom))
            _parties.Add(New MarriageParty(MarriagePartyType.Bride))
        End Sub

#Region "Stored values"
        Public Property Id As Integer
        Public Property Number As String = AutoNumberText
        Public Property ApplicationDate As Date?
        ''' <summary>
        ''' The date of the ceremony.
        ''' </summary>
        Public Property MarriageDate As Date?
        Public Property IssuedBy As Long
        Public Property IssuedByName As String = String.Empty
        Public Property IssuedByTitle As String = String.Empty
        Public Property IssuedByCounty As String = String.Empty
        Public Property PrintStats As Boolean
        Public Property DocId As Integer
        Public Property ReceiptId As Integer
        Public Property RecordedDocId As Integer
        Public Property CeremonyType As String = String.Empty
        Public Property CeremonyCity As String = String.Empty
        Public Property CeremonyCounty As String = String.Empty
        Public Property CeremonyStateId As Integer
        Public Property AreApplicantsRelated As Boolean
        Public Property HowRelated As String = String.Empty
        Public Property MaritalStatus As String = String.Empty
        Public Property Receipt As MarriageReceipt

        Public ReadOnly Property Parties As List(Of MarriageParty)
            Get
                Return _parties
            End Get
        End Property

        Public ReadOnly Property Witnesses As List(Of MarriageWitness)
            Get
                Return _witnesses
            End Get
        End Property
#End Region

#Region "Display values"

        Public ReadOnly Property IsNumberAssigned As Boolean
            Get
                Return Not String.IsNullOrEmpty(Number) AndAlso Number <> AutoNumberText
            End Get
        End Property

        Public ReadOnly Property HasReceipt As Boolean
            Get
                Return ReceiptId > 0 AndAlso Receipt IsNot Nothing
            End Get
        End Property

        ''' <summary>
        ''' The groom or the bride; a licence always holds both.
        ''' </summary>
        Public Function PartyToLicense(ByVal type As MarriagePartyType) As MarriageParty
            Dim party As MarriageParty = _parties.FirstOrDefault(Function(p) p.Type = type)
            If party Is Nothing Then
                party = New MarriageParty(type)
                _parties.Add(party)
            End If
            Return party
        End Function

        Public ReadOnly Property WitnessesToLicense As IEnumerable(Of MarriageWitness)
            Get
                Return _witnesses.Where(Function(w) w.Type = MarriageWitness.WitnessType)
            End Get
        End Property

        ''' <summary>
        ''' Day of the application date, "3" or, suffixed, "3rd"; empty without a date.
        ''' </summary>
        Public Function ApplicationDay(ByVal suffixed As Boolean) As String
            If Not ApplicationDate.HasValue Then Return String.Empty
            If suffixed Then Return ApplicationDate.Value.Day.Suffixed
            Return CStr(ApplicationDate.Value.Day)
        End Function

        Public ReadOnly Property ApplicationMonth As String
            Get
                Return FormatDate(ApplicationDate, "MMMM")
            End Get
        End Property

        Public ReadOnly Property ApplicationYear As String
            Get
                Return FormatDate(ApplicationDate, "yyyy")
            End Get
        End Property

        Public ReadOnly Property ApplicationTime As String
            Get
                If Not ApplicationDate.HasValue Then Return String.Empty
                Return ApplicationDate.Value.ToShortTimeString
            End Get
        End Property

        Public ReadOnly Property CeremonyDay As String
            Get
                If Not MarriageDate.HasValue Then Return String.Empty
                Return MarriageDate.Value.Day.Suffixed
            End Get
        End Property

        Public ReadOnly Property CeremonyMonth As String
            Get
                Return FormatDate(MarriageDate, "MMMM")
            End Get
        End Property

        ''' <summary>
        ''' The last two digits of the ceremony year, for forms printed with "20__".
        ''' </summary>
        Public ReadOnly Property CeremonyYearSuffix As String
            Get
                Return FormatDate(MarriageDate, "yy")
            End Get
        End Property

        Public ReadOnly Property MarriageDateText As String
            Get
                If Not MarriageDate.HasValue Then Return String.Empty
                Return MarriageDate.Value.ToShortDateString
            End Get
        End Property

        Private Shared Function FormatDate(ByVal value As Date?, ByVal format As String) As String
            If Not value.HasValue Then Return String.Empty
            Return value.Value.ToString(format)
        End Function

#End Region

    End Class
End Namespace
