' Wraps an ActiveReports report together with its stored definition and keeps the layout as an XML
' string. FromReport writes the report layout into that string, and ToReport builds a fresh report
' from it. Open loads a row and its sub-definitions through the ServerDataDC data context, then
' rebuilds the report. Save validates the name and type, captures the current layout, and inserts
' or updates the row before saving each sub-report under the parent's key. Preview and Print first
' inject a script that links SubReport controls to the sub-definitions, then run the report
' against DataSource.
Imports System.IO
Imports System.Text
Imports System.Xml

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Toc
Imports DataDynamics.ActiveReports.TocSection

Namespace BrateNo.ReportDesigner
Public Class ReportDefinition

#Region "Properties"
    ''' <summary>
    ''' Zero means no stored row yet. Save inserts in that case and updates otherwise, and
    ''' ValidLayout excludes this ID when checking for duplicate names.
    ''' </summary>
    Private _DefinitionID As Integer

    Private _IsNew As Boolean
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
    End Property

    Private _Name As String = String.Empty
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Private _Description As String
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    Private _ReportType As ReportTypeEnum
    Public Property ReportType() As ReportTypeEnum
        Get
            Return _ReportType
        End Get
        Set(ByVal value As ReportTypeEnum)
            _ReportType = value
        End Set
    End Property

    Private _Report As DataDynamics.ActiveReports.ActiveReport
    Public Property Report() As DataDynamics.ActiveReports.ActiveReport
        Get
            Return _Report
        End Get
        Set(ByVal value As DataDynamics.ActiveReports.ActiveReport)
            _Report = value
        End Set
    End Property

    Private _LayoutData As String
    Public Property LayoutData() As String
        Get
            Return _LayoutData
        End Get
        Set(ByVal value As String)
            _LayoutData = value
        End Set
    End Property

    Private _DataSource As IList
    Public Property DataSource() As IList
        Get
            Return _DataSource
        End Get
        Set(ByVal value As IList)
            _DataSource = value
        End Set
    End Property

    Private _SubReports As New List(Of ReportSubDefinition)
    Public Property SubReports() As List(Of ReportSubDefinition)
        Get
            Return _SubReports
        End Get
        Set(ByVal value As List(Of ReportSubDefinition))
            _SubReports = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' A new definition starts with a PageHeader, Detail and PageFooter section, and the layout is
    ''' captured right away so LayoutData is never empty.
    ''' </summary>
    Public Sub New()
        _Report = New DataDynamics.ActiveReports.ActiveReport
        _Report.Sections.Add(SectionType.PageHeader, "PageHeader")
        _Report.Sections.Add(SectionType.Detail, "Detail")
        _Report.Sections.Add(SectionType.PageFooter, "PageFooter")

        FromReport(_Report)

        _IsNew = True
    End Sub

    ''' <summary>
    ''' The fields must be copied before ToReport runs, because ToReport reads _LayoutData. Each
    ''' sub-definition is reopened by its own ID rather than copied from the row.
    ''' </summary>
    Private Sub LoadDefinition(ByVal def As BrateNo.ReportDefinition)
        With def
            _Name = .Name
            _Description = .Description
            _ReportType = CType(.ReportType, ReportTypeEnum)
            _DefinitionID = .ReportDefinitionID
            _LayoutData = .LayoutData
        End With

        _SubReports.Clear()
        For Each rsd As BrateNo.ReportSubDefinition In def.ReportSubDefinitions
            Dim newRsd As New ReportSubDefinition
            newRsd.Open(rsd.ReportSubDefinitionID)
            SubReports.Add(newRsd)
        Next

        _Report = ToReport()

        _IsNew = False
    End Sub

    ''' <summary>
    ''' Returns False and leaves the current state unchanged when no row matches both the name and
    ''' the type.
    ''' </summary>
    Public Function Open(ByVal name As String, ByVal type As ReportTypeEnum) As Boolean
        Dim dataDC As New ServerDataDC
        Dim def As BrateNo.ReportDefinition

        ' FirstOrDefault yields Nothing when no row matches this name and type.
        def = dataDC.ReportDefinitions.FirstOrDefault(Function(d) d.Name = name AndAlso d.ReportType = type)

        If Not def Is Nothing Then LoadDefinition(def)
        Return Not def Is Nothing
    End Function

    Public Function Open(ByVal id As Integer, ByVal type As ReportTypeEnum) As Boolean
        Dim dataDC As New ServerDataDC
        Dim def As BrateNo.ReportDefinition

        def = dataDC.ReportDefinitions.FirstOrDefault(Function(d) d.ReportDefinitionID = id AndAlso d.ReportType = type)

        If Not def Is Nothing Then LoadDefinition(def)
        Return Not def Is Nothing
    End Function

    ''' <summary>
    ''' ValidLayout either returns True or throws, so a missing name, a missing type or a duplicate
    ''' name reaches the caller as an exception.
    ''' </summary>
    Public Function Save() As Boolean
        Dim dataDC As New ServerDataDC
        Dim def As BrateNo.ReportDefinition

        If Not ValidLayout() Then Return False

        ' Serializing again here captures any edits made directly to the Report object since it
        ' was loaded or created.
        FromReport(_Report)

        If _DefinitionID <> 0 Then
            Dim d As BrateNo.ReportDefinition = _
                dataDC.ReportDefinitions.First(Function(rd) rd.ReportDefinitionID = _DefinitionID)

            If Not d Is Nothing Then def = d
        Else
            def = New BrateNo.ReportDefinition
            dataDC.ReportDefinitions.InsertOnSubmit(def)
        End If

        With def
            .Name = _Name
            .Description = _Description
            .ReportType = _ReportType
            .LayoutData = _LayoutData
        End With

        dataDC.SubmitChanges()
        ' The key is read after SubmitChanges so that each sub-report saved below carries the key
        ' of the row just written.
        _DefinitionID = def.ReportDefinitionID

        For Each sub_report As ReportSubDefinition In _SubReports
            sub_report.ReportDefinitionID = _DefinitionID
            sub_report.Save()
        Next

        _IsNew = False
        Return True
    End Function

    ''' <summary>
    ''' A whitespace-only name counts as empty, and a report type of 0 counts as unset. Example: a
    ''' new definition (ID 0) named "Invoice" throws when any stored row of the same type already
    ''' has that name.
    ''' </summary>
    Private Function ValidLayout() As Boolean
        Dim dataDC As New ServerDataDC
        Dim def As BrateNo.ReportDefinition


        If _Name.Trim = "" Then
            Throw New Exception("Can't save a report without a name")
        End If

        If _ReportType = 0 Then
            Throw New Exception("Report type not specified")
        End If

        def = dataDC.ReportDefinitions.FirstOrDefault(Function(d) d.ReportDefinitionID <> _DefinitionID AndAlso d.Name = _Name AndAlso d.ReportType = _ReportType)

        If Not def Is Nothing Then
            Throw New Exception("A report with that name already exists")
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' rpt ends up referring to _Report itself, so the data source and the run happen on the
    ''' definition's own report. The injected script is reset after the form is shown.
    ''' </summary>
    Public Function Preview() As frmPreview
        Dim rpt As DataDynamics.ActiveReports.ActiveReport = New DataDynamics.ActiveReports.ActiveReport
        Dim pre As frmPreview

        InjectBindingScript()

        rpt = _Report

        rpt.DataSource = _DataSource
        rpt.Run()

        pre = New frmPreview
        pre.arView.Document = rpt.Document
        pre.MdiParent = MainForm
        pre.Show()

        rpt.ResetScripts()

        Return pre
    End Function

    ''' <summary>
    ''' Print(True, True) shows the print dialog and a progress dialog.
    ''' </summary>
    Public Function Print() As Boolean
        Dim rpt As New DataDynamics.ActiveReports.ActiveReport
        InjectBindingScript()

        rpt = _Report

        rpt.DataSource = _DataSource
        rpt.Run()
        rpt.Document.Print(True, True)

        rpt.ResetScripts()
    End Function

    ''' <summary>
    ''' Builds a new report object each call; the caller receives a copy of the stored layout, not
    ''' _Report.
    ''' </summary>
    Public Function ToReport() As DataDynamics.ActiveReports.ActiveReport
        Dim rpt As DataDynamics.ActiveReports.ActiveReport
        Dim layout_data As StringReader

        rpt = New DataDynamics.ActiveReports.ActiveReport
        layout_data = New StringReader(_LayoutData)

        Using xr As XmlReader = XmlReader.Create(layout_data)
            rpt.LoadLayout(xr)
        End Using

        layout_data.Dispose()

        Return rpt
    End Function

    ''' <summary>
    ''' Overwrites _LayoutData with the layout of whichever report is passed in, not necessarily
    ''' _Report.
    ''' </summary>
    Public Sub FromReport(ByVal report As DataDynamics.ActiveReports.ActiveReport)
        Dim layout_data As StringBuilder = New StringBuilder

        Using xw As XmlWriter = XmlWriter.Create(layout_data)
            report.SaveLayout(xw)
        End Using

        _LayoutData = layout_data.ToString
    End Sub

    ''' <summary>
    ''' Sub-reports are keyed by name, so two sub-definitions with the same name make Dictionary.Add
    ''' throw. At Detail_Format the script looks up each SubReport control's ReportName in this
    ''' dictionary and sets that report's DataMember from the control's DataField. Example: a
    ''' control with ReportName "Lines" and DataField "Items" gets the sub-report named "Lines"
    ''' bound to the "Items" member.
    ''' </summary>
    Private Sub InjectBindingScript()
        _Report.ScriptLanguage = "VB.NET"

        Dim reports As New Dictionary(Of String, Object)
        For Each rsd As ReportSubDefinition In _SubReports
            reports.Add(rsd.Name, rsd.Report)
        Next

        ' The dictionary is exposed to the script as ReportList, and ActiveReport_ReportStart
        ' copies it into the script's own reports variable.
        _Report.AddNamedItem("ReportList", reports)

        Dim sb As New StringBuilder
        sb.AppendLine("Dim reports As New Dictionary(Of String, Object)")
        sb.AppendLine()
        sb.AppendLine("Sub ActiveReport_ReportStart")
        sb.AppendLine(vbTab)
        sb.AppendLine(vbTab & "reports = ReportList")
        sb.AppendLine(vbTab)
        sb.AppendLine("End Sub")
        sb.AppendLine("")
        sb.AppendLine("Sub Detail_Format")
        sb.AppendLine()
        sb.AppendLine(vbTab & "For Each ctl In rpt.Sections(""Detail"").Controls")
        sb.AppendLine(vbTab & vbTab & "If GetType(DataDynamics.ActiveReports.SubReport).IsAssignableFrom(ctl.GetType) Then")
        sb.AppendLine(vbTab & vbTab & vbTab & "Dim subRpt as DataDynamics.ActiveReports.SubReport")
        sb.AppendLine(vbTab & vbTab & vbTab & "Dim report as DataDynamics.ActiveReports.ActiveReport")
        sb.AppendLine()
        sb.AppendLine(vbTab & vbTab & vbTab & "subRpt = CType(ctl, DataDynamics.ActiveReports.SubReport)")
        sb.AppendLine()
        sb.AppendLine(vbTab & vbTab & vbTab & "report = CType(reports(subRpt.ReportName), DataDynamics.ActiveReports.ActiveReport)")
        sb.AppendLine(vbTab & vbTab & vbTab & "report.DataMember = subRpt.DataField")
        sb.AppendLine()
        sb.AppendLine(vbTab & vbTab & vbTab & "subRpt.Report = report")
        sb.AppendLine(vbTab & vbTab & "End If")
        sb.AppendLine(vbTab & "Next")
        sb.AppendLine()
        sb.AppendLine("End Sub")

        _Report.Script = sb.ToString
    End Sub

End Class
End Namespace
