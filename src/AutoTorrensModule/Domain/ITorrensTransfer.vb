Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' The certificate a new certificate is transferred from (TorrensTransfers).
    ''' </summary>
    Public Interface ITorrensTransfer
        Property Id As Integer
        Property TransferredToCertificateId As Integer
        Property TransferredFromCertificateNumber As String
        Property TransferredFromBook As String
        Property TransferredFromPage As String
        Property TransferDate As Date?
        ''' <summary>
        ''' The source certificate, when it is one of the module's own certificates.
        ''' </summary>
        Property TransferredFromCertificate As ITorrensCertificate
        ''' <summary>
        ''' The source's memorials chosen to carry over to the new certificate.
        ''' </summary>
        ReadOnly Property CarriedMemorials As List(Of ITorrensMemorial)
    End Interface

    <Serializable()> _
    Public Class TorrensTransfer
        Implements ITorrensTransfer

        Private _carriedMemorials As New List(Of ITorrensMemorial)

        Public Property Id As Integer Implements ITorrensTransfer.Id
        Public Property TransferredToCertificateId As Integer Implements ITorrensTransfer.TransferredToCertificateId
        Public Property TransferredFromCertificateNumber As String = String.Empty Implements ITorrensTransfer.TransferredFromCertificateNumber
        Public Property TransferredFromBook As String = String.Empty Implements ITorrensTransfer.TransferredFromBook
        Public Property TransferredFromPage As String = String.Empty Implements ITorrensTransfer.TransferredFromPage
        Public Property TransferDate As Date? Implements ITorrensTransfer.TransferDate
        Public Property TransferredFromCertificate As ITorrensCertificate Implements ITorrensTransfer.TransferredFromCertificate

        Public ReadOnly Property CarriedMemorials As List(Of ITorrensMemorial) Implements ITorrensTransfer.CarriedMemorials
            Get
                Return _carriedMemorials
            End Get
        End Property
    End Class
End Namespace
