Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The marriage licence list on the start page, with the bride and groom as the detail rows.
    ''' A double-click opens the licence; the row menu also opens its receipt or recorded document.
    ''' </summary>
    Public Class MarriageLicensingGridControl
        Inherits ModuleGridControl

        Private WithEvents mnuOpenLicense As New ToolStripMenuItem("Open License")
        Private WithEvents mnuOpenReceipt As New ToolStripMenuItem("Open Receipt")
        Private WithEvents mnuOpenDocument As New ToolStripMenuItem("Open Recorded Document")

        Public Event LicenseSelected As EventHandler(Of SelectedLicenseEventArgs)
        Public Event ReceiptSelected As EventHandler(Of MarriageEventArgs(Of Integer))
        Public Event DocumentSelected As EventHandler(Of MarriageEventArgs(Of Integer))

        Public Sub New()
            MyBase.New()
            mnuRows.Items.AddRange(New ToolStripItem() {mnuOpenLicense, mnuOpenReceipt, mnuOpenDocument})
        End Sub

        Public Sub FilterLicenses(ByVal parameters As FilterParameters)
            Try
                BindData(MarriageDataFactory.GetLicenseList(parameters), "Licenses", "LicenseParties", "Applicants",
                         New Dictionary(Of String, String) From {{"LicenseNumber", "License Number"}, {"ApplicationDate", "Application Date"},
                                                                 {"MarriageDate", "Ceremony Date"}, {"Groom", "Groom"}, {"Bride", "Bride"}},
                         New Dictionary(Of String, String) From {{"Party", "Party"}, {"FirstName", "First Name"}, {"MiddleName", "Middle Name"},
                                                                 {"LastName", "Last Name"}, {"MaidenName", "Maiden Name"}, {"DOB", "Date of Birth"},
                                                                 {"Street", "Street"}, {"City", "City"}, {"Zip", "Zip"}})
            Catch ex As Exception
                EventManager.ReportError(Me, ex)
            End Try
        End Sub

        ''' <summary>
        ''' The licence row under the focus; for a bride or groom row, its licence.
        ''' </summary>
        Private Function FocusedLicense() As DataRow
            Dim isDetail As Boolean
            Dim row As DataRow = FocusedRow(isDetail)
            If row IsNot Nothing AndAlso isDetail Then row = row.GetParentRow("LicenseParties")
            Return row
        End Function

        Protected Overrides Sub OnRowOpened(ByVal row As DataRow, ByVal isDetail As Boolean)
            OpenLicense(FocusedLicense())
        End Sub

        Private Sub OpenLicense(ByVal row As DataRow)
            If row Is Nothing Then Return
            RaiseEvent LicenseSelected(Me, New SelectedLicenseEventArgs(DbValue.Int(row, "LicenseID"), DbValue.Str(row, "LicenseNumber"), DbValue.Int(row, "ReceiptID")))
        End Sub

        Private Sub mnuRows_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuRows.Opening
            Dim row As DataRow = FocusedLicense()
            mnuOpenLicense.Enabled = row IsNot Nothing
            mnuOpenReceipt.Enabled = row IsNot Nothing AndAlso DbValue.Int(row, "ReceiptID") > 0
            mnuOpenDocument.Enabled = row IsNot Nothing AndAlso DbValue.Int(row, "RecordedDocID") > 0
        End Sub

        Private Sub mnuOpenLicense_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenLicense.Click
            OpenLicense(FocusedLicense())
        End Sub

        Private Sub mnuOpenReceipt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenReceipt.Click
            Dim row As DataRow = FocusedLicense()
            If row IsNot Nothing Then RaiseEvent ReceiptSelected(Me, New MarriageEventArgs(Of Integer)(DbValue.Int(row, "ReceiptID")))
        End Sub

        Private Sub mnuOpenDocument_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenDocument.Click
            Dim row As DataRow = FocusedLicense()
            If row IsNot Nothing Then RaiseEvent DocumentSelected(Me, New MarriageEventArgs(Of Integer)(DbValue.Int(row, "RecordedDocID")))
        End Sub

    End Class
End Namespace
