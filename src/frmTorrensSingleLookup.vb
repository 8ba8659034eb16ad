' Loads one validator by id and type into the embedded lookup control; OK saves it through the
' control, and Cancel closes the form.
Namespace BrateNo
Public Class frmTorrensSingleLookup
    Public Sub LoadValidation(ByVal validatorId As Integer, ByVal type As AutoTorrensModule.Domain.TypeDefinition.ValidationType)
        ' frmTorrensLookupEditor calls this before ShowDialog.
        TorrensSingleLookupControl.LoadValidator(validatorId, type)
    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        TorrensSingleLookupControl.SaveValidator()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
