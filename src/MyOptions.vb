Namespace BrateNo
''' <summary>
''' This user's local options, kept before any database is reached. They live in the settings file
''' BrateNoSettings.dpx in the Documents folder, the file whose Connection entries
''' DatabaseConnections reads, as Option entries with a Key and a Value attribute; older versions
''' kept the server (DataStore) and the database (Database) there. DBConnect moves those two into a
''' Connection entry when the file has no default connection.
''' </summary>
Public Class MyOptions

    Private _options As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Reads every Option entry of the settings file. A missing file leaves no options.
    ''' </summary>
    Public Sub Load()
        Dim filename As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrateNoSettings.dpx"
        Dim xmlFile As New System.Xml.XmlDocument
        xmlFile.XmlResolver = Nothing

        _options.Clear()
        If System.IO.File.Exists(filename) = True Then
            xmlFile.Load(filename)
            For Each xOption As System.Xml.XmlElement In xmlFile.GetElementsByTagName("Option")
                _options(xOption.GetAttribute("Key")) = xOption.GetAttribute("Value")
            Next
        End If
    End Sub

    ''' <summary>
    ''' The value stored under the key, or "" when there is none.
    ''' </summary>
    Public Function GetOption(ByVal key As String) As String
        Dim value As String = ""
        If _options.TryGetValue(key, value) Then Return value
        Return ""
    End Function

End Class
End Namespace
