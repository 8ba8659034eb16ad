Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Edits the name and address a document is returned to. Set Address before showing it; on OK,
''' Address holds the edited values (the customer ID is kept).
''' </summary>
Public Class frmReturnTo

    Private _address As CustomerInfo

    Friend Property Address() As CustomerInfo
        Get
            Return _address
        End Get
        Set(ByVal value As CustomerInfo)
            _address = value
        End Set
    End Property

    Private Sub frmReturnTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadStates()

        txtName.Text = _address.Name & ""
        txtAddress1.Text = _address.Address1 & ""
        txtAddress2.Text = _address.Address2 & ""
        txtCity.Text = _address.City & ""
        cboState.Text = _address.State & ""
        txtZip.Text = _address.Zip & ""
    End Sub

    Private Sub LoadStates()
        Dim cmd As New OleDbCommand("SELECT Abbreviation FROM States ORDER BY Abbreviation", conMain)
        Dim dr As OleDbDataReader = cmd.ExecuteReader

        cboState.BeginUpdate()
        cboState.Items.Clear()
        While dr.Read
            cboState.Items.Add(dr("Abbreviation") & "")
        End While
        cboState.EndUpdate()

        dr.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' A five-digit ZIP fills city and state only while both are empty, as on frmPartyAddress.
    ''' </summary>
    Private Sub txtZip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged
        Dim cityStateInfo As CityState
        If txtZip.TextLength = 5 Then
            If txtCity.Text = "" And cboState.Text = "" Then
                cityStateInfo = GetCityStateFromZip(txtZip.Text)
                txtCity.Text = cityStateInfo.City
                cboState.Text = cityStateInfo.State
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        _address.Name = txtName.Text
        _address.Address1 = txtAddress1.Text
        _address.Address2 = txtAddress2.Text
        _address.City = txtCity.Text
        _address.State = cboState.Text
        _address.Zip = txtZip.Text

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
