Imports MarriageLicenseModule.Data

Namespace MarriageLicenseModule
    ''' <summary>
    ''' An options page: each bound control shows one program-wide option and Save writes them
    ''' all back. Text boxes hold the text, check boxes "True" or "False", lists the id of the
    ''' chosen row. The marriage and Torrens option pages are built on it.
    ''' </summary>
    Public Class ModuleOptionsControl
        Inherits UserControl

        Private _bindings As New List(Of KeyValuePair(Of Control, String))
        Private _connectionString As String = String.Empty

        Protected Sub BindOption(ByVal control As Control, ByVal key As String)
            _bindings.Add(New KeyValuePair(Of Control, String)(control, key))
        End Sub

        Protected Sub LoadOptions(ByVal connectionString As String)
            _connectionString = connectionString
            Using session As New DataSession(connectionString)
                For Each binding As KeyValuePair(Of Control, String) In _bindings
                    Dim value As String = session.GetOption(binding.Value)
                    If TypeOf binding.Key Is CheckBox Then
                        CType(binding.Key, CheckBox).Checked = value.Equals("True", StringComparison.OrdinalIgnoreCase)
                    ElseIf TypeOf binding.Key Is ComboBox Then
                        ComboLists.SelectId(CType(binding.Key, ComboBox), CInt(Val(value)), value)
                    Else
                        binding.Key.Text = value
                    End If
                Next
            End Using
        End Sub

        Protected Sub SaveOptions()
            Using session As New DataSession(_connectionString, True)
                For Each binding As KeyValuePair(Of Control, String) In _bindings
                    Dim value As String
                    If TypeOf binding.Key Is CheckBox Then
                        value = CStr(CType(binding.Key, CheckBox).Checked)
                    ElseIf TypeOf binding.Key Is ComboBox Then
                        value = CStr(ComboLists.SelectedId(CType(binding.Key, ComboBox)))
                    Else
                        value = binding.Key.Text.Trim
                    End If
                    session.SetOption(binding.Value, value)
                Next
                session.Commit()
            End Using
        End Sub

    End Class
End Namespace
