' Links a stored sub-report row, read and written through ServerDataDC, to a live ActiveReports
' report whose layout is held as XML text. Open copies a row's fields and rebuilds the report from
' its layout. Save first serializes the current report into _LayoutData and then inserts or
' updates the row. A sub-definition id of zero marks an object not yet saved, and Save replaces it
' with the row's id.
Namespace BrateNo.ReportDesigner
  Public Class ReportSubDefinition

    ''' <summary>
    ''' Zero until Open loads a row or Save writes one. Save uses it to choose between insert and
    ''' update.
    ''' </summary>
    Private _SubDefinitionID As Integer
    Private _ReportDefinitionID As Integer
    Private _Name As String
    Private _Report As DataDynamics.ActiveReports.ActiveReport
    Private _LayoutData As String

    Public Property ReportDefinitionID() As Integer
      Get
        Return _ReportDefinitionID
      End Get
      Set(ByVal value As Integer)
        _ReportDefinitionID = value
      End Set
    End Property

    Public Property Name() As String
      Get
        Return _Name
      End Get
      Set(ByVal value As String)
        _Name = value
      End Set
    End Property

    Public Property Report() As DataDynamics.ActiveReports.ActiveReport
      Get
        Return _Report
      End Get
      Set(ByVal value As DataDynamics.ActiveReports.ActiveReport)
        _Report = value
      End Set
    End Property

    Public Property LayoutData() As String
      Get
        ' Re-serializes _Report on every read, so a value assigned through the setter is replaced
        ' on the next read. _Report must be set before this getter is used.
        FromReport(_Report)
        Return _LayoutData
      End Get
      Set(ByVal value As String)
        _LayoutData = value
      End Set
    End Property

    Private Sub LoadDefinition(ByVal def As Global.BrateNo.ReportSubDefinition)
      With def
        _Name = .Name
        _SubDefinitionID = .ReportSubDefinitionID
        _ReportDefinitionID = .ReportDefinitionID
        _LayoutData = .LayoutData
      End With
      ' Rebuilds the live report only after _LayoutData has been copied, because ToReport reads
      ' that field.
      _Report = ToReport()
    End Sub

    Public Function Open(ByVal id As Integer) As Boolean
      Dim dataContext As New ServerDataDC
      Dim definition As Global.BrateNo.ReportSubDefinition

      ' FirstOrDefault yields Nothing when no row has this id.
      definition = dataContext.ReportSubDefinitions.Where(Function(d) d.ReportSubDefinitionID = id).FirstOrDefault
      ' When no row matches, every field keeps its previous value and the function returns False.
      If definition IsNot Nothing Then LoadDefinition(definition)
      Return definition IsNot Nothing
    End Function

    Public Function Save() As Boolean
      Dim dataContext As New ServerDataDC
      ' Serializing first means the stored layout reflects edits made to the live report since it
      ' was loaded.
      FromReport(_Report)
      Dim definition As Global.BrateNo.ReportSubDefinition = Nothing

      ' A nonzero id updates the existing row. Zero creates a new row that SubmitChanges will
      ' insert.
      If _SubDefinitionID <> 0 Then
        Dim existing As Global.BrateNo.ReportSubDefinition = dataContext.ReportSubDefinitions.Where(Function(d) d.ReportSubDefinitionID = _SubDefinitionID).First
        If existing IsNot Nothing Then definition = existing
      Else
        definition = New Global.BrateNo.ReportSubDefinition
        dataContext.ReportSubDefinitions.InsertOnSubmit(definition)
      End If

      definition.Name = _Name
      definition.ReportDefinitionID = _ReportDefinitionID
      definition.LayoutData = _LayoutData
      dataContext.SubmitChanges()
      ' The row's id is copied back, so later Saves on this object update the same row instead of
      ' inserting another.
      _SubDefinitionID = definition.ReportSubDefinitionID
      Return True
    End Function

    Public Function ToReport() As DataDynamics.ActiveReports.ActiveReport
      Dim newReport As New DataDynamics.ActiveReports.ActiveReport
      ' _LayoutData must hold layout XML that LoadLayout accepts. Each call returns a new,
      ' separate report instance.
      Dim layoutText As New System.IO.StringReader(_LayoutData)

      Using layoutReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(layoutText)
        newReport.LoadLayout(layoutReader)
      End Using

      layoutText.Dispose()
      Return newReport
    End Function

    Public Sub FromReport(ByVal report As DataDynamics.ActiveReports.ActiveReport)
      Dim layoutBuilder As New System.Text.StringBuilder

      ' The XmlWriter must be closed by the Using block before the builder is read; otherwise
      ' buffered output could be missing.
      Using layoutWriter As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(layoutBuilder)
        report.SaveLayout(layoutWriter)
      End Using

      _LayoutData = layoutBuilder.ToString
    End Sub

  End Class
End Namespace
