Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule.Domain
    ''' <summary>
    ''' The rules an application must meet before it is saved. Criticals stop the save; warnings
    ''' are shown and the save goes on.
    ''' </summary>
    Public Class MarriageLicenseValidator

        ''' <summary>
        ''' numberIsTyped: the licence number is entered by the clerk instead of being given out
        ''' by the counter, so it is required.
        ''' </summary>
        Public Shared Function Validate(ByVal license As MarriageLicense, ByVal numberIsTyped As Boolean) As ValidationErrorEventArgs
            Dim warnings As New List(Of String)
            Dim criticals As New List(Of String)

            If numberIsTyped AndAlso Not license.IsNumberAssigned Then criticals.Add("A license number is required.")
            If Not license.ApplicationDate.HasValue Then criticals.Add("The application date is required.")
            If license.MarriageDate.HasValue AndAlso license.ApplicationDate.HasValue AndAlso license.MarriageDate.Value.Date < license.ApplicationDate.Value.Date Then
                warnings.Add("The ceremony date is before the application date.")
            End If

            For Each type As MarriagePartyType In {MarriagePartyType.Groom, MarriagePartyType.Bride}
                Dim party As MarriageParty = license.PartyToLicense(type)
                Dim who As String = If(type = MarriagePartyType.Groom, "groom", "bride")
                If String.IsNullOrEmpty(party.FirstName) Then criticals.Add(String.Format("The {0}'s first name is required.", who))
                If String.IsNullOrEmpty(party.LastName) Then criticals.Add(String.Format("The {0}'s last name is required.", who))
                If Not party.DOB.HasValue Then
                    criticals.Add(String.Format("The {0}'s date of birth is required.", who))
                ElseIf party.DOB.Value.Date > Today Then
                    criticals.Add(String.Format("The {0}'s date of birth is in the future.", who))
                ElseIf party.Age < 18 Then
                    warnings.Add(String.Format("The {0} is under 18; consent is required.", who))
                End If
                If String.IsNullOrEmpty(party.SSN) Then warnings.Add(String.Format("The {0}'s social security number was not entered.", who))
                If party.MarriageCount > 1 AndAlso party.PrevEndReasonId <= 0 Then
                    warnings.Add(String.Format("The {0}'s previous marriage has no end reason.", who))
                End If
            Next

            Return New ValidationErrorEventArgs(warnings, criticals)
        End Function

    End Class
End Namespace
