Imports System.IO
Imports BrateNo

Namespace LogicTests
    ''' <summary>
    ''' The local settings file BrateNoSettings.dpx: the saved server and database list of the
    ''' connect and login screens (DatabaseConnections), and the older options in it that MyOptions
    ''' reads and DBConnect moves into that list. The start connects the program's one connection, so
    ''' these run with the database tests, alone.
    ''' </summary>
    <Collection("Database")>
    Public Class OptionsTests
        Implements IDisposable

        ' The path the program itself uses for the file.
        Private ReadOnly _settingsFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrateNoSettings.dpx"
        Private ReadOnly _kept As String = Nothing

        Public Sub New()
            ' A settings file of the user running the tests is kept aside and put back afterwards.
            If File.Exists(_settingsFile) Then
                _kept = File.ReadAllText(_settingsFile)
                File.Delete(_settingsFile)
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If File.Exists(_settingsFile) Then File.Delete(_settingsFile)
            If _kept IsNot Nothing Then File.WriteAllText(_settingsFile, _kept)
        End Sub

        <Fact>
        Public Sub SavedConnectionListComesBackWithItsDefault()
            Dim saved As New DatabaseConnections
            saved.Connections.Add(New DatabaseConnectionInfo With {.Name = "Test", .Server = "srv1", .Database = "brateno_test"})
            saved.Connections.Add(New DatabaseConnectionInfo With {.Name = "County", .Server = "srv2", .Database = "brateno_county", .IsDefault = True})
            saved.Save()

            Dim loaded As New DatabaseConnections
            Dim dci As DatabaseConnectionInfo = loaded.GetDefaultConnection()

            Assert.Equal(2, loaded.Connections.Count)
            Assert.Equal("County", dci.Name)
            Assert.Equal("srv2", dci.Server)
            Assert.Equal("brateno_county", dci.Database)
            Assert.False(loaded.Connections(0).IsDefault)
        End Sub

        <Fact>
        Public Sub OlderOptionsAreReadAndMovedIntoTheConnectionList()
            File.WriteAllText(_settingsFile,
                "<Options><Option Key=""DataStore"" Value=""nosuchserver"" /><Option Key=""Database"" Value=""brateno_county"" /></Options>")

            Dim options As New MyOptions
            options.Load()
            Assert.Equal("nosuchserver", options.GetOption("DataStore"))
            Assert.Equal("brateno_county", options.GetOption("database"))
            Assert.Equal("", options.GetOption("NoSuchKey"))

            ' The start reads them when the file has no default connection, and saves them as one.
            ' As Sub Main: one connection (the stand-in's type, which only App can name) before DBConnect.
            If modMain.conMain Is Nothing Then modMain.conMain = Activator.CreateInstance(GetType(modMain).GetField("conMain").FieldType)
            modMain.DBConnect()

            Dim dci As DatabaseConnectionInfo = New DatabaseConnections().GetDefaultConnection()
            Assert.NotNull(dci)
            Assert.Equal("County", dci.Name)
            Assert.Equal("nosuchserver", dci.Server)
            Assert.Equal("brateno_county", dci.Database)
        End Sub

    End Class
End Namespace
