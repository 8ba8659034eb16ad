Namespace BrateNo
''' <summary>
''' Holds the identity, default department and cash-drawer settings of the logged-in user. LoginUser
''' fills these fields after LoginValid accepts a login, and the property setters can also change
''' them.
''' </summary>
Public Class cUser
    Private mUserName As String
    Private mUserID As Long
    Private mFullName As String
    Private mCurrentDept As String
    Private mCurrentDeptID As Long
    Private mCashDrawerID As Integer
    Private mRequireReceiptLogin As Boolean

    Public Property UserName() As String
        Get
            Return mUserName
        End Get
        Set(ByVal value As String)
            mUserName = value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return mFullName
        End Get
        Set(ByVal value As String)
            mFullName = value
        End Set
    End Property

    Public Property UserID() As Long
        Get
            Return mUserID
        End Get
        Set(ByVal value As Long)
            mUserID = value
        End Set
    End Property

    Public Property CurrentDept() As String
        Get
            Return mCurrentDept
        End Get
        Set(ByVal value As String)
            mCurrentDept = value
        End Set
    End Property

    Public Property CurrentDeptID() As Long
        Get
            Return mCurrentDeptID
        End Get
        Set(ByVal value As Long)
            mCurrentDeptID = value
        End Set
    End Property

    Public Property CashDrawerID() As Integer
        Get
            Return mCashDrawerID
        End Get
        Set(ByVal value As Integer)
            mCashDrawerID = value
        End Set
    End Property

    Public Property RequireReceiptLogin() As Boolean
        Get
            Return mRequireReceiptLogin
        End Get
        Set(ByVal value As Boolean)
            mRequireReceiptLogin = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True if any role assigned to mUserID links to the given key. A Nothing key is sent
    ''' as "". The query runs on the shared conMain connection, and the reader is closed after one
    ''' Read.
    ''' </summary>
    Public Function HasRights(ByVal Key As String) As Boolean
        Dim UserRightsCmd As New OleDb.OleDbCommand
        UserRightsCmd.Connection = conMain
        ' OleDb binds "?" placeholders by position, so the "@KeyID" name has no effect and only
        ' the parameter order matters.
        UserRightsCmd.CommandText = "SELECT * FROM UserRoles INNER JOIN RoleKeys ON UserRoles.RoleID = RoleKeys.RoleID WHERE UserRoles.UserID=" & mUserID & " AND RoleKeys.KeyID=?"
        UserRightsCmd.Parameters.AddWithValue("@KeyID", If(Key, ""))
        Dim dr As OleDb.OleDbDataReader
        dr = UserRightsCmd.ExecuteReader()
        If dr.Read Then
            HasRights = True
        Else
            HasRights = False
        End If
        dr.Close()
    End Function

    ''' <summary>
    ''' Does anything only when the "use_auto_login" option is "yes". When not called from the login
    ''' form, it returns False if more than one connection is configured, database updates are
    ''' required, app updates are pending, or the "DP" licence is missing. Otherwise it logs in with
    ''' AutoLogin set to True.
    ''' </summary>
    Function TryAutoLogin(Optional fromLoginForm As Boolean = False) As Boolean
        Dim success As Boolean = False

        Dim cons As New DatabaseConnections

        If GetOption("use_auto_login") = "yes" Then
            If Not fromLoginForm Then
                If cons.Connections.Count > 1 Then
                    Return False
                End If

                Dim versions As New DatabaseVersion
                If versions.RequiredUpdateCount > 0 Then
                    Return False
                End If

                Dim updateManager As New AppUpdates.UpdateManager
                If updateManager.UpdatesPending Then
                    Return False
                End If

                If Not IsLicensedFor("DP") Then
                    Return False
                End If
            End If

            ' This is the bare Windows account name. It must exactly match an active
            ' Users.UserName for the login to succeed.
            Dim WinUsername = Environment.UserName

            success = LoginValid(WinUsername, "", True)
        End If

        Return success
    End Function

    ''' <summary>
    ''' SyncLock Me serialises logins on this instance. The method takes the first active user with
    ''' the given name and returns False if there is none.
    ''' </summary>
    Friend Function LoginValid(Username As String, Password As String, AutoLogin As Boolean) As Boolean
        SyncLock Me
            Dim sData As New ServerDataDC

            Dim PasswordMD5 = GetMD5Hash(Password)

            LoginValid = False

            Dim User = (From u In sData.Users
                       Where u.UserName = Username AndAlso u.Active = True
                       Select u).FirstOrDefault()

            If User Is Nothing Then Return False

            ' VB's And binds tighter than Or, so this reads AutoLogin Or hash-match Or (Password =
            ' "" And stored = ""). For example, with Password "" and a stored hash "abc", only
            ' AutoLogin lets the user in.
            If AutoLogin Or PasswordMD5 = User.Password Or Password = "" And User.Password = "" Then
                LoginUser(User)
                LoggedIn = True
                LoginValid = True
            End If
        End SyncLock
    End Function

    ''' <summary>
    ''' Copies the user's fields into this instance. CBool and CInt convert the database values to
    ''' the field types.
    ''' </summary>
    Private Sub LoginUser(u As User)
        Dim sData As New ServerDataDC

        mUserName = u.UserName
        mUserID = u.UserID
        mFullName = u.FullName
        mRequireReceiptLogin = CBool(u.RequireReceiptLogin)
        mCashDrawerID = CInt(u.CashDrawerID)

        ' If several default departments exist, FirstOrDefault picks one. If there is none,
        ' mCurrentDeptID and mCurrentDept keep whatever values they held before.
        Dim UserDept = (From ud In sData.UserDepts Where ud.UserID = u.UserID And ud.Default = True).FirstOrDefault()

        If UserDept IsNot Nothing Then
            mCurrentDeptID = UserDept.Department.DeptID
            mCurrentDept = UserDept.Department.DeptName
        End If
    End Sub

End Class
End Namespace
