Namespace BrateNo
''' <summary>
''' The receipt's document label definitions (LabelContracts). They are kept for all workstations
''' in ReceiptLabels.xml in the resource folder (option resource_path); the label files they name
''' are the *.xml files of its Labels folder, named relative to the resource folder
''' ("\Labels\Deed.xml").
''' </summary>
Public Class LabelController

    Private Shared ReadOnly Property DefinitionsFile() As String
        Get
            Return GetOption("resource_path") & "\ReceiptLabels.xml"
        End Get
    End Property

    ''' <summary>
    ''' The saved definitions in saved order; none when the file does not exist.
    ''' </summary>
    Public Shared Function GetUserDefinedLabelDefinitions() As List(Of LabelContract)
        Dim definitions As New List(Of LabelContract)
        Dim resourcePath As String = GetOption("resource_path")
        Dim xmlFile As New System.Xml.XmlDocument
        xmlFile.XmlResolver = Nothing

        If IO.File.Exists(DefinitionsFile) Then
            xmlFile.Load(DefinitionsFile)
            For Each xLabel As System.Xml.XmlElement In xmlFile.GetElementsByTagName("LabelContract")
                Dim contract As New LabelContract
                contract.Name = xLabel.GetAttribute("Name")
                contract.RelativeFilePath = xLabel.GetAttribute("File")
                contract.AbsoluteFilePath = resourcePath & contract.RelativeFilePath
                contract.PrinterDefinition = xLabel.GetAttribute("Printer")
                If xLabel.GetAttribute("PrinterType") <> "" Then
                    contract.PrinterType = [Enum].Parse(GetType(LabelPrinterType), xLabel.GetAttribute("PrinterType"))
                End If
                ' An empty condition leaves the contract's default, which always applies.
                If xLabel.GetAttribute("Condition") <> "" Then
                    contract.Condition = New BooleanCondition With {.Expression = xLabel.GetAttribute("Condition")}
                End If
                definitions.Add(contract)
            Next
        End If

        Return definitions
    End Function

    ''' <summary>
    ''' Replaces the saved definitions with these.
    ''' </summary>
    Public Shared Sub SaveDefinitions(ByVal definitions As IEnumerable(Of LabelContract))
        Dim xmlFile As New System.Xml.XmlDocument
        Dim xLabels As System.Xml.XmlElement = xmlFile.CreateElement("LabelContracts")
        xmlFile.AppendChild(xLabels)

        For Each contract As LabelContract In definitions
            Dim xLabel As System.Xml.XmlElement = xmlFile.CreateElement("LabelContract")
            xLabel.SetAttribute("Name", contract.Name & "")
            xLabel.SetAttribute("File", contract.RelativeFilePath & "")
            xLabel.SetAttribute("PrinterType", contract.PrinterType.ToString)
            xLabel.SetAttribute("Condition", contract.Condition.Expression & "")
            xLabel.SetAttribute("Printer", contract.PrinterDefinition & "")
            xLabels.AppendChild(xLabel)
        Next
        xmlFile.Save(DefinitionsFile)
    End Sub

    ''' <summary>
    ''' Deletes every saved definition.
    ''' </summary>
    Public Shared Sub RemoveLabelContracts()
        If IO.File.Exists(DefinitionsFile) Then IO.File.Delete(DefinitionsFile)
    End Sub

    ''' <summary>
    ''' One contract for each label file of the Labels folder, none of them selected.
    ''' </summary>
    Public Shared Function GetSelectableFileContracts() As List(Of LabelContract)
        Dim contracts As New List(Of LabelContract)
        Dim resourcePath As String = GetOption("resource_path")

        If IO.Directory.Exists(resourcePath & "\Labels") Then
            For Each file As String In IO.Directory.GetFiles(resourcePath & "\Labels", "*.xml")
                Dim contract As New LabelContract
                contract.RelativeFilePath = "\Labels\" & IO.Path.GetFileName(file)
                contract.AbsoluteFilePath = resourcePath & contract.RelativeFilePath
                contracts.Add(contract)
            Next
        End If

        Return contracts
    End Function

    ''' <summary>
    ''' For each saved definition, by its position, the selectable label files with the definition
    ''' itself standing, selected, in place of the file it names (added when that file is gone).
    ''' </summary>
    Public Shared ReadOnly Property GetLabelContractsWithFileSelections() As Dictionary(Of Integer, List(Of LabelContract))
        Get
            Dim selections As New Dictionary(Of Integer, List(Of LabelContract))
            Dim definitions As List(Of LabelContract) = GetUserDefinedLabelDefinitions()

            For index As Integer = 0 To definitions.Count - 1
                Dim definition As LabelContract = definitions(index)
                Dim files As List(Of LabelContract) = GetSelectableFileContracts()
                Dim position As Integer = files.FindIndex(Function(c) String.Equals(c.RelativeFilePath, definition.RelativeFilePath, StringComparison.OrdinalIgnoreCase))

                definition.IsCurrentlySelected = True
                If position >= 0 Then
                    files(position) = definition
                Else
                    files.Add(definition)
                End If
                selections.Add(index, files)
            Next

            Return selections
        End Get
    End Property

    ''' <summary>
    ''' The saved definitions that apply to this receipt's document: those whose condition holds.
    ''' </summary>
    Public Shared Function GetForCurrentReceipt(ByVal docID As Object) As IEnumerable(Of LabelContract)
        Return GetUserDefinedLabelDefinitions().Where(Function(c) c.Condition.Evaluate())
    End Function

End Class
End Namespace
