Imports System.Windows.Forms
Imports BrateNo

Namespace Forms
    ''' <summary>
    ''' The connect screen of Sub Main: the server and database it saves are the ones DBConnect then
    ''' connects to.
    ''' </summary>
    <Collection("Database")>
    Public Class ConnectFormTests
        Inherits SettingsFileAside

        <Fact>
        Public Sub ConnectSavesTheDefaultConnectionThatDBConnectOpens()
            Using db = TestDatabase.Create("Forms_connect")
                ' An older default points elsewhere; Connect must take its place.
                Dim old As New DatabaseConnections
                old.Connections.Add(New DatabaseConnectionInfo With {.Name = "Old", .Server = "nosuchserver", .Database = "brateno_old", .IsDefault = True})
                old.Save()
                modMain.conMain.Close()

                Dim f As New frmConnect
                f.Show()
                Application.DoEvents()
                Assert.Equal("nosuchserver", f.txtServer.Text)
                f.txtServer.Text = TestDatabase.Server
                f.txtDatabase.Text = db.Name
                f.btnConnect.PerformClick()
                Application.DoEvents()

                Assert.Equal(DialogResult.Retry, f.DialogResult)
                Dim saved As New DatabaseConnections
                Assert.Equal(2, saved.Connections.Count)
                Assert.Equal(db.Name, saved.GetDefaultConnection().Database)
                Assert.False(saved.Connections(0).IsDefault)

                Assert.True(modMain.DBConnect())
                Assert.Equal(db.Name, modMain.conMain.Database)
            End Using
        End Sub

    End Class
End Namespace
