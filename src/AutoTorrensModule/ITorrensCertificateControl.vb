Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' The certificate editor the certificate form hosts (see ControlHandler.GetTorrensControl).
    ''' The form runs the toolbar; the editor holds the certificate and asks the form to open
    ''' memorial, transfer and document windows.
    ''' </summary>
    Public Interface ITorrensCertificateControl
        Sub LoadTorrensForm(ByVal certificate As ITorrensCertificate, ByVal numberWearing As TorrensTypeOfNumberWearing)
        ''' <summary>
        ''' Validates and stores the certificate; False when it was not stored.
        ''' </summary>
        Function Save(ByVal saveType As TorrensSaveType) As Boolean
        ''' <summary>
        ''' Takes back the memorial the memorial window edited.
        ''' </summary>
        Sub SaveMemorial(ByVal memorial As ITorrensMemorial)
        ''' <summary>
        ''' Ends the transfer asked for with OpenTransferDialog: completed, or dropped.
        ''' </summary>
        Sub TransferCompleting(ByVal transfer As ITorrensTransfer, ByVal completed As Boolean)
        Sub TorrensDocumentRecorded(ByVal documentId As Integer)
        ''' <summary>
        ''' Whether the number leads to the recorded document.
        ''' </summary>
        Sub AccessNumberField(ByVal access As Boolean)
        Sub Closing()
        ReadOnly Property TorrensCertificate As ITorrensCertificate
        ReadOnly Property InitialFocusControl As Control

        Event TorrensSaved As EventHandler
        Event ReportPrint As EventHandler(Of TorrensReportEventArgs)
        Event ValidationError As EventHandler(Of ValidationErrorEventArgs)
        Event LockTorrens As EventHandler
        Event EditMemorial As EventHandler(Of TorrensMemorialEventArgs)
        Event DocumentSelected As EventHandler(Of TorrensEventArgs(Of Integer))
        Event OpenRecordedTorrens As EventHandler(Of TorrensEventArgs(Of Integer))
        Event OpenTransferDialog As EventHandler(Of TorrensEventArgs(Of ITorrensTransfer))
    End Interface
End Namespace
