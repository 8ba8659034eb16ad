Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The page of one applicant (groom or bride): names, birth, residence, previous marriage and
    ''' parents. The licence editor holds one for each.
    ''' </summary>
    Public Class MarriagePartyControl

        ''' <summary>
        ''' Raised when the clerk changes any value.
        ''' </summary>
        Public Event Changed As EventHandler

        Private _loading As Boolean

        ''' <summary>
        ''' Offers the current lookup values (states, races, proof types, end reasons).
        ''' </summary>
        Public Sub LoadLists()
            Dim states As DataTable = MarriageDataFactory.GetLookupValues(ValidationType.State, False)
            For Each list As ComboBox In {cboPobState, cboState, cboAltState}
                ComboLists.Fill(list, states)
            Next
            ComboLists.Fill(cboRace, MarriageDataFactory.GetLookupValues(ValidationType.Race, False))
            ComboLists.Fill(cboProof, MarriageDataFactory.GetLookupValues(ValidationType.Proof, False))
            ComboLists.Fill(cboEndReason, MarriageDataFactory.GetLookupValues(ValidationType.EndReason, False))
        End Sub

        Public Sub ShowParty(ByVal party As MarriageParty)
            _loading = True
            txtFirstName.Text = party.FirstName
            txtMiddleName.Text = party.MiddleName
            txtLastName.Text = party.LastName
            txtMaidenName.Text = party.MaidenName
            txtBirthName.Text = party.BirthName
            txtSSN.Text = party.SSN
            txtDOB.Text = If(party.DOB.HasValue, party.DOB.Value.ToShortDateString, String.Empty)
            ShowAge(party)
            ComboLists.SelectId(cboPobState, party.PobStateId, MarriageDataFactory.LookupText(ValidationType.State, party.PobStateId))
            txtBirthplace.Text = party.Birthplace
            ComboLists.SelectId(cboRace, party.RaceId, party.RaceName)
            txtEducation.Text = party.Education
            txtCollege.Text = party.College
            ComboLists.SelectId(cboProof, party.ProofTypeId, party.ProofName)
            txtProofDescription.Text = party.ProofDescription
            txtStreet.Text = party.Street
            txtCity.Text = party.City
            txtCounty.Text = party.County
            ComboLists.SelectId(cboState, party.StateId, party.StateName)
            txtZip.Text = party.Zip
            chkInCityLimits.Checked = party.InCityLimits
            txtAltStreet.Text = party.AlternateStreet
            txtAltCity.Text = party.AlternateCity
            txtAltCounty.Text = party.AlternateCounty
            ComboLists.SelectId(cboAltState, party.AlternateStateId, party.AltStateName)
            txtAltZip.Text = party.AlternateZip
            chkAltInCityLimits.Checked = party.AltInCityLimits
            txtMarriageCount.Text = If(party.MarriageCount > 0, CStr(party.MarriageCount), String.Empty)
            ComboLists.SelectId(cboEndReason, party.PrevEndReasonId, party.EndReasonName)
            txtDateEnded.Text = If(party.DateEnded.HasValue, party.DateEnded.Value.ToShortDateString, String.Empty)
            txtCourtType.Text = party.CourtType
            txtPrevLocation.Text = party.PrevMarriageLocation

            Dim father As MarriagePartyParent = If(party.ParentOfParty(ParentType.Father), New MarriagePartyParent)
            txtFatherFirst.Text = father.FirstName
            txtFatherMiddle.Text = father.MiddleName
            txtFatherLast.Text = father.LastName
            txtFatherBirthplace.Text = father.POBName
            Dim mother As MarriagePartyParent = If(party.ParentOfParty(ParentType.Mother), New MarriagePartyParent)
            txtMotherFirst.Text = mother.FirstName
            txtMotherMiddle.Text = mother.MiddleName
            txtMotherLast.Text = mother.LastName
            txtMotherMaiden.Text = mother.MaidenName
            txtMotherBirthplace.Text = mother.POBName
            _loading = False
        End Sub

        ''' <summary>
        ''' Writes what is on the page into the party. Dates that are not dates are left empty.
        ''' </summary>
        Public Sub ReadParty(ByVal party As MarriageParty)
            party.FirstName = txtFirstName.Text.Trim
            party.MiddleName = txtMiddleName.Text.Trim
            party.LastName = txtLastName.Text.Trim
            party.MaidenName = txtMaidenName.Text.Trim
            party.BirthName = txtBirthName.Text.Trim
            party.SSN = txtSSN.Text.Trim
            party.DOB = DbValue.ParseDate(txtDOB.Text)
            party.PobStateId = ComboLists.SelectedId(cboPobState)
            party.Birthplace = txtBirthplace.Text.Trim
            party.RaceId = ComboLists.SelectedId(cboRace)
            party.Education = txtEducation.Text.Trim
            party.College = txtCollege.Text.Trim
            party.ProofTypeId = ComboLists.SelectedId(cboProof)
            party.ProofDescription = txtProofDescription.Text.Trim
            party.Street = txtStreet.Text.Trim
            party.City = txtCity.Text.Trim
            party.County = txtCounty.Text.Trim
            party.StateId = ComboLists.SelectedId(cboState)
            party.Zip = txtZip.Text.Trim
            party.InCityLimits = chkInCityLimits.Checked
            party.AlternateStreet = txtAltStreet.Text.Trim
            party.AlternateCity = txtAltCity.Text.Trim
            party.AlternateCounty = txtAltCounty.Text.Trim
            party.AlternateStateId = ComboLists.SelectedId(cboAltState)
            party.AlternateZip = txtAltZip.Text.Trim
            party.AltInCityLimits = chkAltInCityLimits.Checked
            party.MarriageCount = CInt(Val(txtMarriageCount.Text))
            party.PrevEndReasonId = ComboLists.SelectedId(cboEndReason)
            party.DateEnded = DbValue.ParseDate(txtDateEnded.Text)
            party.CourtType = txtCourtType.Text.Trim
            party.PrevMarriageLocation = txtPrevLocation.Text.Trim

            ReadParent(party, ParentType.Father, txtFatherFirst.Text, txtFatherMiddle.Text, txtFatherLast.Text, String.Empty, txtFatherBirthplace.Text)
            ReadParent(party, ParentType.Mother, txtMotherFirst.Text, txtMotherMiddle.Text, txtMotherLast.Text, txtMotherMaiden.Text, txtMotherBirthplace.Text)
        End Sub

        ''' <summary>
        ''' The birthplace typed replaces the stored one unless it is still the stored state's name.
        ''' </summary>
        Private Shared Sub ReadParent(ByVal party As MarriageParty, ByVal type As ParentType, ByVal first As String, ByVal middle As String,
                                      ByVal last As String, ByVal maiden As String, ByVal birthplace As String)
            Dim parent As MarriagePartyParent = party.ParentOfParty(type)
            If parent Is Nothing Then
                parent = New MarriagePartyParent With {.Type = type}
                party.Parents.Add(parent)
            End If
            parent.FirstName = first.Trim
            parent.MiddleName = middle.Trim
            parent.LastName = last.Trim
            parent.MaidenName = maiden.Trim
            If birthplace.Trim <> parent.POBName Then
                parent.Location = birthplace.Trim
                parent.PobStateId = 0
            End If
        End Sub

        Private Sub ShowAge(ByVal party As MarriageParty)
            lblAge.Text = If(party.DOB.HasValue, CStr(party.Age), String.Empty)
        End Sub

        ''' <summary>
        ''' The controls a clerk can change.
        ''' </summary>
        Public Function EditableControls() As List(Of Control)
            Dim list As New List(Of Control)
            For Each group As Control In Me.Controls
                For Each ctrl As Control In group.Controls
                    If Not TypeOf ctrl Is Label Then list.Add(ctrl)
                Next
            Next
            Return list
        End Function

        Private Sub Field_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _
            txtFirstName.TextChanged, txtMiddleName.TextChanged, txtLastName.TextChanged, txtMaidenName.TextChanged, txtBirthName.TextChanged,
            txtSSN.TextChanged, txtDOB.TextChanged, cboPobState.SelectedIndexChanged, txtBirthplace.TextChanged, cboRace.SelectedIndexChanged,
            txtEducation.TextChanged, txtCollege.TextChanged, cboProof.SelectedIndexChanged, txtProofDescription.TextChanged, txtStreet.TextChanged,
            txtCity.TextChanged, txtCounty.TextChanged, cboState.SelectedIndexChanged, txtZip.TextChanged, chkInCityLimits.CheckedChanged,
            txtAltStreet.TextChanged, txtAltCity.TextChanged, txtAltCounty.TextChanged, cboAltState.SelectedIndexChanged, txtAltZip.TextChanged,
            chkAltInCityLimits.CheckedChanged, txtMarriageCount.TextChanged, cboEndReason.SelectedIndexChanged, txtDateEnded.TextChanged,
            txtCourtType.TextChanged, txtPrevLocation.TextChanged, txtFatherFirst.TextChanged, txtFatherMiddle.TextChanged, txtFatherLast.TextChanged,
            txtFatherBirthplace.TextChanged, txtMotherFirst.TextChanged, txtMotherMiddle.TextChanged, txtMotherLast.TextChanged,
            txtMotherMaiden.TextChanged, txtMotherBirthplace.TextChanged
            If Not _loading Then RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub txtDOB_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtDOB.Leave
            Dim dob As Date? = DbValue.ParseDate(txtDOB.Text)
            If dob.HasValue Then txtDOB.Text = dob.Value.ToShortDateString
            ShowAge(New MarriageParty With {.DOB = dob})
        End Sub

    End Class
End Namespace
