' Edits a single label contract. The list constructor fills the file combo, binds the contract
' marked as currently selected, and copies its name, condition and printer type into the inputs.
' Each edit handler then writes straight back into that bound object. Printer choice is mapped
' between combo text and LabelPrinterType, and printer picking and removal are raised as events
' for the host to handle.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Namespace BrateNo
Public Class LabelContractControl
    Protected _contract As LabelContract
    ''' <summary>
    ''' Blank first combo entry; the file-name handler ignores it, so choosing it leaves the
    ''' contract's path unchanged.
    ''' </summary>
    Protected Const _blankComboItem As String = ""
    Private _tempId As Integer = 0

    Public Event SelectingPrinter As EventHandler(Of BrateNoEventArgs(Of String))

    Public Event RemovingControl As EventHandler

#Region "Event Handlers (private)"
    Protected Overridable Sub cmbContractName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbContractFileName.SelectedIndexChanged
        ' Copies only the path from the chosen entry, so the bound contract keeps its own name,
        ' condition and printer type.
        If cmbContractFileName.SelectedIndex > -1 AndAlso
           cmbContractFileName.SelectedItem.ToString <> _blankComboItem Then
            Dim tempItem = CType(cmbContractFileName.SelectedItem, LabelContract)
            If _contract IsNot Nothing Then
                _contract.RelativeFilePath = tempItem.RelativeFilePath
            End If
        End If
    End Sub

    Protected Sub cmbPrinterSelection_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPrinterSelection.SelectedIndexChanged
        ' Matches on visible text, so these strings must equal the ones the constructor writes;
        ' any other text, including empty, maps to None.
        If cmbPrinterSelection.Text = "Primary" Then
            _contract.PrinterType = LabelPrinterType.Primary
        ElseIf cmbPrinterSelection.Text = "Secondary" Then
            _contract.PrinterType = LabelPrinterType.Secondary
        ElseIf cmbPrinterSelection.Text = "Return Label" Then
            _contract.PrinterType = LabelPrinterType.Return
        Else
            _contract.PrinterType = LabelPrinterType.None
        End If
    End Sub

    Private Sub txtPrinter_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim tempName As ButtonEdit = CType(sender, ButtonEdit)

        If _contract IsNot Nothing Then

            ' Raised only when a contract is bound, with the blank string as its argument.
            RaiseEvent SelectingPrinter(Me, New BrateNoEventArgs(Of String)(_blankComboItem))
        Else
        End If

    End Sub

    Private Sub txtConditional_TextChanged(sender As Object, e As EventArgs) Handles txtConditional.TextChanged

        ' A constant condition holds no expression, so the first keystroke replaces it with a
        ' BooleanCondition; later keystrokes take the second branch and only update Expression.
        If TypeOf _contract.Condition Is AlwaysTrueCondition Or TypeOf _contract.Condition Is AlwaysFalseCondition Then
            _contract.Condition = New BooleanCondition With {
                .Expression = txtConditional.Text
            }
        ElseIf TypeOf _contract.Condition Is BooleanCondition Then
            _contract.Condition.Expression = txtConditional.Text
        End If
    End Sub

    Private Sub txtDisplayName_TextChanged(sender As Object, e As EventArgs) Handles txtDisplayName.TextChanged
        _contract.Name = txtDisplayName.Text


    End Sub

    Private Sub lnkRemove_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRemove.LinkClicked
        RaiseEvent RemovingControl(Me, e)

    End Sub
#End Region

#Region "Properties (public)"

    Public Overridable ReadOnly Property SelectedLabelContract As LabelContract
        Get
            Return _contract
        End Get
    End Property

    Public ReadOnly Property PrinterName As String
        Get
            Return String.Empty
        End Get

    End Property

    Public Property TemproraryId As Integer
        Get
            Return _tempId
        End Get
        Set(value As Integer)
            _tempId = value
        End Set
    End Property

#End Region

#Region "Constructors (public)"
    Sub New(ByVal selectableContracts As List(Of LabelContract))
        ' Runs the parameterless constructor first, so the blank entry is already in the combo
        ' before the contracts are appended after it.
        Me.New()
        For Each i In selectableContracts
            cmbContractFileName.Items.Add(i)
            ' If several contracts are flagged, the last one wins, because each match overwrites
            ' the selection and _contract.
            If i.IsCurrentlySelected Then

                cmbContractFileName.SelectedItem = i
                Dim selectionType As String = "None"
                If i.PrinterType = LabelPrinterType.Primary Then
                    selectionType = "Primary"
                ElseIf i.PrinterType = LabelPrinterType.Secondary Then
                    selectionType = "Secondary"
                ElseIf i.PrinterType = LabelPrinterType.Return Then
                    selectionType = "Return Label"

                End If

                ' Uses the same strings the printer handler parses back; for example, Secondary
                ' shows "Secondary", and an unmatched type shows "None".
                cmbPrinterSelection.SelectedText = selectionType
                _contract = i
                txtDisplayName.Text = _contract.Name
                txtConditional.Text = _contract.Condition.Expression
            End If

        Next

        ' With no flagged contract, a new LabelContract is bound, so the edit handlers still have
        ' an object to write to.
        If _contract Is Nothing Then
            _contract = New LabelContract
        End If
    End Sub

    Sub New()
        InitializeComponent()
        cmbContractFileName.Items.Clear()
        cmbContractFileName.DisplayMember = "FileName"
        cmbContractFileName.ValueMember = "FileLocation"
        cmbContractFileName.SelectedIndex = -1
        cmbContractFileName.Items.Add(_blankComboItem)

    End Sub

    Public Sub SetPrinterName(ByVal name As String)
    End Sub
#End Region


End Class
End Namespace
