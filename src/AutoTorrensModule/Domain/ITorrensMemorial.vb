Namespace AutoTorrensModule.Domain
    ''' <summary>
    ''' A memorial: a recorded document noted on the certificate (TorrensMemorials).
    ''' </summary>
    Public Interface ITorrensMemorial
        Property Id As Integer
        Property TorrensCertificateId As Integer
        Property DocumentId As Integer
        Property DocumentNumber As String
        Property InstrumentType As String
        Property RecordDate As Date?
        Property DocumentDate As Date?
        Property Consideration As Decimal?
        ''' <summary>
        ''' Whom the memorial runs in favour of.
        ''' </summary>
        Property RunningFavor As String
        Property Signature As String
        Property SortOrder As Integer
        Property Notes As String
    End Interface

    <Serializable()> _
    Public Class TorrensMemorial
        Implements ITorrensMemorial

        Public Property Id As Integer Implements ITorrensMemorial.Id
        Public Property TorrensCertificateId As Integer Implements ITorrensMemorial.TorrensCertificateId
        Public Property DocumentId As Integer Implements ITorrensMemorial.DocumentId
        Public Property DocumentNumber As String = String.Empty Implements ITorrensMemorial.DocumentNumber
        Public Property InstrumentType As String = String.Empty Implements ITorrensMemorial.InstrumentType
        Public Property RecordDate As Date? Implements ITorrensMemorial.RecordDate
        Public Property DocumentDate As Date? Implements ITorrensMemorial.DocumentDate
        Public Property Consideration As Decimal? Implements ITorrensMemorial.Consideration
        Public Property RunningFavor As String = String.Empty Implements ITorrensMemorial.RunningFavor
        Public Property Signature As String = String.Empty Implements ITorrensMemorial.Signature
        Public Property SortOrder As Integer Implements ITorrensMemorial.SortOrder
        Public Property Notes As String = String.Empty Implements ITorrensMemorial.Notes

        ''' <summary>
        ''' A copy with no id, for carrying a memorial over to another certificate.
        ''' </summary>
        Public Function CopyForCertificate(ByVal certificateId As Integer) As TorrensMemorial
            Dim copy As TorrensMemorial = CType(Me.MemberwiseClone, TorrensMemorial)
            copy.Id = 0
            copy.TorrensCertificateId = certificateId
            Return copy
        End Function
    End Class
End Namespace
