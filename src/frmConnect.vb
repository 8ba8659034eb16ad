Namespace BrateNo
''' <summary>
''' Connect screen of Sub Main, shown when the database cannot be reached or Shift is held at
''' start. Connect stores the server and database as the default connection of the settings file,
''' which DBConnect reads, and closes with DialogResult Retry; Quit closes with Cancel.
''' </summary>
Public Class frmConnect

    Private Sub frmConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dc As New DatabaseConnections
        Dim dci As DatabaseConnectionInfo = dc.GetDefaultConnection()

        If dci IsNot Nothing Then
            txtServer.Text = dci.Server
            txtDatabase.Text = dci.Database
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim frm As New frmBrowseForDBServer
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtServer.Text = frm.SelectedServer
            txtDatabase.Text = frm.SelectedDatabase
        End If
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        If txtServer.Text.Trim = "" Then
            MessageBox.Show("Please enter the database server.", "Connect", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtServer.Focus()
            Exit Sub
        End If

        SaveConnection(txtServer.Text.Trim, txtDatabase.Text.Trim)

        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Makes the entry for this server and database the only default one, adding it when the file
    ''' has none. A new entry is named the way DBConnect names one: "brateno_county" gives "County".
    ''' </summary>
    Private Sub SaveConnection(ByVal server As String, ByVal database As String)
        Dim dc As New DatabaseConnections
        Dim found As DatabaseConnectionInfo = Nothing

        For Each ci As DatabaseConnectionInfo In dc.Connections
            If String.Equals(ci.Server, server, StringComparison.OrdinalIgnoreCase) And String.Equals(ci.Database, database, StringComparison.OrdinalIgnoreCase) Then
                If found Is Nothing Then found = ci
            End If
            ci.IsDefault = False
        Next

        If found Is Nothing Then
            found = New DatabaseConnectionInfo
            found.Name = StrConv(database.Replace("brateno_", ""), vbProperCase)
            If found.Name = "" Then found.Name = server
            found.Server = server
            found.Database = database
            dc.Connections.Add(found)
        End If
        found.IsDefault = True

        dc.Save()
    End Sub
End Class
End Namespace
