Imports MarriageLicenseModule.Data

Namespace MarriageLicenseModule
    ''' <summary>
    ''' Edits one lookup value: its text and, where the lookup has one, its second value (export
    ''' value or abbreviation). An id of 0 adds a new value.
    ''' </summary>
    Public Class LookupValueControl

        Private _lookup As LookupTable
        Private _connectionString As String = String.Empty
        Private _id As Integer

        Public Sub LoadValue(ByVal lookup As LookupTable, ByVal connectionString As String, ByVal id As Integer)
            _lookup = lookup
            _connectionString = connectionString
            _id = id
            lblValue.Text = lookup.Caption & ":"
            lblExtra.Text = lookup.ExtraCaption & ":"
            lblExtra.Visible = lookup.HasExtra
            txtExtra.Visible = lookup.HasExtra
            txtValue.Text = String.Empty
            txtExtra.Text = String.Empty
            If id > 0 Then
                Using session As New DataSession(connectionString)
                    For Each row As DataRow In session.GetLookupRows(lookup, True).Rows
                        If DbValue.Int(row, "ID") = id Then
                            txtValue.Text = DbValue.Str(row, "Name")
                            txtExtra.Text = If(row.IsNull("Extra"), String.Empty, CStr(row("Extra")))
                        End If
                    Next
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Stores the value and returns its id; an empty text stores nothing and returns 0.
        ''' </summary>
        Public Function Save() As Integer
            If _lookup Is Nothing OrElse txtValue.Text.Trim = String.Empty Then Return 0
            Using session As New DataSession(_connectionString)
                _id = session.SaveLookup(_lookup, _id, txtValue.Text.Trim, txtExtra.Text.Trim)
            End Using
            Return _id
        End Function

    End Class
End Namespace
