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
        Inherits SettingsFileAside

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
