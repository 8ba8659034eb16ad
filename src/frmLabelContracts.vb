Namespace BrateNo
Public Class frmLabelContracts
    ''' <summary>
    ''' Created only in the Load handler and docked to fill the form; the save handler relies on it
    ''' existing by then.
    ''' </summary>
    Private _labelsControl As LabelContractsControl

    Private Sub frmLabelContracts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _labelsControl = New LabelContractsControl()
        _labelsControl.Dock = DockStyle.Fill
        Me.Controls.Add(_labelsControl)
    End Sub

    Private Sub btnSaveContracts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveContracts.Click
        ' Definitions are saved before closing, so the close happens only if saving returns
        ' without throwing.
        _labelsControl.SaveDefinitions()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without calling SaveDefinitions.
        Me.Close()
    End Sub
End Class
End Namespace
