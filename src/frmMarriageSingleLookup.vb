Namespace BrateNo
Public Class frmMarriageSingleLookup
    ''' <summary>
    ''' Call before ShowDialog so the control holds the value that OK saves; id 0 adds a value.
    ''' </summary>
    Public Sub LoadValidation(ByVal validatorId As Integer, ByVal type As MarriageLicenseModule.Domain.TypeDefinition.ValidationType)
        LookupValueControl.LoadValue(MarriageLicenseModule.Data.MarriageDataFactory.Lookup(type), MarriageLicenseModule.Data.MarriageDataFactory.ConnectionString, validatorId)
    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        ' The button's DialogResult closes the dialog after this save.
        LookupValueControl.Save()
        MarriageLicenseModule.Data.MarriageDataFactory.ClearLookupCache()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
