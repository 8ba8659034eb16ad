Namespace BrateNo
''' <summary>
''' Name and description of a report definition. The caller fills txtName and txtDescription
''' before showing it and reads them back on OK.
''' </summary>
Public Class frmReportDetails

    Private Sub frmReportDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateEnabledState()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        UpdateEnabledState()
    End Sub

    ''' <summary>
    ''' A definition is saved under its name, so OK needs one.
    ''' </summary>
    Private Sub UpdateEnabledState()
        btnOK.Enabled = txtName.Text.Trim <> ""
    End Sub
End Class
End Namespace
