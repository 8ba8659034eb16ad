' Shows a dialog that creates a new customer record or edits an existing one, plus the customer's
' group memberships. The code expects the caller to do one of two things before the form loads. It
' can call LoadCustomer to fill the controls and switch to edit mode, or it can set bAddCustomer
' and the public address fields to prefill a new customer. On OK, ValidateForm runs first, then
' SaveCustomer issues an UPDATE or an INSERT. After that, HandleGroupChanges applies the group
' additions and removals that the ItemCheck handler has queued. Edit mode, the customer ID, the
' last accepted account type and the customer code are shared between these steps.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmCustomerDetails

    ''' <summary>
    ''' Set once LoadStates has filled the state list.
    ''' </summary>
    Private bStatesLoaded As Boolean
    ''' <summary>
    ''' True after LoadCustomer. It makes Load skip refilling the lists, makes SaveCustomer run an
    ''' UPDATE, and turns on the zero-balance checks for the Cash type.
    ''' </summary>
    Private bEditMode As Boolean
    Private iCustomerID As Integer
    ''' <summary>
    ''' Last account type the change handler accepted, used to put the combo back when a switch to
    ''' Cash is refused.
    ''' </summary>
    Private sType As String
    ''' <summary>
    ''' Customer code edited only through btnExternalID's input box and written to the ExternalID
    ''' column.
    ''' </summary>
    Private sExternalID As String = String.Empty

    ''' <summary>
    ''' When set before the form loads for a new customer, Load copies sName through sZip into the
    ''' controls.
    ''' </summary>
    Public bAddCustomer As Boolean

    Private groupsLoaded As Boolean
    ''' <summary>
    ''' Group IDs to add or remove on save, filled by lvwGroups_ItemCheck and applied by
    ''' HandleGroupChanges.
    ''' </summary>
    Private _waitingGroupInserts As New List(Of Integer)
    Private _waitingGroupDeletes As New List(Of Integer)
    ''' <summary>
    ''' Group IDs the customer belonged to when loaded; stays empty for a new customer.
    ''' </summary>
    Private _customersGroups As List(Of Integer) = New List(Of Integer)

    Public sName As String
    Public sAdd1 As String
    Public sAdd2 As String
    Public sCity As String
    Public sState As String
    Public sZip As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmCustomerDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Captures the starting account type so the change handler has a value to revert to.
        sType = cboAccountTypes.Text

        If Not IsLicensedFor("ER") Then
            btnExternalID.Visible = False
        End If

        ' In edit mode LoadCustomer has already filled the lists and values, so reloading here
        ' would clear them.
        If Not bEditMode Then
            LoadStates()
            LoadAccountTypes()

            If bAddCustomer Then
                'we were told to add a customer, so populate the controls
                txtName.Text = sName
                txtAddress1.Text = sAdd1
                txtAddress2.Text = sAdd2
                txtCity.Text = sCity
                cboState.Text = sState
                txtZip.Text = sZip

                ' An ID of 0 skips the membership query, so every group starts unchecked; without
                ' bAddCustomer the group list is not filled here.
                populateGroups(0)
            End If

            ' New customers default to printing return labels.
            chkPrintReturn.Checked = True

        End If

    End Sub

    ''' <summary>
    ''' The rest of the form compares cboAccountTypes.Text with the display names Cash, Credit and
    ''' Debit, so these names must match those string checks.
    ''' </summary>
    Public Sub LoadAccountTypes()

        cboAccountTypes.Items.Clear()
        cboAccountTypes.Items.Add(New NameValuePair("Cash", AccountTypes.Cash))
        cboAccountTypes.Items.Add(New NameValuePair("Credit", AccountTypes.Credit))
        cboAccountTypes.Items.Add(New NameValuePair("Debit", AccountTypes.Debit))
        cboAccountTypes.DisplayMember = "Name"
        cboAccountTypes.ValueMember = "Value"

    End Sub

    Public Sub LoadStates()

        Dim dr As OleDbDataReader
        Dim cm As OleDbCommand
        Dim cn As OleDbConnection
        Dim sSQL As String

        cn = New OleDbConnection
        cm = New OleDbCommand

        cboState.Items.Clear()

        cn.ConnectionString = DBConStr
        cn.Open()

        sSQL = "SELECT * FROM States ORDER BY Abbreviation"

        With cm
            .Connection = cn
            .CommandText = sSQL
        End With

        dr = cm.ExecuteReader
        Do While dr.Read
            ' Appending "" turns a DBNull abbreviation into an empty string instead of failing.
            cboState.Items.Add(dr("Abbreviation") & "")
        Loop
        dr.Close()

        cm.Dispose()
        cn.Close()
        cn.Dispose()

        bStatesLoaded = True

    End Sub

    ''' <summary>
    ''' Fills the lists and groups before reading the row, so the State and account type values
    ''' assigned below land in populated combos; afterwards it records the ID, enters edit mode and
    ''' shows the balance.
    ''' </summary>
    Public Sub LoadCustomer(ByVal CustomerID As Integer)

        Dim dr As OleDbDataReader
        Dim cm As OleDbCommand
        Dim cn As OleDbConnection
        Dim sSQL As String

        Dim cBalance As Decimal

        cn = New OleDbConnection
        cm = New OleDbCommand

        Call LoadStates()
        Call LoadAccountTypes()

        populateGroups(CustomerID)

        cn.ConnectionString = DBConStr
        cn.Open()

        sSQL = "SELECT * FROM Customers WHERE CustomerID = " & CustomerID

        With cm
            .Connection = cn
            .CommandText = sSQL
        End With

        dr = cm.ExecuteReader
        If dr.Read Then

            txtName.Text = dr("Name") & ""
            txtAddress1.Text = dr("Address1") & ""
            txtAddress2.Text = dr("Address2") & ""
            txtCity.Text = dr("City") & ""
            cboState.Text = dr("State") & ""
            txtZip.Text = dr("Zip") & ""

            txtPhone.Text = dr("Phone") & ""
            txtFax.Text = dr("Fax") & ""
            txtEmail.Text = dr("Email") & ""
            ' Val reads the leading number, so "250abc" shows 250 and a null or non-numeric limit
            ' shows 0.
            txtLimit.Text = Val(dr("Limit") & "")

            sExternalID = dr("ExternalID") & ""

            If dr("Active") = SQL_TRUE Then
                chkActive.Checked = True
            Else
                chkActive.Checked = False
            End If

            ' Credit wins over Debit; a row with neither flag reading "True" is shown as Cash.
            If dr("Credit") & "" = "True" Then
                cboAccountTypes.Text = "Credit"
            ElseIf dr("Debit") & "" = "True" Then
                cboAccountTypes.Text = "Debit"
            Else
                cboAccountTypes.Text = "Cash"
            End If

            ' Only an explicit "False" unchecks the box, so a null value leaves return labels on.
            If dr("PrintReturnLabels") & "" = "False" Then
                chkPrintReturn.Checked = False
            Else
                chkPrintReturn.Checked = True
            End If

        End If

        dr.Close()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        bEditMode = True

        iCustomerID = CustomerID

        cBalance = GetCustomerBalance(iCustomerID, Now)

        txtBalance.Text = Format(cBalance, "Currency")

        ' A positive balance is drawn green and a negative one red; zero keeps the default color.
        If cBalance > 0 Then
            txtBalance.ForeColor = Color.FromArgb(255, 0, 192, 0)
        ElseIf cBalance < 0 Then
            txtBalance.ForeColor = Color.FromArgb(255, 192, 0, 0)
        End If

        txtBalance.Visible = True
        lblBalance.Visible = True

        ' A customer with any outstanding balance cannot have Active toggled.
        If cBalance <> 0 Then
            chkActive.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Gathers every problem into one frmWarnList dialog instead of stopping at the first, and
    ''' returns False if any were found.
    ''' </summary>
    Public Function ValidateForm() As Boolean

        Dim fWarnList As New frmWarnList
        Dim bWarn As Boolean

        If txtName.Text.Trim = "" Then
            fWarnList.AddWarning("You must enter a customer name.", True)
            bWarn = True
        End If

        ' The over-long code is cleared, so the user must enter it again through the code button.
        If sExternalID.Length > 20 Then
            fWarnList.AddWarning("Customer Code exceeds the maximum length of 20 characters.", True)
            bWarn = True
            sExternalID = ""
        End If

        If cboAccountTypes.Text = "" Then
            fWarnList.AddWarning("You must select an account type.", True)
            bWarn = True
        End If

        If bEditMode Then
            ' Rereads the balance at save time, so a Cash choice is refused even if the combo was
            ' set without the change handler's check.
            If GetCustomerBalance(iCustomerID, Now) <> 0 Then
                If cboAccountTypes.Text = "Cash" Then
                    fWarnList.AddWarning("Customer must have a $0.00 balance to be a cash account type.", True)
                    bWarn = True
                End If
            End If
        End If

        If bWarn Then
            fWarnList.ShowDialog(Me)
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Boolean columns are written as the tokens in sActive and the others without quotes, while
    ''' text and limit values are quoted; the finished statement passes through SQLCompat before it
    ''' runs.
    ''' </summary>
    Public Sub SaveCustomer()

        Dim cm As OleDbCommand
        Dim cn As OleDbConnection
        Dim sSQL As String

        Dim sLimit As String
        Dim sActive As String
        Dim sCredit As String
        Dim sDebit As String
        Dim sReturnLabel As String
        ' This local shadows the public sName field, so the prefill value is never written back
        ' here.
        Dim sName As String

        cn = New OleDbConnection
        cm = New OleDbCommand

        If chkActive.Checked Then
            sActive = "<TRUE />"
        Else
            sActive = "<FALSE />"
        End If

        ' Cash forces the limit to 0 whatever is typed; Credit and Debit take Val of the limit
        ' box, e.g. "500abc" becomes 500.
        If cboAccountTypes.Text = "Cash" Then
            sCredit = "<FALSE />"
            sDebit = "<FALSE />"
            sLimit = 0
        ElseIf cboAccountTypes.Text = "Credit" Then
            sCredit = "<TRUE />"
            sDebit = "<FALSE />"
            sLimit = Val(txtLimit.Text)
        ElseIf cboAccountTypes.Text = "Debit" Then
            sCredit = "<FALSE />"
            sDebit = "<TRUE />"
            sLimit = Val(txtLimit.Text)
        End If

        If chkPrintReturn.Checked Then
            sReturnLabel = "<TRUE />"
        Else
            sReturnLabel = "<FALSE />"
        End If

        sName = txtName.Text & ""

        cn.ConnectionString = DBConStr
        cn.Open()

        cm.Connection = cn

        If bEditMode Then

            sSQL = "UPDATE Customers SET [Name] = '" & SQLSafe(sName, False) & "', "
            sSQL = sSQL & "[Address1] = '" & SQLSafe(txtAddress1.Text, False) & "', "
            sSQL = sSQL & "[Address2] = '" & SQLSafe(txtAddress2.Text, False) & "', "
            sSQL = sSQL & "[City] = '" & SQLSafe(txtCity.Text, False) & "', "
            sSQL = sSQL & "[State] = '" & SQLSafe(cboState.Text, False) & "', "
            sSQL = sSQL & "[Zip] = '" & SQLSafe(txtZip.Text, False) & "', "
            sSQL = sSQL & "[Phone] = '" & SQLSafe(txtPhone.Text, False) & "', "
            sSQL = sSQL & "[Fax] = '" & SQLSafe(txtFax.Text, False) & "', "
            sSQL = sSQL & "[Email] = '" & SQLSafe(txtEmail.Text, False) & "', "
            sSQL = sSQL & "[Limit] = '" & SQLSafe(sLimit, False) & "', "
            sSQL = sSQL & "[Active] = " & SQLSafe(sActive, False) & ", "
            sSQL = sSQL & "[Credit] = " & SQLSafe(sCredit, False) & ", "
            sSQL = sSQL & "[Debit] = " & SQLSafe(sDebit, False) & ", "
            sSQL = sSQL & "[PrintReturnLabels] = " & SQLSafe(sReturnLabel, False) & ", "
            sSQL = sSQL & "[ExternalID] = '" & SQLSafe(sExternalID, False) & "'"
            sSQL = sSQL & " WHERE CustomerID = " & iCustomerID

            cm.CommandText = SQLCompat(sSQL)
            cm.ExecuteNonQuery()

        Else

            sSQL = "INSERT INTO Customers ([Name], [Address1], [Address2], [City], [State], [Zip], [Phone], [Fax], [Email], [Limit], [Active], [Credit], [Debit], [PrintReturnLabels], [ExternalID]) VALUES ("
            sSQL = sSQL & "'" & SQLSafe(sName, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtAddress1.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtAddress2.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtCity.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(cboState.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtZip.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtPhone.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtFax.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(txtEmail.Text, False) & "', "
            sSQL = sSQL & "'" & SQLSafe(sLimit, False) & "', "
            sSQL = sSQL & SQLSafe(sActive, False) & ", "
            sSQL = sSQL & SQLSafe(sCredit, False) & ", "
            sSQL = sSQL & SQLSafe(sDebit, False) & ", "
            sSQL = sSQL & SQLSafe(sReturnLabel, False) & ", "
            ' The trailing SELECT SCOPE_IDENTITY() makes ExecuteScalar return the new CustomerID,
            ' which the group changes below need.
            sSQL = sSQL & "'" & SQLSafe(sExternalID, False) & "') SELECT SCOPE_IDENTITY()"

            cm.CommandText = SQLCompat(sSQL)
            iCustomerID = cm.ExecuteScalar
        End If

        ' Runs after the customer row exists, so a new customer already has its ID for the
        ' CustomerGroups rows.
        HandleGroupChanges(iCustomerID)

        cm.Dispose()
        cn.Close()
        cn.Dispose()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The form closes with an OK result only when validation passes and the save has run.
        If ValidateForm() Then
            SaveCustomer()

            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        End If

    End Sub

    Private Sub cboAccountTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAccountTypes.SelectedIndexChanged

        ' A limit is editable only for Credit and Debit.
        If cboAccountTypes.Text = "Credit" Or cboAccountTypes.Text = "Debit" Then
            txtLimit.Enabled = True
        Else
            txtLimit.Enabled = False
        End If

        If bEditMode = True Then
            If cboAccountTypes.Text = "Cash" Then
                If GetCustomerBalance(iCustomerID, Now) <> 0 Then
                    MessageBox.Show("You cannot change to a cash account type unless there is a $0.00 balance.")
                    ' Setting Text back re-enters this handler with the earlier type, which is not
                    ' Cash, so it passes and sType stays unchanged.
                    cboAccountTypes.Text = sType
                    Exit Sub
                End If
            End If
        End If

        sType = cboAccountTypes.Text

    End Sub

    Private Sub txtZip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged

        ' Lookup happens only once exactly five characters are typed and both city and state are
        ' blank, so it never overwrites what the user entered; typing "1234" does nothing, and the
        ' fifth digit triggers it.
        If txtZip.TextLength = 5 And txtCity.Text = "" And cboState.Text = "" Then
            'first try to find the city\state
            Dim foundCityState As CityState = GetCityStateFromZip(txtZip.Text)
            txtCity.Text = foundCityState.City
            cboState.Text = foundCityState.State
        End If

    End Sub

    Private Sub btnExternalID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExternalID.Click

        Dim sID As String

        ' Cancelling InputBox returns an empty string, which then replaces the stored code.
        sID = InputBox("Enter a unique code for this customer:", "Customer Code", sExternalID)

        sExternalID = sID

    End Sub

    ''' <summary>
    ''' Gets and displays all available groups
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub populateGroups(ByVal customerID As Integer)

        ' All groups are listed, but membership is fetched only for a real customer ID above 0.
        GroupBindingSource.DataSource = Group.GetGroups(False)
        If customerID > 0 Then _customersGroups = Group.GetCustomersGroups(customerID)

        lvwGroups.Items.Clear()

        lvwGroups.BeginUpdate()

        For Each g As Group In GroupBindingSource.List

            Dim item As New ListViewItem
            item.Text = g.Name
            item.Tag = g.GroupID
            If _customersGroups.Count Then
                ' Find returns 0 when no ID matches, so the equality test below is what tells a
                ' match from a miss.
                Dim findGroup = _customersGroups.Find(Function(id) id = g.GroupID)
                If findGroup = g.GroupID Then
                    ' Setting Checked raises ItemCheck; for an existing member with no queued
                    ' delete, that handler changes neither queue.
                    item.Checked = True
                End If
            End If
            lvwGroups.Items.Add(item)
        Next

        lvwGroups.EndUpdate()

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes, and e.NewValue is the state being moved to. Each
    ''' branch keeps the queues as the difference between the original membership and the current
    ''' checks.
    ''' </summary>
    Private Sub lvwGroups_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvwGroups.ItemCheck

        Dim itemCheck As ListViewItem = lvwGroups.Items(e.Index)
        ' CBool maps CheckState.Checked to True and Unchecked to False, so this holds the new
        ' state, not the old one.
        Dim customerIsCheckedAtStart As Boolean = CBool(e.NewValue)
        Dim customerIsInGroup As Boolean = _customersGroups.Contains(itemCheck.Tag)
        Dim waitingForDelete As Boolean = _waitingGroupDeletes.Contains(itemCheck.Tag)

        'New to group
        If customerIsCheckedAtStart = True And customerIsInGroup = False Then
            ' Example: group 5, not a member, gets checked, so 5 is queued for insert; unchecking
            ' it again goes to the third branch and removes it from the queue.
            _waitingGroupInserts.Add(itemCheck.Tag)
            'No longer part of group
        ElseIf customerIsCheckedAtStart = False And customerIsInGroup = True Then
            ' A member unchecked is queued for delete; checking it again goes to the last branch
            ' and takes it off the queue.
            _waitingGroupDeletes.Add(itemCheck.Tag)
            'Remove it from the add List
        ElseIf customerIsCheckedAtStart = False And customerIsInGroup = False Then
            _waitingGroupInserts.Remove(itemCheck.Tag)
            'Handle the "Stopped Being Part of Group then Joined Again Case"
        ElseIf customerIsCheckedAtStart = True And customerIsInGroup = True And waitingForDelete = True Then
            _waitingGroupDeletes.Remove(itemCheck.Tag)
        End If

    End Sub

    ''' <summary>
    ''' Records that the tab at index 1 has been shown.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        'Whenever they change tabs
        If e.TabPageIndex = 1 Then
            'And it is the group selection tab
            groupsLoaded = True
        End If
    End Sub

    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked

        For Each g As ListViewItem In lvwGroups.Items
            ' Each assignment raises ItemCheck, so checking all is queued through the same insert
            ' and delete bookkeeping as a manual click.
            g.Checked = True
        Next

    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked

        For Each g As ListViewItem In lvwGroups.Items
            g.Checked = False
        Next

    End Sub

    ''' <summary>
    ''' Deletes run before inserts, on conMain rather than the connection SaveCustomer opened, so
    ''' conMain must be open at this point.
    ''' </summary>
    Private Sub HandleGroupChanges(ByVal customerId As Integer)
        For Each i As Integer In _waitingGroupDeletes
            deleteCustomerFromGroup(i, customerId)
        Next

        For Each i As Integer In _waitingGroupInserts
            insertCustomerIntoGroup(i, customerId)
        Next
    End Sub

    Private Sub insertCustomerIntoGroup(ByVal groupId As Integer, ByVal customerId As Integer)
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = conMain
        ' The integer IDs are turned into strings and placed unquoted in the statement.
        cmd.CommandText = "INSERT INTO CustomerGroups (GroupID, CustomerID) VALUES (" & _
            SQLSafe(CStr(groupId), False) & ", " & _
            SQLSafe(CStr(customerId), False) & ")"
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub deleteCustomerFromGroup(ByVal groupId As Integer, ByVal customerId As Integer)
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = conMain
        ' Removes only the single link row for this group and customer pair.
        cmd.CommandText = "DELETE FROM CustomerGroups WHERE GroupID = " & SQLSafe(CStr(groupId), False) & _
            " AND CustomerId = " & SQLSafe(CStr(customerId), False)
        cmd.ExecuteNonQuery()
    End Sub

End Class
End Namespace
