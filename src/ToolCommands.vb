' Holds the toolbar command names as shared string constants, so callers dispatch on one agreed
' spelling.
Namespace BrateNo
Public Class ToolCommands
    Public Const Unlock As String = "Unlock"
    Public Const Lock As String = "Lock"
    Public Const Save As String = "Save"
    Public Const Process As String = "Process"
    ''' <summary>
    ''' The value is "Reprocess", with a lower-case p, so compare on the value rather than the
    ''' member name.
    ''' </summary>
    Public Const ReProcess As String = "Reprocess"
    Public Const Record As String = "Record"
    Public Const Export As String = "Export"
    Public Const Refresh As String = "Refresh"
    Public Const Cancel As String = "Cancel"
    Public Const ViewDetails As String = "ViewDetails"
    Public Const Print As String = "Print"
    Public Const Preview As String = "Preview"
End Class
End Namespace
