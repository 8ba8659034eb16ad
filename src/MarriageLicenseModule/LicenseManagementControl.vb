Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The marriage licence options (numbering, validity, issuing county), with the way to the
    ''' lookup lists, the report definitions, the export setup and the check of the licences
    ''' waiting to be exported.
    ''' </summary>
    Public Class LicenseManagementControl

        Public Event LookupValueSelected As EventHandler(Of SelectedLookupEventArgs)
        Public Event ValidationError As EventHandler(Of ValidationErrorEventArgs)
        Public Event DisplayErrorReport As EventHandler(Of LicenseReportEventArgs)
        Public Event OpenReportDefinitions As EventHandler
        Public Event OpenFTPSetup As EventHandler

        Public Sub New()
            InitializeComponent()
            BindOption(chkNumberTyped, "license_is_docnumber")
            BindOption(txtFormat, "license_format")
            BindOption(txtNextNumber, "license_nextnumber")
            BindOption(txtDaysUntilValid, "license_daysuntil_valid")
            BindOption(txtExpirationDays, "license_expiration_days")
            BindOption(txtIssuingCounty, "license_issuing_county")
        End Sub

        Private Sub LicenseManagementControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not Me.DesignMode Then LoadOptions(MarriageDataFactory.ConnectionString)
        End Sub

        ''' <summary>
        ''' Stores the options. Counts that are not whole numbers are reported through
        ''' ValidationError and nothing is stored.
        ''' </summary>
        Public Sub Save()
            Dim criticals As New List(Of String)
            Dim number As Integer
            If Not Integer.TryParse(txtNextNumber.Text.Trim, number) OrElse number < 0 Then criticals.Add("The next license number must be a whole number.")
            If Not Integer.TryParse(txtDaysUntilValid.Text.Trim, number) OrElse number < 0 Then criticals.Add("The days before a license is valid must be a whole number.")
            If Not Integer.TryParse(txtExpirationDays.Text.Trim, number) OrElse number < 0 Then criticals.Add("The days until a license expires must be a whole number.")
            If criticals.Count > 0 Then
                RaiseEvent ValidationError(Me, New ValidationErrorEventArgs(Nothing, criticals))
                Return
            End If
            SaveOptions()
        End Sub

        Private Sub LookupButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRaces.Click, btnEndReasons.Click, btnProofTypes.Click, btnStates.Click
            Dim type As ValidationType = ValidationType.Race
            If sender Is btnEndReasons Then type = ValidationType.EndReason
            If sender Is btnProofTypes Then type = ValidationType.Proof
            If sender Is btnStates Then type = ValidationType.State
            RaiseEvent LookupValueSelected(Me, New SelectedLookupEventArgs(type))
        End Sub

        Private Sub btnReportDefinitions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReportDefinitions.Click
            RaiseEvent OpenReportDefinitions(Me, EventArgs.Empty)
        End Sub

        Private Sub btnExportSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportSetup.Click
            RaiseEvent OpenFTPSetup(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Lists every problem in the licences applied for since the last export.
        ''' </summary>
        Private Sub btnCheckLicenses_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckLicenses.Click
            Try
                Dim adapter As New MarriageReportAdapter(MarriageDataFactory.GetSingleReportItem(MarriageDataFactory.ErrorsReportId))
                Dim report As MarriageListReport = CType(adapter.IReport, MarriageListReport)
                report.DataSource = MarriageDataFactory.GetErrorTable(MarriageDataFactory.GetLicensesToExport())
                report.CriteriaSelected = "Licenses applied for since the last export"
                RaiseEvent DisplayErrorReport(Me, New LicenseReportEventArgs(report, ReportType.Marriage_Errors, 1))
            Catch ex As Exception
                EventManager.ReportError(Me, ex)
            End Try
        End Sub

    End Class
End Namespace
