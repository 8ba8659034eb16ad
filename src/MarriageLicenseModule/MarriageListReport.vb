Imports AR = DataDynamics.ActiveReports
Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain

Namespace MarriageLicenseModule
    ''' <summary>
    ''' A one-line-per-row marriage report: a title, the criteria line, column captions and one
    ''' text box per column bound to the data table's column of the same name. Rows are shaded
    ''' alternately or separated by lines. It serves the applications (newspaper) report and the
    ''' licence error list.
    ''' </summary>
    Public Class MarriageListReport
        Inherits AR.ActiveReport
        Implements ILicenseReportForm

        Private WithEvents _detail As New AR.Detail
        Private _pageHeader As New AR.PageHeader
        Private _pageFooter As New AR.PageFooter
        Private _criteriaLabel As New AR.Label
        Private _rowLine As New AR.Line
        Private _doShading As Boolean
        Private _rowNumber As Integer
        Private _loader As Func(Of MarriageLicense, DataTable)

        Private Const LeftEdge As Single = 0.0!
        Private Const RowHeight As Single = 0.2!

        ''' <summary>
        ''' columns holds the data column, the caption and the width in inches of each column.
        ''' loader gives the rows for a single licence.
        ''' </summary>
        Public Sub New(ByVal title As String, ByVal columns As Object(,), ByVal loader As Func(Of MarriageLicense, DataTable))
            _loader = loader
            Dim headerFont As New Font("Tahoma", 8.25!, FontStyle.Bold)
            Dim rowFont As New Font("Tahoma", 8.25!, FontStyle.Regular)
            Dim left As Single = LeftEdge

            Dim titleLabel As New AR.Label
            titleLabel.Text = title
            titleLabel.Font = New Font("Tahoma", 12.0!, FontStyle.Bold)
            titleLabel.Location = New PointF(LeftEdge, 0.0!)
            titleLabel.Size = New SizeF(7.5!, 0.3!)
            _criteriaLabel.Font = rowFont
            _criteriaLabel.Location = New PointF(LeftEdge, 0.3!)
            _criteriaLabel.Size = New SizeF(7.5!, 0.2!)
            _pageHeader.Controls.Add(titleLabel)
            _pageHeader.Controls.Add(_criteriaLabel)

            For i As Integer = 0 To columns.GetUpperBound(0)
                Dim width As Single = CSng(columns(i, 2))
                Dim caption As New AR.Label
                caption.Text = CStr(columns(i, 1))
                caption.Font = headerFont
                caption.Location = New PointF(left, 0.55!)
                caption.Size = New SizeF(width, RowHeight)
                _pageHeader.Controls.Add(caption)

                Dim field As New AR.TextBox
                field.DataField = CStr(columns(i, 0))
                field.Font = rowFont
                field.CanGrow = True
                field.Location = New PointF(left, 0.0!)
                field.Size = New SizeF(width, RowHeight)
                If field.DataField.EndsWith("Date") Then field.OutputFormat = "MM/dd/yyyy"
                _detail.Controls.Add(field)
                left += width
            Next

            Dim headerLine As New AR.Line
            headerLine.X1 = LeftEdge
            headerLine.X2 = left
            headerLine.Y1 = 0.78!
            headerLine.Y2 = 0.78!
            _pageHeader.Controls.Add(headerLine)
            _pageHeader.Height = 0.8!

            _rowLine.X1 = LeftEdge
            _rowLine.X2 = left
            _rowLine.Y1 = RowHeight + 0.02!
            _rowLine.Y2 = RowHeight + 0.02!
            _rowLine.LineColor = Color.Gray
            _detail.Controls.Add(_rowLine)
            _detail.Height = RowHeight + 0.04!

            Dim printed As New AR.Label
            printed.Text = "Printed " & Now.ToString("g")
            printed.Font = rowFont
            printed.Location = New PointF(LeftEdge, 0.05!)
            printed.Size = New SizeF(3.0!, RowHeight)
            _pageFooter.Controls.Add(printed)
            _pageFooter.Height = 0.3!

            Me.PageSettings.Margins.Left = 0.5!
            Me.PageSettings.Margins.Right = 0.5!
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.PrintWidth = 7.5!
            Me.Sections.Add(_pageHeader)
            Me.Sections.Add(_detail)
            Me.Sections.Add(_pageFooter)
        End Sub

#Region "The two reports"

        ''' <summary>
        ''' Names and addresses of both applicants, as published in the newspaper listing.
        ''' </summary>
        Public Shared Function ApplicationsReport(ByVal title As String) As MarriageListReport
            Dim columns As Object(,) = {{"LicenseNumber", "License No.", 0.8!}, {"ApplicationDate", "Applied", 0.7!},
                                        {"GroomName", "Groom", 1.3!}, {"GroomAddress", "Groom's Address", 1.7!},
                                        {"BrideName", "Bride", 1.3!}, {"BrideAddress", "Bride's Address", 1.7!}}
            Return New MarriageListReport(title, columns,
                                          Function(license) MarriageDataFactory.GetReportTable(
                                              {New MarriageSearchParameter(TypeDefinition.ParameterType.SingleMarriageLicense, CStr(license.Id))}.ToList, False))
        End Function

        ''' <summary>
        ''' Each problem that would stop or weaken a licence, one line per problem.
        ''' </summary>
        Public Shared Function ErrorsReport(ByVal title As String) As MarriageListReport
            Dim columns As Object(,) = {{"LicenseNumber", "License No.", 1.0!}, {"Applicants", "Applicants", 2.5!}, {"Problem", "Problem", 4.0!}}
            Return New MarriageListReport(title, columns,
                                          Function(license) MarriageDataFactory.GetErrorTable({license}))
        End Function

#End Region

#Region "ILicenseReportForm"

        Public Property CriteriaSelected As String Implements ILicenseReportForm.CriteriaSelected
            Get
                Return _criteriaLabel.Text
            End Get
            Set(ByVal value As String)
                _criteriaLabel.Text = value
            End Set
        End Property

        Public Property DoShading As Boolean Implements ILicenseReportForm.DoShading
            Get
                Return _doShading
            End Get
            Set(ByVal value As Boolean)
                _doShading = value
            End Set
        End Property

        Public Sub Load(ByVal license As MarriageLicense) Implements ILicenseReportForm.Load
            Me.DataSource = _loader(license)
        End Sub

        Public Sub Print(ByVal license As MarriageLicense, ByVal preview As Boolean) Implements ILicenseReportForm.Print
            Load(license)
            If preview Then
                Dim viewer As New BrateNo.frmPreview
                viewer.MdiParent = BrateNo.modMain.MainForm
                viewer.DoPreview(Me)
                viewer.Text = Me.CriteriaSelected
                viewer.Show()
            Else
                Me.Run()
                Me.Document.Print(False, True)
            End If
        End Sub

#End Region

        Private Sub MarriageListReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
            _rowNumber = 0
            _rowLine.Visible = Not _doShading
        End Sub

        ''' <summary>
        ''' Format runs once per row, so every second row is shaded.
        ''' </summary>
        Private Sub _detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles _detail.Format
            _rowNumber += 1
            If _doShading AndAlso _rowNumber Mod 2 = 0 Then
                _detail.BackColor = Color.Gainsboro
            Else
                _detail.BackColor = Color.White
            End If
        End Sub

    End Class
End Namespace
