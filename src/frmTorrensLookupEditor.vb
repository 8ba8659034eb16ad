' Hosts the lookup editor control and maps its validator events to actions. Add and edit requests
' open a modal single-validator dialog and reload the list for that validation type only when the
' dialog returns OK; disable requests reload at once, with no dialog. The event handlers are
' attached in Load. Closing the form sends "Refresh" to each certificate MDI child of MainForm.
Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition
Namespace BrateNo
Public Class frmTorrensLookupEditor

    Public Sub LoadLookupValue(ByVal lookupValue As TypeDefinition.ValidationType)
        TorrensLookupEditorControl.LoadLookupValue(lookupValue)
    End Sub

    Private Sub frmTorrensEditLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddHandler TorrensLookupEditorControl.EditValidator, AddressOf EditValidator_Event
        AddHandler TorrensLookupEditorControl.AddValidator, AddressOf AddValidator_Event
        AddHandler TorrensLookupEditorControl.DisableValidator, AddressOf DisableValidator_Event
    End Sub

    Private Sub EditValidator_Event(ByVal sender As System.Object, ByVal e As ValidatorEventArgs)
        OpenSingleValidationForm(e.ValidatorId, e.Type)
    End Sub

    Private Sub AddValidator_Event(ByVal sender As System.Object, ByVal e As ValidatorEventArgs)
        OpenSingleValidationForm(e.ValidatorId, e.Type)
    End Sub

    Private Sub DisableValidator_Event(ByVal sender As System.Object, ByVal e As ValidatorEventArgs)
        LoadLookupValue(e.Type)
    End Sub

    Private Sub OpenSingleValidationForm(ByVal validatorId As Integer, ByVal type As TypeDefinition.ValidationType)
        Dim form As New frmTorrensSingleLookup
        form.LoadValidation(validatorId, type)
        form.ShowDialog(Me)
        If form.DialogResult = Windows.Forms.DialogResult.OK Then
            LoadLookupValue(type)
        End If
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is disposed
        ' here once its DialogResult has been read.
        form.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmTorrensEditLookup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only children of type frmTorrensCertificate get the Refresh tool code; other MDI
        ' children are skipped.
        For Each item As Form In MainForm.MdiChildren
            If TypeOf (item) Is frmTorrensCertificate Then
                CType(item, frmTorrensCertificate).toolcode("Refresh")
            End If
        Next
    End Sub
End Class
End Namespace
