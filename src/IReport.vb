' A showable report tied to a Type; reportables expose field names and named child reports.
Namespace BrateNo
Public Interface IReport
    Sub Show()
    Property [Type]() As System.Type
End Interface

Public Interface IReportable
    ReadOnly Property Fieldnames() As List(Of String)
    ReadOnly Property ChildReports() As Dictionary(Of String, IReportable)
End Interface
End Namespace
