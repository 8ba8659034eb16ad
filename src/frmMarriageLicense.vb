Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain

Namespace BrateNo
''' <summary>
''' The marriage licence window: hosts the module's licence editor and runs its toolbar (unlock,
''' save, print, preview, export, details). A stored licence opens locked, a new one unlocked.
''' </summary>
Public Class frmMarriageLicense
    Implements BrateNo.Domain.ILockable, IDocumentObserver

    Private _isSaved As Boolean
    Private _loading As Boolean
    Private _brateNoNotifier As BrateNoNotifier = Nothing

#Region "Public properties"

    Public Property IsSaved() As Boolean
        Get
            Return _isSaved
        End Get
        Set(ByVal value As Boolean)
            _isSaved = value
        End Set
    End Property

    Public ReadOnly Property LicenseId() As Integer
        Get
            Return LicenseControl.License.Id
        End Get
    End Property

    Public ReadOnly Property LicenseNumber() As String
        Get
            Return LicenseControl.License.Number
        End Get
    End Property

    ''' <summary>
    ''' Whether the user may send this licence to the state.
    ''' </summary>
    Public WriteOnly Property CanExportLicense() As Boolean
        Set(ByVal value As Boolean)
            btnExport.Enabled = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Shows the licence with that id; 0 (or an id no longer stored) starts a new application.
    ''' </summary>
    Public Sub LoadLicense(ByVal licenseId As Integer)
        Dim license As MarriageLicense = Nothing
        If licenseId > 0 Then license = MarriageDataFactory.GetLicense(licenseId)
        _loading = True
        If license Is Nothing Then
            LicenseControl.LoadLicense(MarriageDataFactory.NewLicense())
            ChangeState(BrateNo.Domain.TypeDefinition.LockableState.Unlocked)
            SetToolbarMode(False)
        Else
            LicenseControl.LoadLicense(license)
            ChangeState(BrateNo.Domain.TypeDefinition.LockableState.Locked)
            SetToolbarMode(True)
        End If
        _loading = False
    End Sub

    Private Sub SetToolbarMode(ByVal locked As Boolean)
        btnUnlock.Enabled = locked
        btnSave.Enabled = Not locked
    End Sub

    Private Sub LicenseControl_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles LicenseControl.Changed
        If Not _loading Then
            _isSaved = False
            handleAsterickDisplay(_isSaved)
        End If
    End Sub

    Private Sub LicenseControl_ValidationError(ByVal sender As Object, ByVal e As ValidationErrorEventArgs) Handles LicenseControl.ValidationError
        Dim warnList As New frmWarnList
        For Each warning As String In e.Warnings
            warnList.AddWarning(warning, False)
        Next
        For Each critical As String In e.Criticals
            warnList.AddWarning(critical, True)
        Next
        warnList.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Strips everything from the first asterisk on, then adds one back only when unsaved.
    ''' </summary>
    Private Sub handleAsterickDisplay(ByVal isSaved As Boolean)
        Dim pos As Integer = Me.Text.IndexOf("*")
        Dim formTitle As String = Me.Text.Substring(0, If(pos > -1, pos, Me.Text.Length)).TrimEnd
        Me.Text = If(isSaved, formTitle, formTitle & " *")
    End Sub

#Region "Button Clicks"

    Private Sub btnUnlock_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUnlock.ItemClick
        toolcode("Unlock")
    End Sub

    Private Sub btnSave_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        toolcode("Save")
    End Sub

    Private Sub btnCancel_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        toolcode("Cancel")
    End Sub

    Private Sub btnPrint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        toolcode("Print")
    End Sub

    Private Sub btnPreview_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPreview.ItemClick
        toolcode("Preview")
    End Sub

    Private Sub btnExport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExport.ItemClick
        toolcode("Export")
    End Sub

    Private Sub btnViewDetails_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewDetails.ItemClick
        toolcode("ViewMarriageInfo")
    End Sub

#End Region

#Region "Toolbar Code"

    ''' <summary>
    ''' Saving a new licence needs ml_add_license, saving or unlocking a stored one
    ''' ml_edit_license. The title asterisk is refreshed after every command.
    ''' </summary>
    Public Sub toolcode(ByVal sCommand As String)
        System.Windows.Forms.Application.DoEvents()
        Select Case sCommand
            Case "Save"
                If CurrentUser.HasRights(If(LicenseId > 0, "ml_edit_license", "ml_add_license")) Then
                    If LicenseControl.Save() Then
                        _isSaved = True
                        Me.Text = "Marriage License " & LicenseNumber
                        ChangeState(BrateNo.Domain.TypeDefinition.LockableState.Locked)
                        SetToolbarMode(True)
                    End If
                Else
                    InsRightsMessage()
                End If
            Case "Unlock"
                If CurrentUser.HasRights("ml_edit_license") Then
                    ChangeState(BrateNo.Domain.TypeDefinition.LockableState.Unlocked)
                    SetToolbarMode(False)
                Else
                    InsRightsMessage()
                End If
            Case "Lock"
                ChangeState(BrateNo.Domain.TypeDefinition.LockableState.Locked)
                SetToolbarMode(True)
            Case "Refresh"
                _loading = True
                LicenseControl.RefreshLists()
                _loading = False
            Case "Print"
                PrintLicense(False)
            Case "Preview"
                PrintLicense(True)
            Case "Export"
                ExportLicense()
            Case "ViewMarriageInfo", "ViewDetails"
                If LicenseId > 0 Then
                    Dim detailForm As New frmDocInfo(EventLogItemType.Marriage, LicenseId)
                    detailForm.StartPosition = FormStartPosition.CenterScreen
                    detailForm.Show(Me)
                End If
            Case "Cancel"
                Me.Close()
        End Select
        handleAsterickDisplay(_isSaved)
    End Sub

    ''' <summary>
    ''' Prints the licence as it is on screen with the licence layout, and with the optional
    ''' licence form when one is set up.
    ''' </summary>
    Private Sub PrintLicense(ByVal preview As Boolean)
        Dim license As MarriageLicense = LicenseControl.License
        For Each reportId As Integer In {MarriageDataFactory.LicenseReportId, MarriageDataFactory.OptionalReportId}
            Dim item As MarriageReportItem = MarriageDataFactory.GetSingleReportItem(reportId)
            If reportId = MarriageDataFactory.OptionalReportId AndAlso String.IsNullOrEmpty(item.DesignFile) Then Continue For
            Try
                Dim adapter As New MarriageReportAdapter(item)
                adapter.IReport.Print(license, preview)
            Catch ex As Exception
                Dim warnList As New frmWarnList
                warnList.AddWarning(item.Name & " could not be printed: " & ex.Message, True)
                warnList.ShowDialog(Me)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Sends this licence to the state; it must be saved first.
    ''' </summary>
    Private Sub ExportLicense()
        If LicenseId <= 0 OrElse Not _isSaved Then
            MessageBox.Show("Save the license before sending it to the state.", "Marriage License Export", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If MarriageDataFactory.GetExportType = BrateNoExternalFactory.ExportType.None Then
            MessageBox.Show("Sending licenses to the state is not set up.", "Marriage License Export", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim result As BrateNoExternalFactory.AExportResult = ExternalExportProxy.SendMarriageLicense(LicenseControl.License)
        Me.Cursor = Cursors.Default
        If result.Successful Then
            MessageBox.Show("License " & LicenseNumber & " was sent.", "Marriage License Export", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim warnList As New frmWarnList
            warnList.AddWarning("Marriage License export failed", True)
            warnList.ShowDialog(Me)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Choosing Yes cancels this close and runs the save, so the window stays open. No lets it
    ''' close, and Cancel keeps it open.
    ''' </summary>
    Private Sub frmMarriageLicense_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not _isSaved Then
            Dim answer As DialogResult = MessageBox.Show("Do you want to save the changes you made to this license?", "Save changes?",
                                                         MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            If answer = Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
                toolcode("Save")
            ElseIf answer = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

#Region "ILockable Implementation"

    Public Function ControlsToLock() As List(Of Control) Implements BrateNo.Domain.ILockable.ControlsToLock
        Return LicenseControl.ControlsToLock()
    End Function

    Public Sub ChangeState(ByVal state As BrateNo.Domain.TypeDefinition.LockableState) Implements BrateNo.Domain.ILockable.ChangeState
        LicenseControl.ChangeState(state)
    End Sub

#End Region

#Region "IDocumentObserver Implementation"

    Friend Sub AttachEvent(ByVal subject As BrateNoNotifier) Implements IDocumentObserver.AttachEvent
        If _brateNoNotifier Is subject Then Return
        _brateNoNotifier = subject
        AddHandler subject.DocumentDeleted, AddressOf DocDeleted
    End Sub

    ''' <summary>
    ''' When the licence's recorded document is deleted, the link is cleared and stored.
    ''' </summary>
    Public Sub DocDeleted(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of Document)) Implements IDocumentObserver.DocDeleted
        If Me.IsDisposed OrElse e.Value Is Nothing Then Exit Sub
        Dim license As MarriageLicense = LicenseControl.License
        If license.Id > 0 AndAlso license.RecordedDocId > 0 AndAlso e.Value.DocID = license.RecordedDocId Then
            license.RecordedDocId = 0
            MarriageDataFactory.SaveLicense(license)
        End If
    End Sub

#End Region

End Class
End Namespace
