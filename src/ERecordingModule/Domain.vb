Imports System.ComponentModel

Namespace ERecordingModule.Domain

Public Class RecordingError
    Implements IRecordingError, INotifyPropertyChanged

    Private _isSelected As Boolean

    Public Property RejectionReasonID As Integer Implements IRecordingError.RejectionReasonID
    Public Property Message As String Implements IRecordingError.Message
    Public Property IsRejection As Boolean Implements IRecordingError.IsRejection
    Public Property PRIADocumentIndex As Integer = -1 Implements IRecordingError.PRIADocumentIndex

    ''' <summary>
    ''' Bound two-way to the reason's check box in eRecRejection.
    ''' </summary>
    Public Property IsSelected As Boolean Implements IRecordingError.IsSelected
        Get
            Return _isSelected
        End Get
        Set(ByVal value As Boolean)
            _isSelected = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IsSelected"))
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Overrides Function ToString() As String
        Return Message
    End Function

End Class

Public Class PackageStatus
    Implements IPackageStatus

    Private ReadOnly _errors As New List(Of IRecordingError)

    Public Property StatusID As Integer Implements IPackageStatus.StatusID
    Public Property Name As String Implements IPackageStatus.Name

    Public ReadOnly Property Errors As IList(Of IRecordingError) Implements IPackageStatus.Errors
        Get
            Return _errors
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Name
    End Function

End Class

Public Class ERecordDocument
    Implements IERecordDocument

    Private ReadOnly _actionItems As New List(Of IActionItem)

    Public Sub New(ByVal docID As Integer, ByVal documentSequence As Integer, ByVal docNumber As String, ByVal instrument As String)
        Me.DocID = docID
        Me.DocumentSequence = documentSequence
        Me.DocNumber = docNumber
        Me.Instrument = instrument
    End Sub

    Public ReadOnly Property DocID As Integer Implements IERecordDocument.DocID
    Public ReadOnly Property DocumentSequence As Integer Implements IERecordDocument.DocumentSequence
    Public ReadOnly Property DocNumber As String Implements IERecordDocument.DocNumber
    Public ReadOnly Property Instrument As String Implements IERecordDocument.Instrument
    Public Property IsApproved As Boolean? Implements IERecordDocument.IsApproved

    ''' <summary>
    ''' No checks are stored for a package's documents, so the list is empty and every document can
    ''' be approved.
    ''' </summary>
    Public ReadOnly Property ActionItems As IEnumerable(Of IActionItem) Implements IERecordDocument.ActionItems
        Get
            Return _actionItems
        End Get
    End Property

End Class

Public Class RequestPackage
    Implements IRequestPackage

    Private ReadOnly _status As New PackageStatus
    Private ReadOnly _documents As New List(Of IERecordDocument)

    Public Property PackageID As Integer Implements IRequestPackage.PackageID
    Public Property PackageNumber As String Implements IRequestPackage.PackageNumber
    Public Property SubmitterName As String Implements IRequestPackage.SubmitterName
    Public Property VendorName As String Implements IRequestPackage.VendorName
    Public Property DateTimeReceived As Date? Implements IRequestPackage.DateTimeReceived

    Public ReadOnly Property Status As IPackageStatus Implements IRequestPackage.Status
        Get
            Return _status
        End Get
    End Property

    Public ReadOnly Property Documents As IList(Of IERecordDocument) Implements IRequestPackage.Documents
        Get
            Return _documents
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return PackageNumber
    End Function

End Class

End Namespace
