Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports BrateNo

''' <summary>
''' The shared fixture for tests that need the database (written by the data part).
'''
''' <code>
''' &lt;Collection("Database")&gt;                         ' every class that uses it: one database test at a time
''' Public Class MyTests
'''     &lt;Fact&gt;
'''     Public Sub Something()
'''         Using db = TestDatabase.Create("MyTests_Something")   ' a fresh database at version 217
'''             db.LogIn()                                 ' admin, empty password, as the program logs in
'''             ' … run the program's class or form as it runs after login …
'''             Assert.Equal("1", db.Scalar("SELECT COUNT(*) FROM Users WHERE UserName = ?", "admin").ToString)
'''         End Using
'''     End Sub
''' End Class
''' </code>
'''
''' TestDatabase.Create(name)
'''     Starts the SQL Server stand-in (stubs/sqlserver/start.sh) when it is not running, makes the database
'''     "test_" &amp; name anew from src/Database (version 0), points the program at it the way the program does
'''     (modMain.SetDatabase: conMain, DBConStr, My.Settings.PrimaryConnectionString for SqlClient and LINQ),
'''     and brings it to the current version (217) through the program's own updater (DatabaseVersion's
'''     updates run by frmDBUpdate.DoUpdate). Names are letters, digits and "_" (at most 50).
''' .Name                  the database name the program was given.
''' .Version               Options db_ver, as DatabaseVersion reads it.
''' .LogIn([user], [password])
'''     Logs a user in through cUser (modMain.CurrentUser), as the login screen does once the licence is
'''     found; the licence check itself stays in force. "admin" (empty password) comes with src/Database, in
'''     department 1 "Recorder", with a role holding the keys of version 0 that the updates leave (at 217:
'''     cust_access, doc_edit, doc_mod_inst, poa_add, poa_void, rec_add, rec_edit, rec_void, x_userman).
'''     Returns what cUser returns.
''' .AddUser(user, password, ParamArray keys)
'''     Adds an active user in department 1 through the program's LINQ entities (User, UserDept; the password
'''     stored as the program hashes it, GetMD5Hash) with a role of its own holding the given security keys
'''     (what cUser.HasRights asks for). Returns the UserID.
''' .Execute(sql, ParamArray values) / .Scalar(sql, ParamArray values)
'''     Runs SQL on conMain with the values bound in order to its ? markers (for a test's own set-up and
'''     checks).
''' .Dispose
'''     Closes conMain and logs out; the database stays for a look afterwards (made anew by the next Create).
''' The program keeps one connection, one user and one settings store for the whole process, so classes that use
''' the fixture belong to the collection "Database", which runs alone.
''' </summary>
Public NotInheritable Class TestDatabase
    Implements IDisposable

    Public Const Server As String = "localhost"

    Public ReadOnly Property Name As String

    ' A dialog that a test leaves open would wait for a user for ever: the watchdog, a timer of the test's own
    ' thread (it ticks inside the dialog's loop), closes a modal form that stays open 30 seconds, and Dispose then
    ' fails the test with its caption.
    Private WithEvents Watchdog As New Windows.Forms.Timer With {.Interval = 1000}
    Private ReadOnly DialogsSeen As New Dictionary(Of Windows.Forms.Form, Date)
    Private ReadOnly DialogsLeftOpen As New List(Of String)

    Private Sub New(name As String)
        Me.Name = name
    End Sub

    Private Sub Watchdog_Tick(sender As Object, e As EventArgs) Handles Watchdog.Tick
        For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(x) x.Modal).ToList
            If Not DialogsSeen.ContainsKey(f) Then DialogsSeen(f) = Now
            If Now - DialogsSeen(f) > TimeSpan.FromSeconds(30) Then
                DialogsLeftOpen.Add(f.Text)
                f.Close()
            End If
        Next
    End Sub

    Public Shared Function Create(testName As String) As TestDatabase
        If Not Text.RegularExpressions.Regex.IsMatch(testName, "^\w{1,50}$") Then Throw New ArgumentException("Use letters, digits and _ (at most 50): " & testName)
        Dim db As New TestDatabase("test_" & testName.ToLowerInvariant)
        RunStartScript(db.Name)

        ' As Sub Main and the connect screen do: one connection and one user for the session.
        If modMain.conMain Is Nothing Then modMain.conMain = Activator.CreateInstance(GetType(modMain).GetField("conMain").FieldType)
        modMain.CurrentUser = New cUser
        modMain.LoggedIn = False
        If Not modMain.SetDatabase(Server, db.Name) Then Throw New InvalidOperationException("SetDatabase could not open " & db.Name)

        db.Watchdog.Start()
        db.Update()
        Return db
    End Function

    ' stubs/sqlserver/start.sh --fresh NAME.
    Private Shared Sub RunStartScript(name As String)
        RunStub(Path.Combine("sqlserver", "start.sh"), "--fresh " & name)
    End Sub

    ''' <summary>Runs a script of stubs/ (found above the test assembly) with bash; returns what it printed.</summary>
    Friend Shared Function RunStub(script As String, arguments As String) As String
        Dim dir = New DirectoryInfo(Path.GetDirectoryName(GetType(TestDatabase).Assembly.Location))
        While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir.FullName, "stubs", script))
            dir = dir.Parent
        End While
        If dir Is Nothing Then Throw New FileNotFoundException("stubs/" & script & " not found above the tests")
        Return Run("bash", """" & Path.Combine(dir.FullName, "stubs", script) & """ " & arguments)
    End Function

    ''' <summary>Runs a command of this machine; returns what it printed, or throws with its errors when it fails.</summary>
    Friend Shared Function Run(command As String, arguments As String) As String
        Dim info As New ProcessStartInfo(command, arguments)
        info.UseShellExecute = False
        info.RedirectStandardError = True
        info.RedirectStandardOutput = True
        Using p = Process.Start(info)
            Dim errors = p.StandardError.ReadToEndAsync()
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(command & " " & arguments & " failed: " & output & errors.Result)
            Return output
        End Using
    End Function

    ' What DatabaseVersion.CheckDBVersion and the OK button of frmDBUpdate do, without the dialog.
    Private Sub Update()
        Dim current As Integer = CInt(Val(modMain.GetOption("db_ver")))
        Dim versions As New DatabaseVersion
        Dim updates = CType(GetType(DatabaseVersion).GetMethod("GetRequiredUpdates", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(versions, New Object() {current}), Collection)
        Using f As New frmDBUpdate
            GetType(frmDBUpdate).GetField("colCommands", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(f, updates)
            f.LoadTaskItems()
            If Not f.DoUpdate() Then
                Dim failed = CType(f.Controls.Find("lvwCommands", True)(0), Windows.Forms.ListView).Items.Cast(Of Windows.Forms.ListViewItem).
                    Where(Function(i) i.ImageKey = "error").Select(Function(i) i.Text).FirstOrDefault
                Throw New InvalidOperationException("The database update failed at: " & failed)
            End If
        End Using
    End Sub

    Public ReadOnly Property Version As Integer
        Get
            Return CInt(Val(modMain.GetOption("db_ver")))
        End Get
    End Property

    Public Function LogIn(Optional user As String = "admin", Optional password As String = "") As Boolean
        Dim loginValid = GetType(cUser).GetMethod("LoginValid", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return CBool(loginValid.Invoke(modMain.CurrentUser, New Object() {user, password, False}))
    End Function

    Public Function AddUser(user As String, password As String, ParamArray keys As String()) As Integer
        Dim u As New User With {.UserName = user, .FullName = user, .Password = If(password = "", "", modMain.GetMD5Hash(password)),
                                .Active = True, .Internal = False, .RequireReceiptLogin = False, .WorkflowEnabled = False, .CashDrawerID = 0}
        Using dc As New ServerDataDC
            dc.Users.InsertOnSubmit(u)
            dc.SubmitChanges()
            dc.UserDepts.InsertOnSubmit(New UserDept With {.UserID = u.UserID, .DeptID = 1, .Default = True})
            dc.SubmitChanges()
        End Using
        Execute("INSERT INTO Roles (RoleName, Description) VALUES (?, ?)", user, "Test role")
        Dim role = CInt(Scalar("SELECT RoleID FROM Roles WHERE RoleName = ?", user))
        Execute("INSERT INTO UserRoles (UserID, RoleID) VALUES (?, ?)", u.UserID, role)
        For Each k In keys
            Execute("INSERT INTO RoleKeys (KeyID, RoleID) VALUES (?, ?)", k, role)
        Next
        Return u.UserID
    End Function

    Public Function Execute(sql As String, ParamArray values As Object()) As Integer
        Using cmd = Command(sql, values)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cmd = Command(sql, values)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function Command(sql As String, values As Object()) As Common.DbCommand
        Dim cmd = modMain.conMain.CreateCommand()
        cmd.CommandText = sql
        For Each v In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Watchdog.Dispose()
        modMain.LoggedIn = False
        modMain.CurrentUser = New cUser
        If modMain.conMain IsNot Nothing Then modMain.conMain.Close()
        ' Each test's database has a pool of its own: its idle connections go with the test, or a long run uses up
        ' the server's connections.
        MySqlConnector.MySqlConnection.ClearAllPools()
        If DialogsLeftOpen.Count > 0 Then Throw New InvalidOperationException("A dialog was left open: " & String.Join("; ", DialogsLeftOpen))
    End Sub
End Class

''' <summary>Test classes that use TestDatabase: they share the program's one connection and user, so they run alone.</summary>
<CollectionDefinition("Database", DisableParallelization:=True)>
Public Class DatabaseCollection
End Class
