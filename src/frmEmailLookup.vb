' A dialog lets the user pick a customer email address. On load it fills a two-column list with
' every customer whose email is non-empty, sorted by name, and preselects the first row. Select
' copies that row's email into SelectedAddress and returns OK. Cancel closes without setting it.
Imports System.Windows.Forms
Namespace BrateNo
Public Class frmEmailLookup

    Private _selectedAddress As String

    Public ReadOnly Property SelectedAddress() As String
        Get
            Return _selectedAddress
        End Get
    End Property

    Private Sub frmEmailLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadAddresses()
    End Sub

    Public Sub LoadAddresses()

        Dim Server As New ServerDataDC
        Dim AddressQuery = From c In Server.Customers _
                           Where c.EMail <> "" _
                           Order By c.Name Ascending
        ' Suspending redraw while rows are added avoids repainting once per customer.
        lvwAddresses.BeginUpdate()
        lvwAddresses.Items.Clear()
        Dim l As ListViewItem

        For Each Customer As Customer In AddressQuery

            l = New ListViewItem(Customer.Name)
            l.SubItems.Add(Customer.EMail)
            lvwAddresses.Items.Add(l)

        Next

        lvwAddresses.EndUpdate()

        If lvwAddresses.Items.Count > 0 Then
            lvwAddresses.SelectedIndices.Clear()
            ' Selecting row 0 raises SelectedIndexChanged, which enables Select.
            lvwAddresses.SelectedIndices.Add(0)
        Else
            ' With an empty list there is nothing to pick.
            btnSelect.Enabled = False
        End If

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Subitem 1 is the email column; subitem 0 is the name.
        _selectedAddress = lvwAddresses.SelectedItems(0).SubItems(1).Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lvwAddresses_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAddresses.SelectedIndexChanged
        If lvwAddresses.SelectedItems.Count = 1 Then
            btnSelect.Enabled = True
        Else
            btnSelect.Enabled = False
        End If
    End Sub

End Class
End Namespace
