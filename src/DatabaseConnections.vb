' Keeps a list of database connection entries (name, server, database, default flag) and stores it
' as XML, by default in the user's Personal folder. The constructors call Load only when the file
' exists, Load rebuilds the list from Connection elements, and Save writes every entry back under
' a Connections root.
Namespace BrateNo
Public Class DatabaseConnections
    Private _connections As New List(Of DatabaseConnectionInfo)

    Public ReadOnly Property Connections() As List(Of DatabaseConnectionInfo)
        Get
            ' Returns the live list, so entries callers add or remove here are what Save writes
            ' out.
            Return _connections
        End Get
    End Property
    Public Sub New()
        Dim filename As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrateNoSettings.dpx"
        If System.IO.File.Exists(filename) = True Then
            Load(filename)
        End If
    End Sub
    Public Sub New(ByVal filename As String)
        If System.IO.File.Exists(filename) = True Then
            Load(filename)
        End If
    End Sub
    Public Sub Load(ByVal filename As String)

        Dim xmlFile As New System.Xml.XmlDocument
        ' With no resolver, the parser does not fetch external resources such as DTDs while
        ' loading.
        xmlFile.XmlResolver = Nothing
        ' The list is reset before the existence check, so a missing file leaves it empty.
        _connections = New List(Of DatabaseConnectionInfo)

        If System.IO.File.Exists(filename) = True Then
            xmlFile.Load(filename)

            For Each xConn As System.Xml.XmlElement In xmlFile.GetElementsByTagName("Connection")
                Dim conn As New DatabaseConnectionInfo
                conn.Name = xConn.GetAttribute("Name")
                conn.Server = xConn.GetAttribute("Server")
                conn.Database = xConn.GetAttribute("Database")
                ' Only the exact text "True" sets the flag, and Save writes Boolean.ToString
                ' ("True"/"False"), so saved files read back unchanged.
                If xConn.GetAttribute("Default") = "True" Then
                    conn.IsDefault = True
                End If
                _connections.Add(conn)
            Next
        End If

    End Sub
    Public Sub Save()
        Dim filename As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\BrateNoSettings.dpx"
        Save(filename)
    End Sub
    Public Sub Save(ByVal filename As String)
        Dim xmlFile As New System.Xml.XmlDocument

        Dim xConns As System.Xml.XmlElement = xmlFile.CreateElement("Connections")
        xmlFile.AppendChild(xConns)

        For Each conn As DatabaseConnectionInfo In _connections
            Dim xConn As System.Xml.XmlElement = xmlFile.CreateElement("Connection")
            xConn.SetAttribute("Name", conn.Name)
            xConn.SetAttribute("Server", conn.Server)
            xConn.SetAttribute("Database", conn.Database)
            xConn.SetAttribute("Default", conn.IsDefault.ToString)
            xConns.AppendChild(xConn)
        Next
        xmlFile.Save(filename)
    End Sub
    ''' <summary>
    ''' If several entries are flagged, the first in list order wins; Nothing is returned when none
    ''' is.
    ''' </summary>
    Public Function GetDefaultConnection() As DatabaseConnectionInfo
        For Each conn As DatabaseConnectionInfo In _connections
            If conn.IsDefault = True Then
                Return conn
            End If
        Next
        Return Nothing
    End Function
End Class
End Namespace
