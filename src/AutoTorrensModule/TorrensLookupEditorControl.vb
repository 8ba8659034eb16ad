Imports AutoTorrensModule.Domain
Imports AutoTorrensModule.Domain.TypeDefinition

Namespace AutoTorrensModule
    ''' <summary>
    ''' Lists the values of a Torrens lookup (consideration types); adding and editing are asked
    ''' of the hosting form.
    ''' </summary>
    Public Class TorrensLookupEditorControl
        Inherits MarriageLicenseModule.LookupListControl

        Private _type As ValidationType

        Public Event AddValidator As EventHandler(Of ValidatorEventArgs)
        Public Event EditValidator As EventHandler(Of ValidatorEventArgs)
        Public Event DisableValidator As EventHandler(Of ValidatorEventArgs)

        Public Sub LoadLookupValue(ByVal type As ValidationType)
            _type = type
            ShowLookup(DataController.Lookup(type), DataController.ConnectionString)
        End Sub

        Protected Overrides Sub OnAddValue()
            RaiseEvent AddValidator(Me, New ValidatorEventArgs(0, _type))
        End Sub

        Protected Overrides Sub OnEditValue(ByVal id As Integer)
            RaiseEvent EditValidator(Me, New ValidatorEventArgs(id, _type))
        End Sub

        Protected Overrides Sub OnValueDisabled(ByVal id As Integer)
            RaiseEvent DisableValidator(Me, New ValidatorEventArgs(id, _type))
        End Sub

    End Class
End Namespace
