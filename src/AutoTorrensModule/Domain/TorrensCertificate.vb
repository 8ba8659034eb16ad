Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule.Domain
    <Serializable()> _
    Public Class TorrensCertificate
        Implements ITorrensCertificate

        Private _owner As New TorrensOwner
        Private _memorials As New List(Of ITorrensMemorial)
        Private _transfers As New List(Of ITorrensTransfer)

        Public Property Id As Integer
        Public Property Number As String = String.Empty Implements ITorrensCertificate.Number
        Public Property Volume As String = String.Empty Implements ITorrensCertificate.Volume
        Public Property Page As String = String.Empty Implements ITorrensCertificate.Page
        Public Property FileNumber As String = String.Empty Implements ITorrensCertificate.FileNumber
        Public Property RecordDate As Date? Implements ITorrensCertificate.RecordDate
        Public Property OwnerName As String = String.Empty Implements ITorrensCertificate.OwnerName
        Public Property CertificateTypeId As Integer Implements ITorrensCertificate.CertificateTypeId
        Public Property CertificateType As String = String.Empty
        Public Property ConsiderationTypeId As Integer Implements ITorrensCertificate.ConsiderationTypeId
        Public Property ConsiderationType As String = String.Empty
        Public Property Consideration As Decimal? Implements ITorrensCertificate.Consideration
        Public Property LegalDescription As String = String.Empty Implements ITorrensCertificate.LegalDescription
        Public Property Notes As String = String.Empty Implements ITorrensCertificate.Notes
        Public Property DeedDocumentId As Integer Implements ITorrensCertificate.DeedDocumentId
        Public Property DeedDocument As TorrensDocument
        Public Property RecordedDocumentId As Integer Implements ITorrensCertificate.RecordedDocumentId
        Public Property Status As TorrensStatus = TorrensStatus.Active
        Public Property CancelledDate As Date?
        Public Property CancelledByCertificateId As Integer

        Private ReadOnly Property IdOfCertificate As Integer Implements ITorrensCertificate.Id
            Get
                Return Id
            End Get
        End Property

        Public ReadOnly Property Owner As TorrensOwner Implements ITorrensCertificate.Owner
            Get
                Return _owner
            End Get
        End Property

        Private ReadOnly Property CertificateTypeName As String Implements ITorrensCertificate.CertificateType
            Get
                Return CertificateType
            End Get
        End Property

        Private ReadOnly Property ConsiderationTypeName As String Implements ITorrensCertificate.ConsiderationType
            Get
                Return ConsiderationType
            End Get
        End Property

        Private ReadOnly Property Deed As TorrensDocument Implements ITorrensCertificate.DeedDocument
            Get
                Return DeedDocument
            End Get
        End Property

        Private ReadOnly Property StatusOfCertificate As TorrensStatus Implements ITorrensCertificate.Status
            Get
                Return Status
            End Get
        End Property

        Private ReadOnly Property DateCancelled As Date? Implements ITorrensCertificate.CancelledDate
            Get
                Return CancelledDate
            End Get
        End Property

        Private ReadOnly Property CancelledBy As Integer Implements ITorrensCertificate.CancelledByCertificateId
            Get
                Return CancelledByCertificateId
            End Get
        End Property

        Public ReadOnly Property HasRecordedDocument As Boolean Implements ITorrensCertificate.HasRecordedDocument
            Get
                Return RecordedDocumentId > 0
            End Get
        End Property

        Public Function IsNumberAssigned() As Boolean Implements ITorrensCertificate.IsNumberAssigned
            Return Not String.IsNullOrEmpty(Number)
        End Function

        Public ReadOnly Property Memorials As IEnumerable(Of ITorrensMemorial) Implements ITorrensCertificate.Memorials
            Get
                Return _memorials
            End Get
        End Property

        Public ReadOnly Property Transfers As IEnumerable(Of ITorrensTransfer) Implements ITorrensCertificate.Transfers
            Get
                Return _transfers
            End Get
        End Property

        Public ReadOnly Property MemorialList As List(Of ITorrensMemorial)
            Get
                Return _memorials
            End Get
        End Property

        Public ReadOnly Property TransferList As List(Of ITorrensTransfer)
            Get
                Return _transfers
            End Get
        End Property

    End Class
End Namespace
