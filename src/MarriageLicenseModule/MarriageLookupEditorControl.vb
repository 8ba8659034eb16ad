Imports MarriageLicenseModule.Data
Imports MarriageLicenseModule.Domain
Imports MarriageLicenseModule.Domain.TypeDefinition

Namespace MarriageLicenseModule
    ''' <summary>
    ''' Lists the values of one marriage lookup (races, end reasons, proof types, states); adding
    ''' and editing are asked of the hosting form.
    ''' </summary>
    Public Class MarriageLookupEditorControl
        Inherits LookupListControl

        Private _type As ValidationType

        Public Event AddValidator As EventHandler(Of ValidatorEventArgs)
        Public Event EditValidator As EventHandler(Of ValidatorEventArgs)
        Public Event DisableValidator As EventHandler(Of ValidatorEventArgs)

        Public Sub LoadLookupValue(ByVal type As ValidationType)
            _type = type
            MarriageDataFactory.ClearLookupCache()
            ShowLookup(MarriageDataFactory.Lookup(type), MarriageDataFactory.ConnectionString)
        End Sub

        Protected Overrides Sub OnAddValue()
            RaiseEvent AddValidator(Me, New ValidatorEventArgs(0, _type))
        End Sub

        Protected Overrides Sub OnEditValue(ByVal id As Integer)
            RaiseEvent EditValidator(Me, New ValidatorEventArgs(id, _type))
        End Sub

        Protected Overrides Sub OnValueDisabled(ByVal id As Integer)
            MarriageDataFactory.ClearLookupCache()
            RaiseEvent DisableValidator(Me, New ValidatorEventArgs(id, _type))
        End Sub

    End Class
End Namespace
