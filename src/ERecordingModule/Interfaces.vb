Namespace ERecordingModule

''' <summary>
''' An electronic recording package as stored in ePackage: its documents and its status.
''' </summary>
Public Interface IRequestPackage
    ReadOnly Property PackageID As Integer
    ReadOnly Property PackageNumber As String
    ReadOnly Property SubmitterName As String
    ReadOnly Property VendorName As String
    ReadOnly Property DateTimeReceived As Date?
    ReadOnly Property Status As IPackageStatus
    ReadOnly Property Documents As IList(Of IERecordDocument)
End Interface

''' <summary>
''' The package's state (ePackageStatus) and the reasons it is rejected for.
''' </summary>
Public Interface IPackageStatus
    Property StatusID As Integer
    Property Name As String
    ReadOnly Property Errors As IList(Of IRecordingError)
End Interface

''' <summary>
''' One document of a package (ePackageDocuments). IsApproved is Nothing until the reviewer decides.
''' </summary>
Public Interface IERecordDocument
    ReadOnly Property DocID As Integer
    ReadOnly Property DocumentSequence As Integer
    ReadOnly Property DocNumber As String
    ReadOnly Property Instrument As String
    Property IsApproved As Boolean?
    ReadOnly Property ActionItems As IEnumerable(Of IActionItem)
End Interface

''' <summary>
''' A check a document must pass before it can be approved.
''' </summary>
Public Interface IActionItem
    ReadOnly Property Description As String
    ReadOnly Property IsValidated As Boolean
End Interface

''' <summary>
''' A reason a package or one of its documents (PRIADocumentIndex, its DocumentSequence; -1 for the
''' whole package) is rejected: a stored reason (RejectionReasonID) or typed text (ID 0).
''' </summary>
Public Interface IRecordingError
    Property RejectionReasonID As Integer
    Property Message As String
    Property IsRejection As Boolean
    Property IsSelected As Boolean
    Property PRIADocumentIndex As Integer
End Interface

End Namespace
