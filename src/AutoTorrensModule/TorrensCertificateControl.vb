Imports BrateNo.Domain.TypeDefinition
Imports MarriageLicenseModule
Imports MarriageLicenseModule.Data
Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' The certificate editor: number, dates and deed, owner, legal description, notes,
    ''' memorials and the certificates it is transferred from. The certificate form locks it as a
    ''' whole (it is tagged "lock" and decides itself what to disable).
    ''' </summary>
    Public Class TorrensCertificateControl
        Implements ITorrensCertificateControl, BrateNo.Domain.ILockable

        Private _certificate As TorrensCertificate = New TorrensCertificate
        Private _customNumber As Boolean
        Private _numberAccess As Boolean
        Private _unlocked As Boolean = True
        Private _shownMemorials As New List(Of ITorrensMemorial)
        Private _memorialBeingEdited As ITorrensMemorial

        Public Event TorrensSaved As EventHandler Implements ITorrensCertificateControl.TorrensSaved
        Public Event ReportPrint As EventHandler(Of TorrensReportEventArgs) Implements ITorrensCertificateControl.ReportPrint
        Public Event ValidationError As EventHandler(Of ValidationErrorEventArgs) Implements ITorrensCertificateControl.ValidationError
        Public Event LockTorrens As EventHandler Implements ITorrensCertificateControl.LockTorrens
        Public Event EditMemorial As EventHandler(Of TorrensMemorialEventArgs) Implements ITorrensCertificateControl.EditMemorial
        Public Event DocumentSelected As EventHandler(Of TorrensEventArgs(Of Integer)) Implements ITorrensCertificateControl.DocumentSelected
        Public Event OpenRecordedTorrens As EventHandler(Of TorrensEventArgs(Of Integer)) Implements ITorrensCertificateControl.OpenRecordedTorrens
        Public Event OpenTransferDialog As EventHandler(Of TorrensEventArgs(Of ITorrensTransfer)) Implements ITorrensCertificateControl.OpenTransferDialog

        Public Sub New()
            InitializeComponent()
            Me.Tag = "lock"
            lvwTransfers.Columns.Add("Certificate", 110)
            lvwTransfers.Columns.Add("Volume", 70)
            lvwTransfers.Columns.Add("Page", 60)
            lvwTransfers.Columns.Add("Date", 80)
            lvwTransfers.Columns.Add("Status", 66)
        End Sub

        Public ReadOnly Property TorrensCertificate As ITorrensCertificate Implements ITorrensCertificateControl.TorrensCertificate
            Get
                Return _certificate
            End Get
        End Property

        Public ReadOnly Property InitialFocusControl As Control Implements ITorrensCertificateControl.InitialFocusControl
            Get
                If _customNumber AndAlso Not _certificate.IsNumberAssigned Then Return txtNumber
                Return txtOwnerName
            End Get
        End Property

#Region "Showing and reading the certificate"

        ''' <summary>
        ''' Shows the certificate. With BothWearNumber, the only way numbers are worn, the document
        ''' recorded for the certificate takes the certificate's number (the certificate form does
        ''' that), so nothing here depends on it.
        ''' </summary>
        Public Sub LoadTorrensForm(ByVal certificate As ITorrensCertificate, ByVal numberWearing As TorrensTypeOfNumberWearing) Implements ITorrensCertificateControl.LoadTorrensForm
            _certificate = CType(certificate, TorrensCertificate)
            _customNumber = DataController.Options.IsCustomNumber()
            grpNotes.Text = DataController.Options.NotesHeader()
            ComboLists.Fill(cboType, DataController.Torrens.GetCertificateTypes())
            ComboLists.Fill(cboConsiderationType, DataController.Torrens.GetConsiderationTypes())
            ComboLists.Fill(cboOwnerState, DataController.Torrens.GetStates())
            If _certificate.Id <= 0 AndAlso Not _certificate.RecordDate.HasValue Then _certificate.RecordDate = Today
            ShowFields()
        End Sub

        Private Sub ShowFields()
            txtNumber.Text = _certificate.Number
            txtDate.Text = If(_certificate.RecordDate.HasValue, _certificate.RecordDate.Value.ToShortDateString, String.Empty)
            ComboLists.SelectId(cboType, _certificate.CertificateTypeId, _certificate.CertificateType)
            ShowStatus()
            txtVolume.Text = _certificate.Volume
            txtPage.Text = _certificate.Page
            txtFileNumber.Text = _certificate.FileNumber
            txtDeedNumber.Text = If(_certificate.DeedDocument Is Nothing, String.Empty, _certificate.DeedDocument.Number)
            txtOwnerName.Text = _certificate.OwnerName
            txtOwnerAddress.Text = _certificate.Owner.Address
            txtOwnerCity.Text = _certificate.Owner.City
            txtOwnerCounty.Text = _certificate.Owner.County
            ComboLists.SelectId(cboOwnerState, _certificate.Owner.StateId, _certificate.Owner.StateName)
            txtOwnerZip.Text = _certificate.Owner.Zip
            txtOwnerType.Text = _certificate.Owner.OwnerType
            ComboLists.SelectId(cboConsiderationType, _certificate.ConsiderationTypeId, _certificate.ConsiderationType)
            txtConsideration.Text = If(_certificate.Consideration.HasValue, _certificate.Consideration.Value.ToString("0.00"), String.Empty)
            txtLegal.Text = _certificate.LegalDescription
            txtNotes.Text = _certificate.Notes
            ShowMemorials()
            ShowTransfers()
            ShowLinks()
        End Sub

        Private Sub ShowStatus()
            If _certificate.Status = TorrensStatus.Cancelled Then
                Dim byNumber As String = DataController.Torrens.GetTorrensNumber(_certificate.CancelledByCertificateId)
                lblStatus.Text = "Cancelled" & If(_certificate.CancelledDate.HasValue, " " & _certificate.CancelledDate.Value.ToShortDateString, "") &
                                 If(byNumber <> String.Empty, " by " & byNumber, "")
            ElseIf _certificate.IsNumberAssigned Then
                lblStatus.Text = "Active"
            Else
                lblStatus.Text = "Not processed"
            End If
        End Sub

        Private Sub ShowLinks()
            lnkRecordedDocument.Enabled = _numberAccess AndAlso _certificate.HasRecordedDocument
            lnkDeed.Enabled = _certificate.DeedDocumentId > 0
        End Sub

        Private Sub ShowMemorials()
            _shownMemorials = _certificate.MemorialList.OrderBy(Function(m) m.SortOrder).ToList
            Dim table As New DataTable
            table.Columns.Add("#", GetType(Integer))
            table.Columns.Add("Document", GetType(String))
            table.Columns.Add("Instrument", GetType(String))
            table.Columns.Add("Recorded", GetType(String))
            table.Columns.Add("In Favor Of", GetType(String))
            For Each memorial As ITorrensMemorial In _shownMemorials
                table.Rows.Add(memorial.SortOrder, memorial.DocumentNumber, memorial.InstrumentType,
                               If(memorial.RecordDate.HasValue, memorial.RecordDate.Value.ToShortDateString, String.Empty), memorial.RunningFavor)
            Next
            dgvMemorials.DataSource = table
        End Sub

        Private Sub ShowTransfers()
            lvwTransfers.Items.Clear()
            For Each transfer As ITorrensTransfer In _certificate.TransferList
                Dim item As New ListViewItem(transfer.TransferredFromCertificateNumber)
                item.SubItems.Add(transfer.TransferredFromBook)
                item.SubItems.Add(transfer.TransferredFromPage)
                item.SubItems.Add(If(transfer.TransferDate.HasValue, transfer.TransferDate.Value.ToShortDateString, String.Empty))
                item.SubItems.Add(If(transfer.Id > 0, "Saved", "Pending"))
                item.Tag = transfer
                lvwTransfers.Items.Add(item)
            Next
        End Sub

        Private Sub ReadFields()
            If _customNumber Then _certificate.Number = txtNumber.Text.Trim
            _certificate.RecordDate = DbValue.ParseDate(txtDate.Text)
            _certificate.CertificateTypeId = ComboLists.SelectedId(cboType)
            _certificate.CertificateType = cboType.Text
            _certificate.Volume = txtVolume.Text.Trim
            _certificate.Page = txtPage.Text.Trim
            _certificate.FileNumber = txtFileNumber.Text.Trim
            _certificate.OwnerName = txtOwnerName.Text.Trim
            _certificate.Owner.Address = txtOwnerAddress.Text.Trim
            _certificate.Owner.City = txtOwnerCity.Text.Trim
            _certificate.Owner.County = txtOwnerCounty.Text.Trim
            _certificate.Owner.StateId = ComboLists.SelectedId(cboOwnerState)
            _certificate.Owner.StateName = cboOwnerState.Text
            _certificate.Owner.Zip = txtOwnerZip.Text.Trim
            _certificate.Owner.OwnerType = txtOwnerType.Text.Trim
            _certificate.ConsiderationTypeId = ComboLists.SelectedId(cboConsiderationType)
            _certificate.ConsiderationType = cboConsiderationType.Text
            _certificate.Consideration = If(IsNumeric(txtConsideration.Text), CDec(txtConsideration.Text), CType(Nothing, Decimal?))
            _certificate.LegalDescription = txtLegal.Text.Trim
            _certificate.Notes = txtNotes.Text.Trim
        End Sub

#End Region

#Region "Saving"

        ''' <summary>
        ''' A certificate needs its date; to be processed it needs an owner, and a typed number
        ''' where numbers are typed. Problems are reported through ValidationError.
        ''' </summary>
        Public Function Save(ByVal saveType As TorrensSaveType) As Boolean Implements ITorrensCertificateControl.Save
            Try
                ReadFields()
                Dim criticals As New List(Of String)
                If Not _certificate.RecordDate.HasValue Then criticals.Add("The certificate date is required.")
                If saveType = TorrensSaveType.SaveAndProcess Then
                    If _certificate.OwnerName = String.Empty Then criticals.Add("The owner's name is required to process the certificate.")
                    If _customNumber AndAlso Not _certificate.IsNumberAssigned Then criticals.Add("A certificate number is required to process the certificate.")
                End If
                If txtConsideration.Text.Trim <> String.Empty AndAlso Not IsNumeric(txtConsideration.Text) Then
                    criticals.Add("The consideration amount is not a number.")
                End If
                If criticals.Count > 0 Then
                    RaiseEvent ValidationError(Me, New ValidationErrorEventArgs(Nothing, criticals))
                    Return False
                End If

                DataController.Torrens.Save(_certificate, saveType)
                txtNumber.Text = _certificate.Number
                ShowStatus()
                ShowTransfers()
                ShowLinks()
                RaiseEvent TorrensSaved(Me, EventArgs.Empty)
                Return True
            Catch ex As Exception
                EventManager.ReportError(Me, ex)
                Return False
            End Try
        End Function

        Public Sub TorrensDocumentRecorded(ByVal documentId As Integer) Implements ITorrensCertificateControl.TorrensDocumentRecorded
            _certificate.RecordedDocumentId = documentId
            ShowLinks()
        End Sub

        Public Sub AccessNumberField(ByVal access As Boolean) Implements ITorrensCertificateControl.AccessNumberField
            _numberAccess = access
            ShowLinks()
        End Sub

        ''' <summary>
        ''' The editor holds no connection or window between calls, so closing has nothing to end.
        ''' </summary>
        Public Sub Closing() Implements ITorrensCertificateControl.Closing
        End Sub

#End Region

#Region "Memorials"

        Private ReadOnly Property SelectedMemorial As ITorrensMemorial
            Get
                If dgvMemorials.CurrentRow Is Nothing OrElse dgvMemorials.CurrentRow.Index >= _shownMemorials.Count Then Return Nothing
                Return _shownMemorials(dgvMemorials.CurrentRow.Index)
            End Get
        End Property

        ''' <summary>
        ''' A new memorial comes after the others and is signed with the signature option.
        ''' </summary>
        Private Sub btnAddMemorial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddMemorial.Click
            Dim memorial As New TorrensMemorial
            memorial.TorrensCertificateId = _certificate.Id
            memorial.SortOrder = If(_certificate.MemorialList.Count = 0, 1, _certificate.MemorialList.Max(Function(m) m.SortOrder) + 1)
            memorial.Signature = DataController.Options.MemorialSignature()
            _memorialBeingEdited = Nothing
            RaiseEvent EditMemorial(Me, New TorrensMemorialEventArgs(memorial, True))
        End Sub

        ''' <summary>
        ''' The memorial window works on a copy, so a cancelled edit leaves the memorial as it was.
        ''' </summary>
        Private Sub btnEditMemorial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditMemorial.Click, dgvMemorials.CellDoubleClick
            Dim memorial As ITorrensMemorial = SelectedMemorial
            If memorial Is Nothing Then Return
            _memorialBeingEdited = memorial
            RaiseEvent EditMemorial(Me, New TorrensMemorialEventArgs(CType(memorial, TorrensMemorial).CopyForCertificate(memorial.TorrensCertificateId), False))
        End Sub

        Public Sub SaveMemorial(ByVal memorial As ITorrensMemorial) Implements ITorrensCertificateControl.SaveMemorial
            If _memorialBeingEdited IsNot Nothing Then
                memorial.Id = _memorialBeingEdited.Id
                _certificate.MemorialList(_certificate.MemorialList.IndexOf(_memorialBeingEdited)) = memorial
                _memorialBeingEdited = Nothing
            Else
                _certificate.MemorialList.Add(memorial)
            End If
            ShowMemorials()
        End Sub

        Private Sub btnRemoveMemorial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveMemorial.Click
            Dim memorial As ITorrensMemorial = SelectedMemorial
            If memorial Is Nothing Then Return
            If MessageBox.Show("Remove the memorial for document " & memorial.DocumentNumber & "?", "Remove Memorial",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                _certificate.MemorialList.Remove(memorial)
                ShowMemorials()
            End If
        End Sub

        Private Sub btnOpenMemorialDocument_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpenMemorialDocument.Click
            Dim memorial As ITorrensMemorial = SelectedMemorial
            If memorial IsNot Nothing AndAlso memorial.DocumentId > 0 Then
                RaiseEvent DocumentSelected(Me, New TorrensEventArgs(Of Integer)(memorial.DocumentId))
            End If
        End Sub

#End Region

#Region "Transfers"

        ''' <summary>
        ''' The transfer is listed as pending and the form asked to confirm it; the form ends it
        ''' with TransferCompleting. A source that is not one of the module's certificates (an
        ''' older paper certificate) can stay as a pending transfer with its volume and page.
        ''' </summary>
        Private Sub btnTransfer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTransfer.Click
            If txtFromNumber.Text.Trim = String.Empty Then Return
            Dim transfer As New TorrensTransfer
            transfer.TransferredFromCertificateNumber = txtFromNumber.Text.Trim
            transfer.TransferredFromBook = txtFromBook.Text.Trim
            transfer.TransferredFromPage = txtFromPage.Text.Trim
            transfer.TransferDate = If(DbValue.ParseDate(txtTransferDate.Text), Today)
            transfer.TransferredFromCertificate = DataController.Torrens.GetSingle(transfer.TransferredFromCertificateNumber)
            _certificate.TransferList.Add(transfer)
            ShowTransfers()
            RaiseEvent OpenTransferDialog(Me, New TorrensEventArgs(Of ITorrensTransfer)(transfer))
        End Sub

        ''' <summary>
        ''' A completed transfer brings over the memorials chosen in the transfer window and, when
        ''' this certificate has none yet, the legal description; a dropped one is removed.
        ''' </summary>
        Public Sub TransferCompleting(ByVal transfer As ITorrensTransfer, ByVal completed As Boolean) Implements ITorrensCertificateControl.TransferCompleting
            If Not completed Then
                _certificate.TransferList.Remove(transfer)
            Else
                If Not _certificate.TransferList.Contains(transfer) Then _certificate.TransferList.Add(transfer)
                Dim nextOrder As Integer = If(_certificate.MemorialList.Count = 0, 0, _certificate.MemorialList.Max(Function(m) m.SortOrder))
                For Each memorial As ITorrensMemorial In transfer.CarriedMemorials
                    nextOrder += 1
                    Dim copy As TorrensMemorial = CType(memorial, TorrensMemorial).CopyForCertificate(_certificate.Id)
                    copy.SortOrder = nextOrder
                    _certificate.MemorialList.Add(copy)
                Next
                If transfer.TransferredFromCertificate IsNot Nothing AndAlso txtLegal.Text.Trim = String.Empty Then
                    txtLegal.Text = transfer.TransferredFromCertificate.LegalDescription
                End If
                txtFromNumber.Text = String.Empty
                txtFromBook.Text = String.Empty
                txtFromPage.Text = String.Empty
                txtTransferDate.Text = String.Empty
                ShowMemorials()
            End If
            ShowTransfers()
        End Sub

        Private Sub btnRemoveTransfer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveTransfer.Click
            If lvwTransfers.SelectedItems.Count = 0 Then Return
            _certificate.TransferList.Remove(CType(lvwTransfers.SelectedItems(0).Tag, ITorrensTransfer))
            ShowTransfers()
        End Sub

#End Region

#Region "Deed and documents"

        ''' <summary>
        ''' Looks the deed up by number. The certificate date follows the deed's recording date
        ''' when torrens_use_deeddate is on, and a blank owner takes the deed's grantees unless
        ''' torrens_ownerName_isblank keeps it blank.
        ''' </summary>
        Private Sub btnFindDeed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindDeed.Click
            Dim grantees As String = String.Empty
            Dim deed As TorrensDocument = DataController.Documents.GetDeed(txtDeedNumber.Text, grantees)
            If deed Is Nothing Then
                MessageBox.Show(txtDeedNumber.Text & " is not a recorded document number.", "Deed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            _certificate.DeedDocumentId = deed.Id
            _certificate.DeedDocument = deed
            If deed.Recorded.HasValue AndAlso DataController.Options.ShouldUseDeedDateAsRecordedDate() Then
                txtDate.Text = deed.Recorded.Value.ToShortDateString
            End If
            If txtOwnerName.Text.Trim = String.Empty AndAlso Not DataController.Options.OwnerNameIsBlank() Then
                txtOwnerName.Text = grantees
            End If
            ShowLinks()
        End Sub

        Private Sub txtDeedNumber_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDeedNumber.TextChanged
            If _certificate.DeedDocument IsNot Nothing AndAlso txtDeedNumber.Text.Trim <> _certificate.DeedDocument.Number Then
                _certificate.DeedDocumentId = 0
                _certificate.DeedDocument = Nothing
                ShowLinks()
            End If
        End Sub

        Private Sub lnkDeed_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkDeed.LinkClicked
            RaiseEvent DocumentSelected(Me, New TorrensEventArgs(Of Integer)(_certificate.DeedDocumentId))
        End Sub

        Private Sub lnkRecordedDocument_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkRecordedDocument.LinkClicked
            RaiseEvent OpenRecordedTorrens(Me, New TorrensEventArgs(Of Integer)(_certificate.RecordedDocumentId))
        End Sub

#End Region

#Region "ILockable"

        Public Function ControlsToLock() As List(Of Control) Implements BrateNo.Domain.ILockable.ControlsToLock
            Dim list As New List(Of Control)
            For Each group As Control In Me.Controls
                For Each ctrl As Control In group.Controls
                    If Not TypeOf ctrl Is Label AndAlso Not TypeOf ctrl Is LinkLabel AndAlso ctrl IsNot txtNumber AndAlso
                       ctrl IsNot dgvMemorials AndAlso ctrl IsNot btnOpenMemorialDocument Then
                        list.Add(ctrl)
                    End If
                Next
            Next
            Return list
        End Function

        ''' <summary>
        ''' Locked, nothing can be changed, though memorial documents can still be opened. The
        ''' number can be typed only when unlocked and numbers are typed.
        ''' </summary>
        Public Sub ChangeState(ByVal state As LockableState) Implements BrateNo.Domain.ILockable.ChangeState
            _unlocked = state = LockableState.Unlocked
            For Each ctrl As Control In ControlsToLock()
                ctrl.Enabled = _unlocked
            Next
            txtNumber.ReadOnly = Not (_unlocked AndAlso _customNumber)
        End Sub

#End Region

    End Class
End Namespace
