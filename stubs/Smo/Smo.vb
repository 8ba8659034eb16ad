' Stands in for: SQL Server Management Objects (Microsoft.SqlServer.Management.Smo and .Common), the members
' frmDatabaseInfo and frmBrowseForDBServer call. They answer from the SQL Server stand-in of stubs/sqlserver (the
' local MariaDB, through MySqlConnector): the server's version and machine, its databases with their sizes, its
' processes and status counters. MariaDB has neither backups of its own nor an offline state for one database:
' LastBackupDate reads "never", and SetOffline / SetOnline are recorded for Status while the database stays reachable.
Imports System.Collections.Generic
Imports System.IO
Imports MySqlConnector

Namespace Microsoft.SqlServer.Management.Common

    ''' <summary>Reaches the stand-in server by the names SQL Server would answer to on this machine.</summary>
    Friend Module LocalServer
        ''' <summary>The MySqlConnector string for a server name, or Nothing when the name is not this machine.</summary>
        Public Function ConnectionString(serverName As String, timeout As Integer) As String
            Dim host = If(serverName, "").Trim
            If host.Contains("\") Then host = host.Substring(0, host.IndexOf("\"c))
            If host.Contains(",") Then host = host.Substring(0, host.IndexOf(","c))
            Dim local = host = "" OrElse host = "." OrElse host = "127.0.0.1" OrElse
                host.Equals("(local)", StringComparison.OrdinalIgnoreCase) OrElse
                host.Equals("localhost", StringComparison.OrdinalIgnoreCase) OrElse
                host.Equals(Environment.MachineName, StringComparison.OrdinalIgnoreCase) OrElse
                host.Equals(Net.Dns.GetHostName(), StringComparison.OrdinalIgnoreCase)
            If Not local Then Return Nothing
            Dim port As Integer
            If Not Integer.TryParse(Environment.GetEnvironmentVariable("BRATENO_SQL_PORT"), port) Then port = 1433
            Dim b As New MySqlConnectionStringBuilder
            b.Server = "127.0.0.1"
            b.Port = CUInt(port)
            b.UserID = "root"
            b.SslMode = MySqlSslMode.None
            b.ConnectionTimeout = CUInt(Math.Max(timeout, 1))
            Return b.ConnectionString
        End Function

        Public Function Open(serverName As String, Optional timeout As Integer = 15) As MySqlConnection
            Dim cs = ConnectionString(serverName, timeout)
            If cs Is Nothing Then Throw New InvalidOperationException("Failed to connect to server " & serverName & ".")
            Dim con As New MySqlConnection(cs)
            con.Open()
            Return con
        End Function

        Public Function Table(serverName As String, sql As String, ParamArray values As Object()) As DataTable
            Using con = Open(serverName)
                Using cmd As New MySqlCommand(sql, con)
                    For Each v In values
                        cmd.Parameters.Add(New MySqlParameter With {.Value = v})
                    Next
                    Dim t As New DataTable
                    Using r = cmd.ExecuteReader()
                        t.Load(r)
                    End Using
                    Return t
                End Using
            End Using
        End Function
    End Module

    Public Class ServerConnection
        Public Property ServerInstance As String
        Public Property ConnectTimeout As Integer = 15

        Public Sub Connect()
            Using con = LocalServer.Open(ServerInstance, ConnectTimeout)
            End Using
        End Sub

        ''' <summary>Nothing stays open: each read opens and closes its own connection.</summary>
        Public Sub Disconnect()
        End Sub
    End Class

End Namespace

Namespace Microsoft.SqlServer.Management.Smo

    Public Enum ShrinkMethod
        [Default] = 0
        NoTruncate = 1
        TruncateOnly = 2
        EmptyFile = 3
    End Enum

    <Flags>
    Public Enum DatabaseStatus
        Normal = 1
        Restoring = 2
        RecoveryPending = 4
        Recovering = 8
        Suspect = 16
        Offline = 32
        Standby = 64
        Shutdown = 128
        EmergencyMode = 256
        AutoClosed = 512
        Inaccessible = 992
    End Enum

    Public Class SmoApplication
        ''' <summary>The servers that answer: the stand-in on this machine, when it runs.</summary>
        Public Shared Function EnumAvailableSqlServers() As DataTable
            Dim t As New DataTable
            t.Columns.Add("Name", GetType(String))
            t.Columns.Add("Server", GetType(String))
            t.Columns.Add("Instance", GetType(String))
            t.Columns.Add("IsClustered", GetType(Boolean))
            t.Columns.Add("Version", GetType(String))
            t.Columns.Add("IsLocal", GetType(Boolean))
            Try
                Dim version = Common.LocalServer.Table(Environment.MachineName, "SELECT VERSION()").Rows(0)(0).ToString
                t.Rows.Add(Environment.MachineName, Environment.MachineName, "", False, version, True)
            Catch ex As MySqlException
            End Try
            Return t
        End Function
    End Class

    Public Class Server
        Private mInformation As Information
        Private mDatabases As DatabaseCollection
        Friend Shared ReadOnly OfflineDatabases As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property ConnectionContext As New Common.ServerConnection

        Public ReadOnly Property Information As Information
            Get
                If mInformation Is Nothing Then mInformation = New Information(Me)
                Return mInformation
            End Get
        End Property

        Public ReadOnly Property Databases As DatabaseCollection
            Get
                If mDatabases Is Nothing Then mDatabases = New DatabaseCollection(Me)
                Return mDatabases
            End Get
        End Property

        ''' <summary>Drops what was read, so that the next reads ask the server again.</summary>
        Public Sub Refresh()
            mInformation = Nothing
            mDatabases = Nothing
        End Sub

        ''' <summary>The server's connections, in the columns SMO gives them.</summary>
        Public Function EnumProcesses() As DataTable
            Dim t As New DataTable
            For Each c In {"Urn", "Name", "Login", "Host", "Status", "Command", "Database", "Program"}
                t.Columns.Add(c, GetType(String))
            Next
            For Each c In {"Spid", "Cpu", "MemUsage", "BlockingSpid", "ExecutionContextID"}
                t.Columns.Add(c, GetType(Integer))
            Next
            t.Columns.Add("IsSystem", GetType(Boolean))
            Dim list = Common.LocalServer.Table(Name, "SELECT ID, USER, HOST, DB, COMMAND, TIME, STATE, MEMORY_USED FROM information_schema.PROCESSLIST ORDER BY ID")
            For Each p As DataRow In list.Rows
                Dim r = t.NewRow
                Dim spid = CInt(p("ID"))
                r("Urn") = "Server[@Name='" & Name & "']/Process[@Spid='" & spid & "']"
                r("Name") = spid.ToString
                r("Spid") = spid
                r("Login") = p("USER").ToString
                r("Host") = p("HOST").ToString
                r("Status") = p("STATE").ToString
                r("Command") = p("COMMAND").ToString
                r("Database") = p("DB").ToString
                r("Program") = ""
                r("Cpu") = CInt(p("TIME"))
                r("MemUsage") = CInt(CLng(p("MEMORY_USED")) \ 8192)
                r("BlockingSpid") = 0
                r("ExecutionContextID") = 0
                r("IsSystem") = p("USER").ToString = "system user" OrElse p("COMMAND").ToString = "Daemon"
                t.Rows.Add(r)
            Next
            Return t
        End Function

        ''' <summary>The server's status counters.</summary>
        Public Function EnumPerformanceCounters() As DataTable
            Dim t As New DataTable
            t.Columns.Add("ObjectName", GetType(String))
            t.Columns.Add("CounterName", GetType(String))
            t.Columns.Add("InstanceName", GetType(String))
            For Each s As DataRow In Common.LocalServer.Table(Name, "SHOW GLOBAL STATUS").Rows
                t.Rows.Add("MariaDB", s(0).ToString, "")
            Next
            Return t
        End Function
    End Class

    Public Class Information
        Public ReadOnly Property Product As String
        Public ReadOnly Property Edition As String
        Public ReadOnly Property VersionString As String
        Public ReadOnly Property Platform As String
        Public ReadOnly Property OSVersion As String
        ''' <summary>The machine's memory in MB.</summary>
        Public ReadOnly Property PhysicalMemory As Integer

        Friend Sub New(server As Server)
            Dim r = Common.LocalServer.Table(server.Name, "SELECT VERSION(), @@version_comment, @@version_compile_os, @@version_compile_machine").Rows(0)
            VersionString = r(0).ToString
            Product = "MariaDB"
            Edition = r(1).ToString
            Platform = r(2).ToString & " " & r(3).ToString
            OSVersion = Environment.OSVersion.VersionString
            If File.Exists("/proc/meminfo") Then
                For Each line In File.ReadAllLines("/proc/meminfo")
                    If line.StartsWith("MemTotal:") Then PhysicalMemory = CInt(Val(line.Substring(9)) / 1024)
                Next
            End If
        End Sub
    End Class

    Public Class DatabaseCollection
        Implements IEnumerable

        Private ReadOnly mList As New List(Of Database)

        Friend Sub New(server As Server)
            For Each r As DataRow In Common.LocalServer.Table(server.Name, "SELECT SCHEMA_NAME FROM information_schema.SCHEMATA ORDER BY SCHEMA_NAME").Rows
                mList.Add(New Database(server, r(0).ToString))
            Next
        End Sub

        ''' <summary>The database of that name, or Nothing.</summary>
        Default Public ReadOnly Property Item(name As String) As Database
            Get
                Return mList.Find(Function(d) String.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class Database
        Private ReadOnly mServer As Server

        Friend Sub New(server As Server, name As String)
            mServer = server
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>No backup has been taken: the stand-in has none.</summary>
        Public ReadOnly Property LastBackupDate As Date
            Get
                Return Date.MinValue
            End Get
        End Property

        ''' <summary>The space its tables take, data, indexes and free space, in MB.</summary>
        Public ReadOnly Property Size As Double
            Get
                Return Sum("DATA_LENGTH + INDEX_LENGTH + DATA_FREE") / 1048576
            End Get
        End Property

        ''' <summary>The free space inside its tables, in KB.</summary>
        Public ReadOnly Property SpaceAvailable As Double
            Get
                Return Sum("DATA_FREE") / 1024
            End Get
        End Property

        Public ReadOnly Property Status As DatabaseStatus
            Get
                Return If(Server.OfflineDatabases.Contains(Name), DatabaseStatus.Offline, DatabaseStatus.Normal)
            End Get
        End Property

        ''' <summary>Nothing is kept to drop: its properties ask the server each time.</summary>
        Public Sub Refresh()
        End Sub

        Public Sub SetOffline()
            Server.OfflineDatabases.Add(Name)
        End Sub

        Public Sub SetOnline()
            Server.OfflineDatabases.Remove(Name)
        End Sub

        ''' <summary>Rebuilds every table of the database, which gives their free space back.</summary>
        Public Sub Shrink(percentFreeSpace As Integer, shrinkMethod As ShrinkMethod)
            Dim tables = Common.LocalServer.Table(mServer.Name, "SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = ? AND TABLE_TYPE = 'BASE TABLE'", Name)
            Using con = Common.LocalServer.Open(mServer.Name)
                For Each r As DataRow In tables.Rows
                    Using cmd As New MySqlCommand("OPTIMIZE TABLE `" & Name.Replace("`", "``") & "`.`" & r(0).ToString.Replace("`", "``") & "`", con)
                        cmd.CommandTimeout = 0
                        Using reader = cmd.ExecuteReader()
                        End Using
                    End Using
                Next
            End Using
        End Sub

        Private Function Sum(expression As String) As Double
            Dim v = Common.LocalServer.Table(mServer.Name, "SELECT SUM(" & expression & ") FROM information_schema.TABLES WHERE TABLE_SCHEMA = ?", Name).Rows(0)(0)
            Return If(IsDBNull(v), 0, CDbl(v))
        End Function
    End Class

End Namespace
