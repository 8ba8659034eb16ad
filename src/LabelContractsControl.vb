' Manages a panel of label-contract editor controls: it loads them from LabelController when the
' control loads, adds a new one on button click, and removes one when it raises RemovingControl.
' Each child's SelectingPrinter is relayed outward as this control's own SelectingPrinter event.
' Saving gathers each child's selected contract into _definitions, passes them to
' LabelController.SaveDefinitions, then reloads the panel, and that reload clears _definitions
' first.
Namespace BrateNo
Public Class LabelContractsControl


    Private _definitionControls As New List(Of LabelContractControl)
    Private _definitions As New List(Of LabelContract)
    Private _nextTemporaryId As Integer = 0

    Public Shadows Event SelectingPrinter(sender As Object, e As BrateNoEventArgs(Of String))
    ''' <summary>
    ''' Builds one child per entry of GetLabelContractsWithFileSelections from that entry's contract
    ''' list, disposes the old children, then adds the new ones through AddDefinitions so they are
    ''' wired and given ids.
    ''' </summary>
    Public Sub LoadDefinitionsIntoControls()
        _definitions.Clear()
        Dim definitions As List(Of LabelContract)

        definitions = LabelController.GetUserDefinedLabelDefinitions()

        Dim definitionControls = New List(Of LabelContractControl)()
        For Each keyValuePair As KeyValuePair(Of Integer, List(Of LabelContract)) In LabelController.GetLabelContractsWithFileSelections
            definitionControls.Add(New LabelContractControl(keyValuePair.Value))
        Next

        ' Disposing a child also removes it from the panel, so index 0 keeps moving forward until
        ' the panel is empty; enumerating the collection here would change it mid-loop.
        While Me.DefinitionsLayoutPanel.Controls.Count > 0
            Me.DefinitionsLayoutPanel.Controls(0).Dispose()
        End While
        Me.DefinitionsLayoutPanel.Controls.Clear()
        For Each definitionControl As LabelContractControl In definitionControls
            AddDefinitions(definitionControl)
        Next
    End Sub


    Public Sub AddDefinitions(definition As LabelContractControl)
        AddHandler definition.SelectingPrinter, AddressOf fireSelectingPrinter
        AddHandler definition.RemovingControl, AddressOf RemoveControl
        Dim nLabelCount As Integer = _nextTemporaryId
        _nextTemporaryId += 1
        ' Offsets the id by a counter that only increases, so a control with id 0
        ' added after 3 additions gets id 3; RemoveControl finds entries by this id.
        definition.TemproraryId += nLabelCount
        Me.DefinitionsLayoutPanel.Controls.Add(definition)
    End Sub

    Public Sub ResetDefinitions()
        _definitionControls = New List(Of LabelContractControl)
        LabelController.RemoveLabelContracts()
        While Me.DefinitionsLayoutPanel.Controls.Count > 0
            Me.DefinitionsLayoutPanel.Controls(0).Dispose()
        End While
        Me.DefinitionsLayoutPanel.Controls.Clear()
    End Sub

    Public Sub SaveDefinitions()
        ' Saves and reloads only when at least one child has a selected contract.
        If compileLabelDefinitionsCount() > 0 Then
            LabelController.SaveDefinitions(_definitions)
            LoadDefinitionsIntoControls()
        End If
    End Sub

    Public Sub SetPrinterName(priterName As String)

    End Sub

    Private Sub LabelContractsControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDefinitionsIntoControls()
    End Sub

    ''' <summary>
    ''' Appends rather than replaces, so it depends on LoadDefinitionsIntoControls having cleared
    ''' _definitions; for three children with one unselected, it returns 2.
    ''' </summary>
    Private Function compileLabelDefinitionsCount() As Integer

        For Each control As LabelContractControl In DefinitionsLayoutPanel.Controls
            Dim userDefinedLabelTransaction As LabelContract = control.SelectedLabelContract
            If Not userDefinedLabelTransaction Is Nothing Then
                _definitions.Add(userDefinedLabelTransaction)
            End If
        Next

        Return _definitions.Count
    End Function

    Private Sub btnAddLabelContract_Click(sender As Object, e As EventArgs) Handles btnAddLabelContract.Click
        ' A new child is built from the selectable file contracts rather than from saved
        ' selections.
        Dim definition As New LabelContractControl(LabelController.GetSelectableFileContracts())
        AddDefinitions(definition)
    End Sub


    ''' <summary>
    ''' The child's own arguments are dropped and a fixed message is sent instead.
    ''' </summary>
    Private Sub fireSelectingPrinter()
        RaiseEvent SelectingPrinter(Me, New BrateNoEventArgs(Of String)("Printer Selected"))
    End Sub


    Private Sub RemoveControl(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim senderControl As LabelContractControl = DirectCast(sender, LabelContractControl)
        If Not senderControl Is Nothing Then
            ' The array has upper bound Count - 1, so it holds all Count children; looping over
            ' this copy lets Remove run without altering the collection being enumerated.
            Dim panelControls(Me.DefinitionsLayoutPanel.Controls.Count - 1) As Control
            Me.DefinitionsLayoutPanel.Controls.CopyTo(panelControls, 0)
            For Each control As Control In panelControls
                If TypeOf (control) Is LabelContractControl Then
                    Dim c As LabelContractControl = DirectCast(control, LabelContractControl)
                    ' Matching is by id rather than by reference, so every child sharing the
                    ' sender's id is removed.
                    If c.TemproraryId = senderControl.TemproraryId Then
                        Me.DefinitionsLayoutPanel.Controls.Remove(c)
                    End If
                End If
            Next
        End If

    End Sub
End Class
End Namespace
