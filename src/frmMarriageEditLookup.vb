' Hosts a lookup editor control for one validation type and turns its edit, add and disable events
' into dialogs and reloads. Edit and add both open a modal single-validation dialog for the
' event's validator and type, then reload the editor only when that dialog returns OK. Disable
' reloads directly. On closing, every open marriage license MDI child is told to refresh.
Imports MarriageLicenseModule
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace BrateNo
Public Class frmMarriageEditLookup
    Public Sub LoadLookupValue(ByVal lookupValue As MarriageLicenseModule.Domain.TypeDefinition.ValidationType)
        MarriageLookupEditorControl.LoadLookupValue(lookupValue)
    End Sub
    Private Sub frmMarriageEditLookup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Handlers are attached in Load, so events the control raises before the form loads reach
        ' no handler here.
        AddHandler MarriageLookupEditorControl.EditValidator, AddressOf EditValidator_Event
        AddHandler MarriageLookupEditorControl.AddValidator, AddressOf AddValidator_Event
        AddHandler MarriageLookupEditorControl.DisableValidator, AddressOf DisableValidator_Event
    End Sub

    Private Sub EditValidator_Event(ByVal sender As Object, ByVal e As MarriageLicenseModule.Domain.ValidatorEventArgs)
        OpenSingleValidationForm(e.ValidatorId, e.Type)
    End Sub
    Private Sub AddValidator_Event(ByVal sender As Object, ByVal e As MarriageLicenseModule.Domain.ValidatorEventArgs)
        OpenSingleValidationForm(e.ValidatorId, e.Type)
    End Sub
    Private Sub DisableValidator_Event(ByVal sender As Object, ByVal e As MarriageLicenseModule.Domain.ValidatorEventArgs)
        LoadLookupValue(e.Type)
    End Sub

    Private Sub OpenSingleValidationForm(validatorId As Integer, ByVal type As ValidationType)
        Using frm As New frmMarriageSingleLookup
        frm.LoadValidation(validatorId, type)
        frm.ShowDialog(Me)

        ' Any result other than OK leaves the editor unchanged, and returning inside Using still
        ' disposes the dialog.
        If Not frm.DialogResult = Windows.Forms.DialogResult.OK Then
            Return
        End If
        End Using

        ' Runs after the Using block ends, so the dialog is already disposed before the editor
        ' reloads.
        LoadLookupValue(type)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMarriageEditLookup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        For Each formActive As Form In MainForm.MdiChildren
            If TypeOf formActive Is frmMarriageLicense Then
                Dim marriageForm As frmMarriageLicense = DirectCast(formActive, frmMarriageLicense)
                marriageForm.toolcode("Refresh")
            End If
        Next
    End Sub
End Class
End Namespace
