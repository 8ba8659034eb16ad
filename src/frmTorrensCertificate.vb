' Hosts a Torrens certificate editing control in a form and drives its toolbar, lock state,
' recording, report output and closing. Events raised by the hosted control are wired in Load to
' handlers here, which open dialogs, show warnings or relock the form. Every toolbar button goes
' through toolcode, which checks the edit right, runs the command and then refreshes the title
' asterisk from _isSaved. SetToolBarAccess and ChangeState are called in pairs so that button
' states and the enabled state of tagged controls agree. A document-deletion notifier clears
' matching document ids on the certificate and saves it.
Imports AutoTorrensModule
Imports AutoTorrensModule.ControlHandler
Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition
Imports DevExpress.XtraBars.Utils
Imports BrateNoSecUtil.EventInfo
Imports BrateNo.Domain
Imports BrateNo.Domain.TypeDefinition
Namespace BrateNo
Public Class frmTorrensCertificate
    Implements ILockable, IDocumentObserver

    ''' <summary>
    ''' Set from the loaded certificate's Id and exposed through TorrensId; an Id of zero or less is
    ''' handled as a new certificate.
    ''' </summary>
    Private _torrensId As Integer
    ''' <summary>
    ''' Modes passed to SetToolBarAccess. Unknown, or a cast 0, matches no case there, so the button
    ''' layout is left as it was while the Record, Print and number-field states are still
    ''' recomputed.
    ''' </summary>
    Private Enum EditType
        IsNew = 1
        Edit = 2
        Locked = 3
        Unknown = 4
    End Enum

#Region "Fields"
    ''' <summary>
    ''' Last mode applied by SetToolBarAccess, reapplied each time the form is activated.
    ''' </summary>
    Private _editType As EditType
    ''' <summary>
    ''' Starts False, so closing prompts to save until a Save or Process succeeds; Unlock sets it
    ''' back to False.
    ''' </summary>
    Private _isSaved As Boolean
    ''' <summary>
    ''' Created in the constructor and docked to fill; almost every command and handler delegates to
    ''' it.
    ''' </summary>
    Private TorrensCertificateControl As ITorrensCertificateControl
    ''' <summary>
    ''' When True, a successful Save closes the form and a successful Process leaves it unlocked in
    ''' Edit mode; CreateRecordedTorrens clears it before its own Save.
    ''' </summary>
    Private _formWillCloseAfterProcessing As Boolean = False
    ''' <summary>
    ''' These constants are both toolcode command names and the argument ReportPrint compares
    ''' against, so the two must stay identical.
    ''' </summary>
    Private Const Print As String = "Print"
    Private Const Preview As String = "Preview"
    ''' <summary>
    ''' Guards Record against re-entry, because toolcode calls DoEvents and a second click could
    ''' otherwise start another recording.
    ''' </summary>
    Private _runningExclusiveProcess As Boolean = False
    ''' <summary>
    ''' Shared buffer for FindControlsOnParentForm; every call clears and refills the same list
    ''' instance.
    ''' </summary>
    Private _allControls As New List(Of Control)
    ''' <summary>
    ''' Holds the notifier passed to AttachEvent.
    ''' </summary>
    Private _brateNoNotifier As BrateNoNotifier = Nothing
#End Region


#Region "Public properties"
    ''' <summary>
    ''' Setting this from outside does not update the title asterisk, which only changes at the end
    ''' of toolcode.
    ''' </summary>
    Public Property IsSaved() As Boolean
        Get
            Return _isSaved
        End Get
        Set(ByVal value As Boolean)
            _isSaved = value
        End Set
    End Property

    Public ReadOnly Property TorrensId() As Integer
        Get
            Return _torrensId
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The control must be assigned here because Load, SetToolBarAccess and every command
    ''' dereference it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.TorrensCertificateControl = GetTorrensControl()
        Me.Controls.Add(Me.TorrensCertificateControl)
        With CType(Me.TorrensCertificateControl, Control)
            .Dock = DockStyle.Fill
        End With
    End Sub
    ''' <summary>
    ''' Nothing is replaced with a new empty certificate. The control is loaded before
    ''' SetToolBarAccess because that method reads the control's certificate. Example: Id 0 unlocks
    ''' the form in IsNew mode; Id 42 locks it in Locked mode.
    ''' </summary>
    Public Sub LoadTorrensCertificate(ByVal torrensCertifcate As ITorrensCertificate)
        If torrensCertifcate Is Nothing Then
            torrensCertifcate = New TorrensCertificate
        End If
        Me._torrensId = torrensCertifcate.Id
        Me.TorrensCertificateControl.LoadTorrensForm(torrensCertifcate, TorrensTypeOfNumberWearing.BothWearNumber)
        If torrensCertifcate.Id <= 0 Then
            ChangeState(LockableState.Unlocked)
            SetToolBarAccess(EditType.IsNew)
        Else
            ChangeState(LockableState.Locked)
            SetToolBarAccess(EditType.Locked)
        End If

        ' The caption follows the same option that toolcode "Record" uses to choose between
        ' attaching and creating a recording.
        If AutoTorrensModule.DataController.Options.ShouldUseAttachedRecording() Then
            Me.btnRecord.Caption = "Attach Recording"
        Else
            Me.btnRecord.Caption = "Record"
        End If

    End Sub


    ''' <summary>
    ''' Opens the default Torrens report and binds it to a one-item list holding the current
    ''' certificate. Print prints directly, Preview opens a window titled with the certificate
    ''' number, and any other string only binds the data.
    ''' </summary>
    Private Sub ReportPrint(ByVal type As String)
        Dim reportId As Integer = AutoTorrensModule.DataController.Options.GetDefaultReportId()
        Dim reporter As New ReportDesigner.ReportDefinition

        reporter.Open(reportId, ReportDesigner.ReportTypeEnum.Torrens)

        Dim certificateList As New List(Of ITorrensCertificate)
        certificateList.Add(Me.TorrensCertificateControl.TorrensCertificate)

        reporter.DataSource = ReportDesigner.TorrensReport.Convert(certificateList.ToList())
        If type = Print Then
            reporter.Print()
        ElseIf type = Preview Then
            Dim previewForm As frmPreview = reporter.Preview()
            previewForm.Text = "Torrens Certificate " & Me.TorrensCertificateControl.TorrensCertificate.Number
        End If
    End Sub

    ''' <summary>
    ''' If the document cannot be opened, the reason is shown in a warning list and the Record
    ''' button is re-enabled.
    ''' </summary>
    Private Sub OpenRecordedDocument(ByVal sender As Object, ByVal e As AutoTorrensModule.Domain.TorrensEventArgs(Of Integer))
        Try
            OpenDocument(e.Value, DocOpenSource.Grid)
        Catch ex As Exception
            'Couln't open the doc
            Dim warnList As New frmWarnList
            warnList.AddWarning("Failed to Open the requested Document because: " + ex.Message, False)
            warnList.ShowDialog(Me)
            LockRecordingButton(False)
        End Try
    End Sub

    ''' <summary>
    ''' Called from SetToolBarAccess, the recording paths, the open-document handlers and
    ''' DocDeleted.
    ''' </summary>
    Public Sub LockRecordingButton(ByVal recordingIsLocked As Boolean)
        If recordingIsLocked Then
            Me.btnRecord.Enabled = False
        Else
            Me.btnRecord.Enabled = True
        End If
    End Sub

    Public Sub LockPrintingButton(ByVal printingIsLocked As Boolean)
        If printingIsLocked Then
            Me.btnPrint.Enabled = False
        Else
            Me.btnPrint.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The transfer dialog opens only when the source certificate exists and has a positive Id; it
    ''' receives the current certificate's memorials. Otherwise OK just dismisses the message, and
    ''' Cancel tells the control the transfer failed.
    ''' </summary>
    Private Sub OpenTransferringDialog(ByVal sender As Object, ByVal e As TorrensEventArgs(Of ITorrensTransfer))

        Dim transferring As ITorrensTransfer = e.Value

        If transferring.TransferredFromCertificate IsNot Nothing AndAlso transferring.TransferredFromCertificate.Id > 0 Then
            Dim transferDialog As New frmTorrensTransferring(transferring, Me.TorrensCertificateControl.TorrensCertificate.Memorials)
            AddHandler transferDialog.CloseTransferDialog, AddressOf completingTransfer

            transferDialog.ShowDialog(Me)
        Else
            Dim result As DialogResult = MessageBox.Show("That transferrable item does not exist.", "Torrens Transfer Error", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)

            If result = Windows.Forms.DialogResult.Cancel Then
                Me.TorrensCertificateControl.TransferCompleting(transferring, False)
            End If
        End If

    End Sub
    ''' <summary>
    ''' The sender is cast to TorrensTransferringControl, and its ResultIsOK value decides whether
    ''' the control completes the transfer.
    ''' </summary>
    Private Sub completingTransfer(ByVal sender As Object, ByVal e As AutoTorrensModule.Domain.TorrensEventArgs(Of ITorrensTransfer))
        Dim control As TorrensTransferringControl = CType(sender, TorrensTransferringControl)
        Me.TorrensCertificateControl.TransferCompleting(e.Value, control.ResultIsOK)
    End Sub
    ''' <summary>
    ''' Raised by the memorial edit form; the edited memorial goes back to the control to be saved.
    ''' </summary>
    Public Sub MemorialEdit_Complete(ByVal sender As Object, ByVal e As TorrensEventArgs(Of ITorrensMemorial))
        Me.TorrensCertificateControl.SaveMemorial(e.Value)
    End Sub
    ''' <summary>
    ''' Warnings are added as non-critical and criticals as critical in one list. The dialog and the
    ''' relock happen only when at least one message exists, so null or empty lists do nothing.
    ''' </summary>
    Private Sub ValidationHandler(ByVal sender As Object, ByVal e As ValidationErrorEventArgs)
        Dim pass As Boolean = False
        Dim warnList As New frmWarnList
        If e.Warnings IsNot Nothing Then
            For Each Warning As String In e.Warnings
                warnList.AddWarning(Warning, False)
                pass = True
            Next
        End If
        If e.Criticals IsNot Nothing Then
            For Each Critical As String In e.Criticals
                warnList.AddWarning(Critical, True)
                pass = True
            Next
        End If
        If pass Then
            warnList.ShowDialog(Me)
            LockForm(Me, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Cuts the title at the first asterisk and then re-adds one if unsaved, so the asterisk never
    ''' doubles. Example: "Torrens Certificate 12*" becomes "Torrens Certificate 12", and gets "*"
    ''' again while unsaved.
    ''' </summary>
    Private Sub handleAsterickDisplay(ByVal isSaved As Boolean)
        Dim pos As Integer = Me.Text.IndexOf("*")
        Dim formTitle As String = Me.Text.Substring(0, If(pos > -1, pos, Me.Text.Length))
        If Not isSaved Then
            Me.Text = formTitle + "*"
        Else
            Me.Text = formTitle
        End If
    End Sub

    ''' <summary>
    ''' Has the EventHandler shape so it can handle TorrensSaved and LockTorrens; ValidationHandler
    ''' calls it directly.
    ''' </summary>
    Private Sub LockForm(ByVal sender As Object, ByVal e As System.EventArgs)
        toolcode("Lock")
    End Sub

    ''' <summary>
    ''' The edit form is modal; its result returns through EditFinished to MemorialEdit_Complete.
    ''' </summary>
    Private Sub OpenMemorialEdit(ByVal sender As Object, ByVal e As TorrensMemorialEventArgs)
        Dim editForm As New frmTorrensMemorialEdit(e)
        AddHandler editForm.EditFinished, AddressOf MemorialEdit_Complete
        editForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' On failure, recomputes the Record lock with the same rule as SetToolBarAccess: Record stays
    ''' enabled only when a number is assigned and no recorded document exists.
    ''' </summary>
    Private Sub OpenDocumentEdit(ByVal sender As Object, ByVal e As TorrensEventArgs(Of Integer))
        Try
            OpenDocument(e.Value, DocOpenSource.Grid)
        Catch ex As Exception
            'Couln't open the doc
            Dim warnList As New frmWarnList
            warnList.AddWarning("Failed to Open the requested Document because: " + ex.Message, False)
            warnList.ShowDialog(Me)
            Dim certificate As ITorrensCertificate = Me.TorrensCertificateControl.TorrensCertificate
            LockRecordingButton(Not (certificate.IsNumberAssigned() AndAlso Not certificate.HasRecordedDocument))
        End Try
    End Sub

    Private Sub DisplayReport(ByVal sender As Object, ByVal e As TorrensReportEventArgs)
    End Sub

    ''' <summary>
    ''' Needs both the instrument and department options above zero. It builds a document from the
    ''' certificate (dates, file and doc numbers, default grantor, related deed), saves it and gives
    ''' the new DocID to the control. It then saves the certificate, which also relocks the form,
    ''' and opens the new document unlocked.
    ''' </summary>
    Private Sub CreateRecordedTorrens()
        Dim instrument As Integer = DataController.Options.GetRecordingInstrument()
        Dim department As Integer = DataController.Options.GetRecordingDepartment()

        If (instrument > 0 AndAlso department > 0) Then

            Dim torrens As ITorrensCertificate = Me.TorrensCertificateControl.TorrensCertificate

            Dim db As New ServerDataDC

            Dim recordedDoc As New Automation.Documents.Document(instrument, department, getRecordedDate(torrens), 0, "Torrens Certificate Module")


            recordedDoc.FileNumber = torrens.FileNumber
            recordedDoc.DocNumber = torrens.Number

            If torrens.RecordDate.HasValue Then
                ' Round-tripping through the short date string drops the time of day from the
                ' record date.
                recordedDoc.DocumentDate = CDate(torrens.RecordDate.Value.ToShortDateString)
            End If

            Dim grantor As String = DataController.Options.DefaultGrantorName()
            If Not String.IsNullOrEmpty(grantor) Then
                recordedDoc.Grantors.Add(New Automation.Documents.Party(grantor, Automation.Documents.PartyType.Grantor))
            End If

            If torrens.DeedDocumentId > 0 Then
                recordedDoc.RelatedDocs.Add(New Automation.Documents.RelatedDocument(torrens.DeedDocument.Number))
            End If

            recordedDoc.Save(db)
            Me.TorrensCertificateControl.TorrensDocumentRecorded(recordedDoc.DocID)
            ' Cleared so that the Save below keeps the form open while the recorded document is
            ' opened.
            _formWillCloseAfterProcessing = False

            toolcode("Save")

            ' The document is opened only after the certificate has been saved with the new DocID.
            OpenDocument(recordedDoc.DocID, DocOpenSource.Grid).UnlockDoc()

            LockRecordingButton(True)
        Else
            Dim errorList As New List(Of String)
            ' Instrument is checked first, so when both options are missing only the instrument
            ' message appears.
            If instrument <= 0 Then
                errorList.Add("An instrument must be selected to create the License document")
            ElseIf department <= 0 Then
                errorList.Add("A Department must be selected to create a License document")
            Else
                errorList.Add("The License document could not be created.")
            End If

            ' Routed through ValidationHandler so the message shows in the warning list and the
            ' form is relocked.
            ValidationHandler(Me, New ValidationErrorEventArgs(Nothing, errorList))
        End If
    End Sub

    ''' <summary>
    ''' Uses the deed's recorded date only when the option is on and the deed has one; otherwise
    ''' uses the current time. Example: option on but no deed gives Now.
    ''' </summary>
    Private Function getRecordedDate(ByVal certificate As ITorrensCertificate) As DateTime
        Dim deedDate As Boolean = DataController.Options.ShouldUseDeedDateAsRecordedDate()

        If deedDate AndAlso certificate.DeedDocument IsNot Nothing AndAlso certificate.DeedDocument.Recorded.HasValue Then
            Return certificate.DeedDocument.Recorded.Value
        Else
            Return Now
        End If
    End Function

    ''' <summary>
    ''' Only OK with a DocumentId above zero attaches the document. The save goes straight to the
    ''' control and bypasses toolcode, so _isSaved and the lock state stay as they were.
    ''' </summary>
    Private Sub AttachExistingRecording()
        Dim attachDialog As New frmTorrensAttachRecord()
        Dim result As DialogResult = attachDialog.ShowDialog()

        If (result = DialogResult.OK AndAlso attachDialog.DocumentId > 0) Then
            Me.TorrensCertificateControl.TorrensCertificate.RecordedDocumentId = attachDialog.DocumentId
            Me.TorrensCertificateControl.Save(TorrensSaveType.SaveOnly)
            LockRecordingButton(True)

        Else
            'can't recording (user probably canceled)
            'nothing to do
        End If
    End Sub

    ''' <summary>
    ''' TorrensSaved and LockTorrens both go to LockForm, so a save from inside the control also
    ''' relocks the form.
    ''' </summary>
    Private Sub frmTorrensCertificate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler TorrensCertificateControl.TorrensSaved, AddressOf LockForm
        AddHandler TorrensCertificateControl.ReportPrint, AddressOf DisplayReport
        AddHandler TorrensCertificateControl.ValidationError, AddressOf ValidationHandler
        AddHandler Me.TorrensCertificateControl.LockTorrens, AddressOf LockForm
        AddHandler Me.TorrensCertificateControl.EditMemorial, AddressOf OpenMemorialEdit
        AddHandler Me.TorrensCertificateControl.DocumentSelected, AddressOf OpenDocumentEdit
        AddHandler Me.TorrensCertificateControl.OpenRecordedTorrens, AddressOf OpenRecordedDocument
        AddHandler Me.TorrensCertificateControl.OpenTransferDialog, AddressOf OpenTransferringDialog
    End Sub

    ''' <summary>
    ''' Reapplying the stored mode recomputes the Record lock from the current certificate.
    ''' </summary>
    Private Sub frmAutoTorrens_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetToolBarAccess(_editType)
    End Sub

    ''' <summary>
    ''' Yes cancels this close and saves; the form closes afterwards only if
    ''' _formWillCloseAfterProcessing is set. No lets it close and Cancel keeps it open. The
    ''' control's Closing runs in every case, canceled closes included.
    ''' </summary>
    Private Sub frmTorrensCertificate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not _isSaved Then
            Dim message As DialogResult = MessageBox.Show("Do you want to save the changes you made to this certificate?", "Save changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            If message = Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
                toolcode("Save")
            ElseIf message = Windows.Forms.DialogResult.No Then
                e.Cancel = False
            Else 'canceled
                e.Cancel = True
            End If

        End If
        Me.TorrensCertificateControl.Closing()
    End Sub

    ''' <summary>
    ''' Disposes the event handler list and the form once closing has finished.
    ''' </summary>
    Private Sub frmTorrensCertificate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Events.Dispose()
        Me.Dispose(True)
        Me.Finalize()

    End Sub
#Region "Button Clicks"

    Private Sub btnUnlock_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUnlock.ItemClick
        toolcode("Unlock")
    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        toolcode("Save")
    End Sub

    Private Sub btnRecord_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRecord.ItemClick
        ' A click arriving while a recording is still running is ignored; Finally clears the flag
        ' even if recording throws.
        If Not _runningExclusiveProcess Then

            _runningExclusiveProcess = True
            Try
                toolcode("Record")
            Finally
                _runningExclusiveProcess = False
            End Try
        End If
    End Sub

    Private Sub btnProcess_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnProcess.ItemClick
        toolcode("Process")
    End Sub

    Private Sub btnViewDetails_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewDetails.ItemClick
        toolcode("ViewDetails")
    End Sub

    ''' <summary>
    ''' Both print buttons share this handler and run the same command.
    ''' </summary>
    Private Sub btnPrintCert_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrintCert.ItemClick, btnPrint.ItemClick
        toolcode(Print)
    End Sub

    Private Sub btnPreview_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPreview.ItemClick
        toolcode(Preview)
    End Sub

    Private Sub btnCancel_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        toolcode("Cancel")
    End Sub

#End Region

#Region "Toolbar Code"

    ''' <summary>
    ''' DoEvents flushes pending UI messages before the command runs. The right is checked once:
    ''' Save, Process and Unlock need it, the other commands do not. An unknown command only
    ''' refreshes the asterisk.
    ''' </summary>
    Public Sub toolcode(ByVal sCommand As String)
        System.Windows.Forms.Application.DoEvents()
        Dim authorized As Boolean = CurrentUser.HasRights("at_edit_torrens")

        Select Case sCommand
            Case "Save"
                If authorized Then
                    ' Success locks the form; failure leaves it unlocked in Edit mode so the data
                    ' can be corrected.
                    If Me.TorrensCertificateControl.Save(TorrensSaveType.SaveOnly) Then
                        _isSaved = True
                        SetToolBarAccess(EditType.Locked)
                        ChangeState(LockableState.Locked)
                        If _formWillCloseAfterProcessing Then
                            ' Cast 0 matches no toolbar mode, but the Record and Print states are
                            ' still updated before the form closes.
                            SetToolBarAccess(CType(0, EditType))
                            Me.Close()
                        End If
                    Else
                        ChangeState(LockableState.Unlocked)
                        SetToolBarAccess(EditType.Edit)
                    End If
                Else
                    InsRightsMessage()
                End If
            Case "Process"
                If authorized Then
                    ' Success retitles the form with the certificate number, which the process
                    ' step may have assigned, then locks it.
                    If Me.TorrensCertificateControl.Save(TorrensSaveType.SaveAndProcess) Then
                        _isSaved = True
                        If Not _formWillCloseAfterProcessing Then
                            SetToolBarAccess(EditType.Locked)
                            Me.Text = "Torrens Certificate " & Me.TorrensCertificateControl.TorrensCertificate.Number
                            ChangeState(LockableState.Locked)
                        Else
                            ChangeState(LockableState.Unlocked)
                            SetToolBarAccess(EditType.Edit)
                        End If
                    Else
                        ChangeState(LockableState.Unlocked)
                        SetToolBarAccess(EditType.Edit)
                    End If
                Else
                    InsRightsMessage()
                End If
            Case "Unlock"
                If authorized Then
                    ChangeState(LockableState.Unlocked)
                    SetToolBarAccess(EditType.Edit)
                    If Me.TorrensCertificateControl.InitialFocusControl IsNot Nothing Then
                        Me.TorrensCertificateControl.InitialFocusControl.Focus()
                    End If
                    ' Marking unsaved makes the title gain an asterisk and makes closing prompt to
                    ' save.
                    _isSaved = False
                Else
                    InsRightsMessage()
                End If
            Case "Lock"
                ChangeState(LockableState.Locked)
                SetToolBarAccess(EditType.Locked)
            Case "Refresh"
                Me.Refresh()
            Case "Record"
                Dim attachRecording As Boolean = AutoTorrensModule.DataController.Options.ShouldUseAttachedRecording()
                If (attachRecording) Then
                    AttachExistingRecording()
                Else
                    CreateRecordedTorrens()
                End If
            Case "Cancel"
                Me.Close()
            Case Print
                ReportPrint(Print)
            Case Preview
                ReportPrint(Preview)
            ' Both command names open the same non-modal details form, owned by this form.
            Case "ViewDetails", "ViewTorrensInfo"
                Dim detailForm As New frmDocInfo(EventLogItemType.Torrens, Me.TorrensCertificateControl.TorrensCertificate.Id)
                detailForm.StartPosition = FormStartPosition.CenterScreen
                detailForm.Show(Me)
        End Select
        ' Runs after every command, so the title always reflects _isSaved.
        handleAsterickDisplay(_isSaved)
    End Sub

    ''' <summary>
    ''' Record is locked unless the certificate has a number and no recorded document. Example: a
    ''' numbered certificate without a recording enables Record; once a recording exists it is
    ''' disabled. Print is always enabled, and the number field is accessible only in Locked mode.
    ''' </summary>
    Private Sub SetToolBarAccess(ByVal type As EditType)
        Dim certificate As ITorrensCertificate = Me.TorrensCertificateControl.TorrensCertificate

        Dim accessNumberField As Boolean
        Dim mainWindow As frmMain = CType(MainForm, frmMain)

        accessNumberField = False

        Dim lockRecord As Boolean
        Dim lockPrint As Boolean

        lockRecord = False
        lockPrint = False

        If Not (certificate.IsNumberAssigned() AndAlso Not certificate.HasRecordedDocument) Then
            lockRecord = True
        End If

        Select Case type
            Case EditType.IsNew
                SetToolbarMode(EditType.IsNew)
            Case EditType.Locked
                SetToolbarMode(EditType.Locked)
                accessNumberField = True
            Case EditType.Edit
                SetToolbarMode(EditType.Edit)
        End Select

        Me.TorrensCertificateControl.AccessNumberField(accessNumberField)
        Me.LockRecordingButton(lockRecord)
        Me.LockPrintingButton(lockPrint)
        _editType = type
    End Sub

    ''' <summary>
    ''' Record, Print, Cancel, Unlock and Process are always made visible, while Save's visibility
    ''' is only set in Edit and IsNew. Locked enables only Unlock among the editing buttons.
    ''' </summary>
    Private Sub SetToolbarMode(ByVal mode As EditType)
        btnRecord.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        btnPrint.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        btnCancel.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        btnUnlock.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        btnProcess.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

        If mode = EditType.Edit Then
            btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            btnSave.Enabled = True
            btnProcess.Enabled = True
            btnUnlock.Enabled = False
            btnCancel.Enabled = True
        ElseIf mode = EditType.IsNew Then
            btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            btnCancel.Enabled = True
            btnProcess.Enabled = True
            btnSave.Enabled = True
            btnUnlock.Enabled = False
        ElseIf mode = EditType.Locked Then
            btnUnlock.Enabled = True
            btnSave.Enabled = False
            btnCancel.Enabled = False
            btnProcess.Enabled = False
        End If

    End Sub

#End Region


#Region "ILockable Implementation"

    ''' <summary>
    ''' Walks every descendant of the form and keeps those whose Tag is "lock".
    ''' </summary>
    Public Function ControlsToLock() As System.Collections.Generic.List(Of System.Windows.Forms.Control) Implements ILockable.ControlsToLock
        Dim list As New List(Of Control)
        For Each ctrl As Control In FindControlsOnParentForm(Me)
            If ctrl.Tag = "lock" Then
                list.Add(ctrl)
            End If
        Next
        Return list
    End Function

    ''' <summary>
    ''' Lockable controls receive the state so they handle their own children; other controls are
    ''' enabled only when Unlocked.
    ''' </summary>
    Public Sub ChangeState(ByVal state As LockableState) Implements ILockable.ChangeState
        Dim enableStatus As Boolean = state = LockableState.Unlocked

        For Each ctrl As Control In Me.ControlsToLock
            If TypeOf (ctrl) Is ILockable Then
                Dim lockableCtrl As ILockable = CType(ctrl, ILockable)
                lockableCtrl.ChangeState(state)
            Else
                ctrl.Enabled = enableStatus
            End If
        Next

    End Sub

#End Region

#Region "Collect All Controls On Parent Control & Children"

    ''' <summary>
    ''' Depth-first, parent before children; the result is the shared _allControls list, overwritten
    ''' by the next call.
    ''' </summary>
    Public Function FindControlsOnParentForm(ByVal parentForm As Control) As List(Of Control)

        _allControls.Clear()
        iterateControls(parentForm)
        Return _allControls
    End Function

    Private Sub iterateControls(ByVal child As Control)
        For Each ctrl As Control In child.Controls
            _allControls.Add(ctrl)
            iterateControls(ctrl)
        Next
    End Sub

#End Region

#Region "IDocumentObserver Implementation"
    ''' <summary>
    ''' Keeps the notifier and subscribes DocDeleted to its deletions.
    ''' </summary>
    Friend Sub AttachEvent(ByVal subject As BrateNoNotifier) Implements IDocumentObserver.AttachEvent
        _brateNoNotifier = subject
        AddHandler subject.DocumentDeleted, AddressOf DocDeleted
    End Sub

    ''' <summary>
    ''' Does nothing once the form is disposed. A match on the recorded id clears it and re-enables
    ''' Record, and a match on the deed id clears that id; the certificate is saved once even if
    ''' both match.
    ''' </summary>
    Public Sub DocDeleted(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of Document)) Implements IDocumentObserver.DocDeleted
        If Me.IsDisposed Then Exit Sub

        If Not e.Value Is Nothing Then
            Dim torrens As ITorrensCertificate = TorrensCertificateControl.TorrensCertificate
            Dim needSave As Boolean = False
            If e.Value.DocID = torrens.RecordedDocumentId Then
                torrens.RecordedDocumentId = 0
                LockRecordingButton(False)
                needSave = True
            End If
            If e.Value.DocID = torrens.DeedDocumentId Then
                torrens.DeedDocumentId = 0
                needSave = True
            End If
            If needSave Then
                TorrensCertificateControl.Save(TorrensSaveType.SaveOnly)
            End If
        End If

    End Sub
#End Region


End Class
End Namespace
