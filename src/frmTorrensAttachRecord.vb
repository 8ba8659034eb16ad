' Dialog that turns a typed document number into a document id by looking it up. It closes with OK
' only when the lookup returns a positive id. Otherwise it stays open and shows the error.
Namespace BrateNo
Public Class frmTorrensAttachRecord

    Private _id As Integer = 0

    Public ReadOnly Property DocumentId() As String
        Get
            ' The Integer id is returned through a String property, so it is converted implicitly.
            Return _id
        End Get
    End Property

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        lblError.Text = String.Empty
        _id = AutoTorrensModule.DataController.Documents.GetDocumentIdFromNumber(txtDocumentNumber.Text)

        ' Zero or a negative id counts as not found.
        If _id > 0 Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Dim strError As String = String.Format("{0} is not a valid Document Number.", txtDocumentNumber.Text)
            Me.ErrorProvider1.SetError(Me.txtDocumentNumber, strError)
            Me.lblError.Text = strError
        End If

    End Sub

End Class
End Namespace
