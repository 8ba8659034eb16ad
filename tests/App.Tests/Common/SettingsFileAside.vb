Imports System.IO

''' <summary>
''' For test classes that write the local settings file BrateNoSettings.dpx: a settings file of the user running
''' the tests is kept aside and put back afterwards.
''' </summary>
Public MustInherit Class SettingsFileAside
    Implements IDisposable

    ' The path the program itself uses for the settings file.
    Protected ReadOnly _settingsFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrateNoSettings.dpx"
    Private ReadOnly _kept As String = Nothing

    Protected Sub New()
        If File.Exists(_settingsFile) Then
            _kept = File.ReadAllText(_settingsFile)
            File.Delete(_settingsFile)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(_settingsFile) Then File.Delete(_settingsFile)
        If _kept IsNot Nothing Then File.WriteAllText(_settingsFile, _kept)
    End Sub
End Class
