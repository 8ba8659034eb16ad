' Contract for saving, resetting and adding label definitions, setting a printer by name, listing
' user controls, and announcing printer selection.
Namespace BrateNo
Public Interface IPrintableDefinitions
    Event SelectingPrinter As EventHandler(Of BrateNoEventArgs(Of String))

    Sub SaveDefinitions()
    Sub ResetDefinitions()
    Sub AddDefinitions(ByVal definition As LabelContractControl)
    Sub SetPrinterName(ByVal priterName As String)
    Function GetUserDefinedControls() As IEnumerable(Of Object)
End Interface
End Namespace
