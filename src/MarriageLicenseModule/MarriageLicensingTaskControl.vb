Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule
    ''' <summary>
    ''' The marriage licence task pane on the start page: add a licence, choose which licences the
    ''' list shows, search, print a blank licence and export the new licences to the state.
    ''' </summary>
    Public Class MarriageLicensingTaskControl
        Inherits ModuleTaskControl

        Private _exportLink As LinkLabel
        Private _canExport As Boolean
        Private _lastFilter As New FilterParameters

        Public Event AddNewLicense As EventHandler
        Public Event FilterLicenses As EventHandler(Of LicenseFilterEventArgs)
        Public Event ReportPrint As EventHandler(Of LicenseReportEventArgs)
        Public Event ExportLicenses As EventHandler(Of MarriageEventArgs(Of List(Of MarriageLicense)))
        Public Event ValidationError As EventHandler(Of ValidationErrorEventArgs)

        Private Const LicenseNumberSearch As Integer = 0

        Public Sub New()
            MyBase.New()
            AddNewItemLink("Add New License", AddressOf AddLink_Click)
            AddHeading("Show")
            AddLink("Today's Licenses", Sub(s, e) ShowLicenses(New FilterParameters(LicenseFilterType.Today, "Marriage Licenses - Today")))
            AddLink("This Week's Licenses", Sub(s, e) ShowLicenses(New FilterParameters(LicenseFilterType.ThisWeek, "Marriage Licenses - This Week")))
            AddLink("This Month's Licenses", Sub(s, e) ShowLicenses(New FilterParameters))
            AddLink("All Licenses", Sub(s, e) ShowLicenses(New FilterParameters(LicenseFilterType.All, "Marriage Licenses - All")))
            AddRowLinks()
            AddHeading("Print")
            AddLink("Blank License", AddressOf BlankLicenseLink_Click)
            AddHeading("Export")
            _exportLink = AddLink("Export New Licenses", AddressOf ExportLink_Click)
            _exportLink.Visible = False
            SetSearchKinds("License Number", "Name")
        End Sub

        ''' <summary>
        ''' The connection string the program hands over, kept by this control; the module's data
        ''' access uses MarriageDataFactory.ConnectionString, the program's own database.
        ''' </summary>
        Public Property ConnectionString As String

        Public Property CanExportLicenses As Boolean
            Get
                Return _canExport
            End Get
            Set(ByVal value As Boolean)
                _canExport = value
                _exportLink.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' Shows the list again with the last filter chosen here.
        ''' </summary>
        Public Overrides Sub Refresh()
            MyBase.Refresh()
            RaiseEvent FilterLicenses(Me, New LicenseFilterEventArgs(_lastFilter))
        End Sub

        Private Sub ShowLicenses(ByVal filter As FilterParameters)
            _lastFilter = filter
            RaiseEvent FilterLicenses(Me, New LicenseFilterEventArgs(filter))
        End Sub

        Protected Overrides Sub OnSearch(ByVal kind As Integer, ByVal text As String)
            Dim filter As FilterParameters
            If kind = LicenseNumberSearch Then
                ' The program opens the licence found by number. This search is not kept for
                ' Refresh, which would open it again.
                filter = New FilterParameters(LicenseFilterType.SearchByLicense, "Marriage License " & text)
                filter.Parameter(ParameterType.SearchValue) = text
                RaiseEvent FilterLicenses(Me, New LicenseFilterEventArgs(filter))
            Else
                filter = New FilterParameters(LicenseFilterType.SearchByName, "Marriage Licenses - Name " & text)
                filter.Parameter(ParameterType.SearchValue) = text
                ShowLicenses(filter)
            End If
        End Sub

        Private Sub AddLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent AddNewLicense(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' A licence form printed with no licence in it, for filling in by hand.
        ''' </summary>
        Private Sub BlankLicenseLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim adapter As New MarriageReportAdapter(MarriageDataFactory.GetSingleReportItem(MarriageDataFactory.LicenseReportId))
            If adapter.DesignFilePath = String.Empty OrElse Not IO.File.Exists(adapter.DesignFilePath) Then
                lblStatus.Text = "No license layout file is set up (Report Definitions)."
                Return
            End If
            RaiseEvent ReportPrint(Me, New LicenseReportEventArgs(New BrateNo.CustomLayouts.MarriageLayout, adapter, True))
        End Sub

        ''' <summary>
        ''' Sends the licences applied for since the last export. Licences with critical problems
        ''' are listed instead and nothing is sent.
        ''' </summary>
        Private Sub ExportLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Dim licenses As List(Of MarriageLicense) = MarriageDataFactory.GetLicensesToExport()
                If licenses.Count = 0 Then
                    lblStatus.Text = "There are no new licenses to export."
                    Return
                End If
                Dim typed As Boolean = MarriageDataFactory.IsNumberTyped
                Dim criticals As New List(Of String)
                For Each license As MarriageLicense In licenses
                    For Each problem As String In MarriageLicenseValidator.Validate(license, typed).Criticals
                        criticals.Add("License " & license.Number & ": " & problem)
                    Next
                Next
                If criticals.Count > 0 Then
                    RaiseEvent ValidationError(Me, New ValidationErrorEventArgs(Nothing, criticals))
                    Return
                End If
                If MessageBox.Show(String.Format("Export {0} license(s) to the state?", licenses.Count), "Export Marriage Licenses",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    lblStatus.Text = "Exporting..."
                    RaiseEvent ExportLicenses(Me, New MarriageEventArgs(Of List(Of MarriageLicense))(licenses))
                End If
            Catch ex As Exception
                EventManager.ReportError(Me, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Called by the program (from its export thread) once the licences were sent.
        ''' </summary>
        Public Sub UploadSuccess()
            MarriageDataFactory.MarkLicensesExported()
            ShowStatus("Last export: " & Now.ToString("g"))
        End Sub

        Public Sub UploadFailure()
            ShowStatus("The last export failed; the licenses will be sent with the next export.")
        End Sub

        Private Sub ShowStatus(ByVal text As String)
            If lblStatus.InvokeRequired Then
                lblStatus.Invoke(New Action(Of String)(AddressOf ShowStatus), text)
            Else
                lblStatus.Text = text
            End If
        End Sub

    End Class
End Namespace
