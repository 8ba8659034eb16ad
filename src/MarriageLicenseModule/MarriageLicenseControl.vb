Imports BrateNo.Domain.TypeDefinition
Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The marriage application editor: the licence data, the groom's and the bride's pages and
    ''' the witnesses. Save validates and stores the licence; it locks like the program's other
    ''' editors.
    ''' </summary>
    Public Class MarriageLicenseControl
        Implements BrateNo.Domain.ILockable

        Private _license As MarriageLicense = New MarriageLicense
        Private _witnesses As DataTable
        Private _numberTyped As Boolean
        Private _loading As Boolean

        Public Event ValidationError As EventHandler(Of ValidationErrorEventArgs)
        ''' <summary>
        ''' Raised when the clerk changes any value.
        ''' </summary>
        Public Event Changed As EventHandler

        ''' <summary>
        ''' The licence with what is on screen written into it.
        ''' </summary>
        Public ReadOnly Property License As MarriageLicense
            Get
                ReadFields()
                Return _license
            End Get
        End Property

        Public Sub LoadLicense(ByVal license As MarriageLicense)
            _license = license
            _numberTyped = MarriageDataFactory.IsNumberTyped
            FillLists()
            ShowFields()
        End Sub

        ''' <summary>
        ''' Offers the lookup values again (after they were edited), keeping what is on screen.
        ''' </summary>
        Public Sub RefreshLists()
            ReadFields()
            FillLists()
            ShowFields()
        End Sub

        Private _shown As Boolean

        Private Sub FillLists()
            _loading = True
            MarriageDataFactory.ClearLookupCache()
            ComboLists.Fill(cboCeremonyState, MarriageDataFactory.GetLookupValues(ValidationType.State, False))
            cboCeremonyType.Items.Clear()
            cboCeremonyType.Items.AddRange(MarriageDataFactory.GetCeremonyTypes().ToArray)
            partyGroom.LoadLists()
            partyBride.LoadLists()
            _loading = False
        End Sub

        Private Sub ShowFields()
            _loading = True
            ShowNumber()
            txtApplicationDate.Text = If(_license.ApplicationDate.HasValue, _license.ApplicationDate.Value.ToString("g"), String.Empty)
            txtMarriageDate.Text = If(_license.MarriageDate.HasValue, _license.MarriageDate.Value.ToShortDateString, String.Empty)
            cboCeremonyType.Text = _license.CeremonyType
            txtCeremonyCity.Text = _license.CeremonyCity
            txtCeremonyCounty.Text = _license.CeremonyCounty
            ComboLists.SelectId(cboCeremonyState, _license.CeremonyStateId, MarriageDataFactory.LookupText(ValidationType.State, _license.CeremonyStateId))
            txtIssuedByTitle.Text = _license.IssuedByTitle
            txtIssuedByCounty.Text = _license.IssuedByCounty
            chkRelated.Checked = _license.AreApplicantsRelated
            txtHowRelated.Text = _license.HowRelated
            txtMaritalStatus.Text = _license.MaritalStatus
            partyGroom.ShowParty(_license.PartyToLicense(MarriagePartyType.Groom))
            partyBride.ShowParty(_license.PartyToLicense(MarriagePartyType.Bride))

            _witnesses = New DataTable("Witnesses")
            _witnesses.Columns.Add("Officiant", GetType(Boolean))
            For Each column As String In {"FirstName", "LastName", "Title", "Street", "City", "County", "Zip", "Name"}
                _witnesses.Columns.Add(column, GetType(String))
            Next
            _witnesses.Columns.Add("StateID", GetType(Integer))
            For Each witness As MarriageWitness In _license.Witnesses
                Dim storedName As String = If(witness.FirstName = String.Empty AndAlso witness.LastName = String.Empty, witness.Name, String.Empty)
                _witnesses.Rows.Add(witness.Type = MarriageWitness.OfficiantType, witness.FirstName, witness.LastName, witness.Title, witness.Street,
                                    witness.City, witness.County, witness.Zip, storedName, witness.StateId)
            Next
            dgvWitnesses.DataSource = _witnesses
            For Each column As DataGridViewColumn In dgvWitnesses.Columns
                column.Visible = column.Name <> "Name" AndAlso column.Name <> "StateID"
            Next
            _shown = True
            _loading = False
        End Sub

        Private Sub ShowNumber()
            If _license.IsNumberAssigned OrElse _numberTyped Then
                txtNumber.Text = If(_license.IsNumberAssigned, _license.Number, String.Empty)
            Else
                txtNumber.Text = MarriageLicense.AutoNumberText
            End If
            txtNumber.ReadOnly = Not _numberTyped
        End Sub

        Private Sub ReadFields()
            If Not _shown Then Return
            If _numberTyped Then _license.Number = txtNumber.Text.Trim
            _license.ApplicationDate = DbValue.ParseDate(txtApplicationDate.Text)
            _license.MarriageDate = DbValue.ParseDate(txtMarriageDate.Text)
            _license.CeremonyType = cboCeremonyType.Text.Trim
            _license.CeremonyCity = txtCeremonyCity.Text.Trim
            _license.CeremonyCounty = txtCeremonyCounty.Text.Trim
            _license.CeremonyStateId = ComboLists.SelectedId(cboCeremonyState)
            _license.IssuedByTitle = txtIssuedByTitle.Text.Trim
            _license.IssuedByCounty = txtIssuedByCounty.Text.Trim
            _license.AreApplicantsRelated = chkRelated.Checked
            _license.HowRelated = txtHowRelated.Text.Trim
            _license.MaritalStatus = txtMaritalStatus.Text.Trim
            partyGroom.ReadParty(_license.PartyToLicense(MarriagePartyType.Groom))
            partyBride.ReadParty(_license.PartyToLicense(MarriagePartyType.Bride))

            _license.Witnesses.Clear()
            For Each row As DataRow In _witnesses.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim witness As New MarriageWitness
                witness.Type = If(Not row.IsNull("Officiant") AndAlso CBool(row("Officiant")), MarriageWitness.OfficiantType, MarriageWitness.WitnessType)
                witness.FirstName = DbValue.Str(row, "FirstName").Trim
                witness.LastName = DbValue.Str(row, "LastName").Trim
                witness.Title = DbValue.Str(row, "Title").Trim
                witness.Street = DbValue.Str(row, "Street").Trim
                witness.City = DbValue.Str(row, "City").Trim
                witness.County = DbValue.Str(row, "County").Trim
                witness.Zip = DbValue.Str(row, "Zip").Trim
                witness.StateId = DbValue.Int(row, "StateID")
                If witness.FirstName = String.Empty AndAlso witness.LastName = String.Empty Then witness.Name = DbValue.Str(row, "Name")
                If witness.Name <> String.Empty Then _license.Witnesses.Add(witness)
            Next
        End Sub

        ''' <summary>
        ''' Validates the licence and stores it. Warnings and criticals are reported through
        ''' ValidationError; with a critical nothing is stored and False comes back.
        ''' </summary>
        Public Function Save() As Boolean
            Try
                ReadFields()
                Dim result As ValidationErrorEventArgs = MarriageLicenseValidator.Validate(_license, _numberTyped)
                If result.HasMessages Then RaiseEvent ValidationError(Me, result)
                If result.HasCriticals Then Return False
                MarriageDataFactory.SaveLicense(_license)
                _loading = True
                ShowNumber()
                _loading = False
                Return True
            Catch ex As Exception
                EventManager.ReportError(Me, ex)
                Return False
            End Try
        End Function

#Region "ILockable"

        Public Function ControlsToLock() As List(Of Control) Implements BrateNo.Domain.ILockable.ControlsToLock
            Dim list As New List(Of Control)
            For Each ctrl As Control In grpLicense.Controls
                If Not TypeOf ctrl Is Label AndAlso ctrl IsNot txtNumber Then list.Add(ctrl)
            Next
            list.AddRange(partyGroom.EditableControls)
            list.AddRange(partyBride.EditableControls)
            list.Add(dgvWitnesses)
            Return list
        End Function

        ''' <summary>
        ''' Locked, nothing can be changed; unlocked, everything but a number given out by the
        ''' counter.
        ''' </summary>
        Public Sub ChangeState(ByVal state As LockableState) Implements BrateNo.Domain.ILockable.ChangeState
            Dim unlocked As Boolean = state = LockableState.Unlocked
            For Each ctrl As Control In ControlsToLock()
                ctrl.Enabled = unlocked
            Next
            txtNumber.ReadOnly = Not (unlocked AndAlso _numberTyped)
        End Sub

#End Region

        Private Sub Field_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _
            txtNumber.TextChanged, txtApplicationDate.TextChanged, txtMarriageDate.TextChanged, cboCeremonyType.TextChanged,
            txtCeremonyCity.TextChanged, txtCeremonyCounty.TextChanged, cboCeremonyState.SelectedIndexChanged, txtIssuedByTitle.TextChanged,
            txtIssuedByCounty.TextChanged, chkRelated.CheckedChanged, txtHowRelated.TextChanged, txtMaritalStatus.TextChanged,
            partyGroom.Changed, partyBride.Changed, dgvWitnesses.CellValueChanged, dgvWitnesses.UserDeletedRow
            If Not _loading Then RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

    End Class
End Namespace
