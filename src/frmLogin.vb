' Presents a sign-in dialog that lets the user pick a database connection and then authenticates
' against it. On load it either fills the database list or, when only the login is being changed,
' hides the picker. Pressing OK runs CheckLogin, which first checks the database version and
' applies pending application updates (unless only the login is changing) and then authenticates.
' The fields _connected and _failedLogin are set by selection and login attempts and read by
' ShowAlerts, which rebuilds the alert labels and resizes the form. Closing the form without a
' successful login ends the application.
Namespace BrateNo
Public Class frmLogin

#Region "Fields"

    ''' <summary>
    ''' Filled by LoadDatabases and searched by display name when the selection changes.
    ''' </summary>
    Private _databases As List(Of DatabaseConnectionInfo)
    ''' <summary>
    ''' Starts True so ShowAlerts treats the form as connected until a selection fails to connect.
    ''' </summary>
    Private _connected As Boolean = True
    ''' <summary>
    ''' Set after a rejected login and cleared when a selected database connects, so the
    ''' incorrect-login alert disappears after switching databases.
    ''' </summary>
    Private _failedLogin As Boolean = False
    Private _changingLogin As Boolean = False

#End Region

#Region "Properties"

    ''' <summary>
    ''' When True, Load hides the database picker and CheckLogin skips the database and application
    ''' update steps.
    ''' </summary>
    Public Property ChangingLogin() As Boolean
        Get
            Return _changingLogin
        End Get
        Set(ByVal value As Boolean)
            _changingLogin = value
        End Set
    End Property

#End Region

#Region "Methods"
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        hpMain.HelpNamespace = IO.Path.Combine(Application.StartupPath, "brateno.chm")

        If Me._changingLogin Then
            'CHANGING LOGIN
            lblDatabase.Visible = False
            cboDatabases.Visible = False
            ShowAlerts()
        Else
            LoadDatabases()
        End If

        ResizeDialog()
    End Sub

    Public Sub LoadDatabases()
        Dim SelectDatabases As New DatabaseConnections
        _databases = SelectDatabases.Connections
        cboDatabases.Sorted = True
        For Each Info As DatabaseConnectionInfo In _databases
            cboDatabases.Items.Add(Info.Name)
            If Info.IsDefault Then
                cboDatabases.Text = Info.Name
                ' ShowAlerts runs only for an entry marked as the default, so with no default the
                ' alerts stay as initially laid out.
                ShowAlerts()
            End If
        Next

        ' With a single connection it is selected automatically, which raises SelectedIndexChanged
        ' and connects, and the combo is locked.
        If cboDatabases.Items.Count = 1 Then
            If cboDatabases.SelectedIndex < 0 Then cboDatabases.SelectedIndex = 0
            cboDatabases.Enabled = False
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        CheckLogin()

    End Sub

    Public Sub CheckLogin()

        Dim bLoginOk As Boolean = False
        Dim retry As Boolean

        ' Inputs stay disabled while the version check, updates and authentication run, so OK
        ' cannot be pressed twice.
        SetEnabledState(False)

        If ChangingLogin = False Then

            ' A False result cancels the dialog, and the Closed handler then exits the application
            ' because no one is logged in.
            If UpdateDatabaseIfNeeded() = False Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If

            Dim AppUpdate As BrateNo.AppUpdates.UpdateManager = New AppUpdates.UpdateManager
            If AppUpdate.UpdatesPending() Then
                ' Retry repeats DoUpdates, Abort re-enables the form and returns without logging
                ' in, and Ignore continues to login despite the failed update.
                Do
                    retry = False
                    If AppUpdate.DoUpdates() = False Then
                        Select Case MessageBox.Show("A critical application update could not be performed.  Please contact ZENRATOR Support", "App update did not complete", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            Case Windows.Forms.DialogResult.Abort
                                retry = False
                                SetEnabledState(True)
                                Exit Sub
                            Case Windows.Forms.DialogResult.Retry
                                retry = True
                            Case Windows.Forms.DialogResult.Ignore

                                retry = False
                        End Select
                    End If
                Loop While retry = True
            End If
        End If

        ' An empty username tries automatic login; otherwise the typed credentials are checked.
        If txtUsername.Text = "" Then
            If CurrentUser.TryAutoLogin(True) Then bLoginOk = True

        Else
            If CurrentUser.LoginValid(txtUsername.Text, txtPassword.Text, False) Then bLoginOk = True
        End If

        If bLoginOk Then
            Application.DoEvents()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else

            ' On failure the inputs are re-enabled and the flag makes ShowAlerts display the
            ' incorrect-login label.
            SetEnabledState(True)
            txtUsername.Focus()
            _failedLogin = True
            ShowAlerts()
        End If

    End Sub

    Public Function UpdateDatabaseIfNeeded() As Boolean
        Dim oVersion As DatabaseVersion = New DatabaseVersion
        Return oVersion.CheckDBVersion(Me)
    End Function

    Public Sub SetEnabledState(ByVal bEnabled As Boolean)

        txtUsername.Enabled = bEnabled
        txtPassword.Enabled = bEnabled
        btnOK.Enabled = bEnabled
        btnCancel.Enabled = bEnabled
        ' The combo is re-enabled only when there is more than one choice, which keeps the
        ' single-database lock from LoadDatabases.
        If cboDatabases.Items.Count > 1 Then cboDatabases.Enabled = bEnabled

        Application.DoEvents()

    End Sub

    Private Sub frmLogin_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Cancel, a failed version check or closing the window all reach here without a login and
        ' end the application.
        If LoggedIn = False Then
            Application.Exit()
        End If
    End Sub

    Private Sub cboDatabases_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDatabases.SelectedIndexChanged
        ' Success or failure both refresh the alerts, and a failed connection disables the login
        ' inputs but leaves the picker usable.
        For Each Info As DatabaseConnectionInfo In _databases
            If Info.Name = cboDatabases.Text Then
                If SetDatabase(Info.Server, Info.Database) Then
                    _connected = True
                    _failedLogin = False
                    SetControlState(True)
                    ShowAlerts()
                Else
                    _connected = False
                    SetControlState(False)
                    ShowAlerts()
                End If
            End If
        Next
    End Sub

    Public Sub ShowAlerts()
        ' All alerts are hidden first and then re-derived from the current state, so repeated
        ' calls give the same result.
        lblNoConnection.Visible = False
        lblLicense.Visible = False
        lblDatabaseUpdates.Visible = False
        lblIncorrectLogin.Visible = False

        If Not _connected Then
            lblNoConnection.Visible = True
        End If

        If _connected Then

            Dim oVersion As DatabaseVersion = New DatabaseVersion
            If oVersion.RequiredUpdateCount() > 0 Then
                lblDatabaseUpdates.Visible = True
            End If

            If IsLicensedFor("DP") = True Then
                Dim nDaysLeft As Integer = LicenseDaysRemaining("DP")
                ' Warns inside the last two weeks: 14 days remaining shows the notice, 15 does
                ' not.
                If nDaysLeft < 15 Then
                    lblLicense.Text = "          Your license will expire in " & nDaysLeft & " days, please contact ZENRATOR."
                    lblLicense.Visible = True
                End If

            Else
                lblLicense.Text = "          No valid license was found for this database."
                lblLicense.Visible = True

                ' Without a license the login inputs are disabled, but Cancel and the database
                ' picker stay usable.
                SetControlState(False)
            End If

            If _failedLogin Then
                lblIncorrectLogin.Visible = True
            End If

        End If
        ResizeDialog()
    End Sub

    Public Sub ResizeDialog()
        ' The height grows with AlertListFlow, so a taller alert panel makes a taller dialog.
        Me.Height = 315 + AlertListFlow.Height

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Unlike SetEnabledState, this leaves Cancel and the database picker alone so another database
    ''' can still be chosen.
    ''' </summary>
    Public Sub SetControlState(ByVal enabled As Boolean)

        txtUsername.Enabled = enabled
        txtPassword.Enabled = enabled
        btnOK.Enabled = enabled
    End Sub

    Private Sub pbHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHeader.Click

    End Sub
    Public Sub DeleteDocTest()

    End Sub

    Public Sub ReceiptTest()
        ' Builds a receipt for the current user's department and cash drawer, adds one item with a
        ' single input and reports whether Save returned the Created status.
        Dim oReceipt As New Automation.Receipts.Receipt(CurrentUser.CurrentDeptID, CurrentUser.CashDrawerID)

        oReceipt.Customer.Name = "Some New Customer"

        Dim oItem As Automation.Receipts.ReceiptItem = oReceipt.NewItem(44, 2)
        oItem.SetInput("[grantee]", "John Sample")

        If oReceipt.Save() = Automation.Receipts.ReceiptStatus.ReceiptCreatedStatusEnum.Created Then
            MessageBox.Show("Worked!")
        Else
            MessageBox.Show("Failed :(")
        End If
    End Sub


#End Region

End Class
End Namespace
