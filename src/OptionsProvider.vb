Namespace BrateNo
''' <summary>
''' The application updates' access to the database-wide rows of the Options table, on the
''' program's connection (conMain).
''' </summary>
Public Class OptionsProvider

    ''' <summary>
    ''' The value stored under the key, "" when the key has no row.
    ''' </summary>
    Public Function GetValueFromOptions(ByVal key As String) As String
        Return modMain.GetOption(key)
    End Function

    ''' <summary>
    ''' Stores the value under the key, adding the row when the key has none.
    ''' </summary>
    Public Sub ChangeOptionsValue(ByVal value As String, ByVal key As String)
        modMain.SetOption(key, value)
    End Sub

    Public Sub DeleteOptionRow(ByVal key As String)
        Dim cmd As New OleDb.OleDbCommand

        cmd.Connection = conMain
        cmd.CommandText = "DELETE FROM Options WHERE OptionKey = ?"
        cmd.Parameters.AddWithValue("?", key)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

End Class
End Namespace
