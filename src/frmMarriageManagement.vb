' Hosts the license management control and answers its events by opening the matching dialogs:
' report definitions, FTP setup, lookup editing, a warning list and an error report preview. Save
' tells the control to persist its data and then closes the form.
Namespace BrateNo
Partial Public Class frmMarriageManagement

    Private Sub frmMarriageManagement_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The handlers are attached each time the form loads, so events the control raises before
        ' then are not handled here.
        AddHandler LicenseManagementControl.LookupValueSelected, AddressOf LookupValueSelected
        AddHandler LicenseManagementControl.ValidationError, AddressOf ValidationHandler
        AddHandler LicenseManagementControl.DisplayErrorReport, AddressOf DisplayErrors
        AddHandler LicenseManagementControl.OpenReportDefinitions, AddressOf OpenReportDefinitionForm
        AddHandler LicenseManagementControl.OpenFTPSetup, AddressOf OpenFTPSetupForm
    End Sub

    Private Sub OpenReportDefinitionForm(sender As Object, e As EventArgs)
        Dim designer As New frmMarriageReportDefinition
        designer.ShowDialog()
    End Sub

    Private Sub ValidationHandler(sender As Object, e As MarriageLicenseModule.Domain.ValidationErrorEventArgs)
        ' This is set True once any message is added, so the dialog shows only when at least one
        ' warning or critical exists.
        Dim hasNoWarnings As Boolean
        Using warningList As New frmWarnList
        For Each w As String In e.Warnings
            warningList.AddWarning(w, False)
            hasNoWarnings = True
        Next
        For Each c As String In e.Criticals
            ' Criticals are added with the flag True and warnings with False, so the list can tell
            ' them apart.
            warningList.AddWarning(c, True)
            hasNoWarnings = True
        Next
        If hasNoWarnings Then
            warningList.ShowDialog(Me)
        End If
        End Using
    End Sub

    Private Sub DisplayErrors(sender As Object, e As MarriageLicenseModule.Domain.LicenseReportEventArgs)
        Dim arView As New frmPreview
        ' The report is run before its Document is given to the viewer, so the preview receives
        ' generated output.
        e.ActiveReport.Run()
        arView.arView.Document = e.ActiveReport.Document
        arView.Text = "Marriage License Errors "
        ' The preview opens modeless as a child of this form's MDI parent.
        arView.MdiParent = Me.ParentForm
        arView.Show()
    End Sub

    Private Sub LookupValueSelected(sender As Object, e As MarriageLicenseModule.Domain.SelectedLookupEventArgs)
        If Not Me.DesignMode Then
            Using form As New frmMarriageEditLookup
            form.LoadLookupValue(e.LookupValue)
            ' Unlike the other dialogs, this one is owned by the form's Owner rather than Me.
            form.ShowDialog(Owner)
            End Using
        End If
    End Sub

    Private Sub OpenFTPSetupForm(sender As Object, e As EventArgs)
        Dim ftpForm As New frmMarriageFTPSetup
        ftpForm.ShowDialog(Me)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Save runs before Close, whereas Cancel closes without saving.
        Me.LicenseManagementControl.Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
