Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' A certificate of title (TorrensCertificates) with its memorials and the certificates it was
    ''' transferred from.
    ''' </summary>
    Public Interface ITorrensCertificate
        ReadOnly Property Id As Integer
        Property Number As String
        Property Volume As String
        Property Page As String
        Property FileNumber As String
        ''' <summary>
        ''' The certificate date.
        ''' </summary>
        Property RecordDate As Date?
        Property OwnerName As String
        ReadOnly Property Owner As TorrensOwner
        Property CertificateTypeId As Integer
        ReadOnly Property CertificateType As String
        Property ConsiderationTypeId As Integer
        ReadOnly Property ConsiderationType As String
        Property Consideration As Decimal?
        Property LegalDescription As String
        Property Notes As String
        Property DeedDocumentId As Integer
        ReadOnly Property DeedDocument As TorrensDocument
        Property RecordedDocumentId As Integer
        ReadOnly Property HasRecordedDocument As Boolean
        Function IsNumberAssigned() As Boolean
        ReadOnly Property Status As TorrensStatus
        ReadOnly Property CancelledDate As Date?
        ReadOnly Property CancelledByCertificateId As Integer
        ReadOnly Property Memorials As IEnumerable(Of ITorrensMemorial)
        ReadOnly Property Transfers As IEnumerable(Of ITorrensTransfer)
    End Interface
End Namespace
