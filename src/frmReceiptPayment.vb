Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Takes the payments of the receipt that owns it (frmReceipt): payment type, reference and
''' amount per payment, the total paid against the receipt total, and the change due with the
''' payment type it is given back in; and the receipt's customer (picked from the active customers,
''' its row filling the fields, or typed: CustomerID 0) and return-to (the customer's, or another
''' typed on frmReturnTo). The payments are edited on a copy of the receipt's dtPayments and
''' written back on OK, with the change in dChange and sChangeType and as a negative payment of
''' that type, the customer and return-to in ciCustomer and ciReturnTo; Cancel leaves the receipt
''' as it was. In EditMode (an existing receipt) a payment may be negative, a refund.
''' </summary>
Public Class frmReceiptPayment

    Public ReceiptTotal As Decimal
    Public dChange As Decimal
    Public sChangeType As String
    Public EditMode As Boolean
    Public PrintLabels As Boolean

    Private _overrideLabels As Boolean
    Private _payments As DataTable
    Private _paymentTypes As New DataTable
    Private _customers As New DataTable
    Private _customer As CustomerInfo
    Private _returnTo As CustomerInfo
    Private _returnToTyped As Boolean

    ''' <summary>
    ''' True when the user changed the return-label choice offered.
    ''' </summary>
    Public ReadOnly Property OverrideLabels() As Boolean
        Get
            Return _overrideLabels
        End Get
    End Property

    Private ReadOnly Property Receipt() As frmReceipt
        Get
            Return CType(Me.Owner, frmReceipt)
        End Get
    End Property

    Private Sub frmReceiptPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _payments = Receipt.dtPayments.Copy()
        ' A new receipt's only negative payment is the change given back on the last OK; it is worked out anew.
        If Not EditMode Then
            For Each dr As DataRow In _payments.Select("Amount < 0")
                _payments.Rows.Remove(dr)
            Next
        End If

        LoadCustomers()
        cboCustomer.Text = Receipt.ciCustomer.Name & ""
        ShowCustomer(Receipt.ciCustomer)
        _returnTo = Receipt.ciReturnTo
        ' A return-to other than the customer's address was typed for this receipt.
        _returnToTyped = FormatAddress(_returnTo) <> "" And FormatAddress(_returnTo) <> FormatAddress(_customer)
        ShowReturnTo()

        LoadPaymentTypes()
        lblReceiptTotal.Text = Format(ReceiptTotal, "Currency")
        chkPrintReturnLabels.Checked = PrintLabels

        ShowPayments()
        If sChangeType & "" <> "" And cboChangeType.Items.Count > 0 Then
            SelectByName(cboChangeType, sChangeType)
        End If
        SuggestAmount()
    End Sub

    Private Sub LoadPaymentTypes()
        Dim da As New OleDbDataAdapter("SELECT * FROM PaymentTypes ORDER BY [Name]", conMain)
        da.Fill(_paymentTypes)
        da.Dispose()

        cboPaymentType.DataSource = _paymentTypes
        cboPaymentType.DisplayMember = "Name"
        cboPaymentType.ValueMember = "PaymentTypeID"

        Dim refunds As DataTable = _paymentTypes.Clone()
        For Each dr As DataRow In _paymentTypes.Rows
            If Flag(dr, "Refund") Then refunds.ImportRow(dr)
        Next
        cboChangeType.DataSource = refunds
        cboChangeType.DisplayMember = "Name"
        cboChangeType.ValueMember = "PaymentTypeID"

        SelectDefaultPaymentType()
        ' The default refund type takes the change.
        For Each dr As DataRow In _paymentTypes.Rows
            If Flag(dr, "DefaultRefund") And Flag(dr, "Refund") Then SelectByName(cboChangeType, dr("Name") & "")
        Next
    End Sub

    ''' <summary>
    ''' A receipt for an account customer starts on the charge default type, any other on the
    ''' non-charge default.
    ''' </summary>
    Private Sub SelectDefaultPaymentType()
        Dim defaultColumn As String = If(_customer.CustomerID > 0, "ChargeDefault", "NonChargeDefault")
        For Each dr As DataRow In _paymentTypes.Rows
            If Flag(dr, defaultColumn) Then SelectByName(cboPaymentType, dr("Name") & "")
        Next
    End Sub

#Region " Customer and Return To "

    Private Sub LoadCustomers()
        Dim da As New OleDbDataAdapter(SQLCompat("SELECT * FROM Customers WHERE Active = <TRUE /> ORDER BY [Name]"), conMain)
        da.Fill(_customers)
        da.Dispose()

        For Each dr As DataRow In _customers.Rows
            cboCustomer.Items.Add(dr("Name") & "")
        Next
    End Sub

    Private Sub ShowCustomer(ByVal customer As CustomerInfo)
        _customer = customer
        txtAddress1.Text = customer.Address1 & ""
        txtAddress2.Text = customer.Address2 & ""
        txtCity.Text = customer.City & ""
        txtState.Text = customer.State & ""
        txtZip.Text = customer.Zip & ""
    End Sub

    ''' <summary>
    ''' A customer picked from the list fills the fields from its row.
    ''' </summary>
    Private Sub cboCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectedIndexChanged
        If cboCustomer.SelectedIndex < 0 Then Exit Sub
        Dim dr As DataRow = _customers.Rows(cboCustomer.SelectedIndex)
        Dim picked As New CustomerInfo
        picked.CustomerID = CInt(dr("CustomerID"))
        picked.Name = dr("Name") & ""
        picked.Address1 = dr("Address1") & ""
        picked.Address2 = dr("Address2") & ""
        picked.City = dr("City") & ""
        picked.State = dr("State") & ""
        picked.Zip = dr("Zip") & ""
        ShowCustomer(picked)
        SelectDefaultPaymentType()
    End Sub

    ''' <summary>
    ''' The customer as the fields hold it: a name typed over the one picked is not on file (CustomerID 0).
    ''' </summary>
    Private Function EnteredCustomer() As CustomerInfo
        Dim ci As New CustomerInfo
        If cboCustomer.Text = _customer.Name Then ci.CustomerID = _customer.CustomerID
        ci.Name = cboCustomer.Text
        ci.Address1 = txtAddress1.Text
        ci.Address2 = txtAddress2.Text
        ci.City = txtCity.Text
        ci.State = txtState.Text
        ci.Zip = txtZip.Text
        Return ci
    End Function

    Private Sub ShowReturnTo()
        If _returnToTyped Then
            lblReturnTo.Text = FormatAddress(_returnTo)
        Else
            lblReturnTo.Text = "Same as customer"
        End If
    End Sub

    Private Sub btnReturnTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnTo.Click
        Dim frm As New frmReturnTo
        frm.Address = If(_returnToTyped, _returnTo, EnteredCustomer())
        frm.Owner = Me
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            _returnTo = frm.Address
            _returnToTyped = True
            ShowReturnTo()
        End If
    End Sub

#End Region

    Private Shared Function Flag(ByVal dr As DataRow, ByVal column As String) As Boolean
        If Not dr.Table.Columns.Contains(column) Then Return False
        If IsDBNull(dr(column)) Then Return False
        Return CBool(dr(column))
    End Function

    Private Shared Sub SelectByName(ByVal cbo As ComboBox, ByVal name As String)
        For i As Integer = 0 To cbo.Items.Count - 1
            If String.Equals(cbo.GetItemText(cbo.Items(i)), name, StringComparison.OrdinalIgnoreCase) Then
                cbo.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Function SelectedPaymentType() As DataRow
        If cboPaymentType.SelectedIndex < 0 Then Return Nothing
        Return CType(cboPaymentType.SelectedItem, DataRowView).Row
    End Function

    Private Sub cboPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaymentType.SelectedIndexChanged
        Dim dr As DataRow = SelectedPaymentType()
        ' A blank reference caption falls back to "Reference:", as on the POA form.
        If dr Is Nothing OrElse dr("Reference") & "" = "" Then
            lblReference.Text = "Reference:"
        Else
            lblReference.Text = dr("Reference") & ":"
        End If
    End Sub

    Private Function TotalPaid() As Decimal
        Dim total As Decimal = 0
        For Each dr As DataRow In _payments.Rows
            total += CDec(Val(dr("Amount") & ""))
        Next
        Return total
    End Function

    Private Sub ShowPayments()
        Dim itm As ListViewItem

        lvwPayments.BeginUpdate()
        lvwPayments.Items.Clear()
        For Each dr As DataRow In _payments.Rows
            itm = New ListViewItem(CStr(dr("PaymentType") & ""))
            itm.SubItems.Add(Format(CDec(Val(dr("Amount") & "")), "Currency"))
            itm.SubItems.Add(CStr(dr("Reference") & ""))
            itm.Tag = dr
            lvwPayments.Items.Add(itm)
        Next
        lvwPayments.EndUpdate()

        Dim paid As Decimal = TotalPaid()
        Dim change As Decimal = Math.Max(paid - ReceiptTotal, 0)

        lblTotalPaid.Text = Format(paid, "Currency")
        lblBalance.Text = Format(Math.Max(ReceiptTotal - paid, 0), "Currency")
        lblChange.Text = Format(change, "Currency")
        cboChangeType.Enabled = (change > 0)
        btnDelete.Enabled = (lvwPayments.SelectedItems.Count = 1)
    End Sub

    ''' <summary>
    ''' Offers the balance still due as the next amount.
    ''' </summary>
    Private Sub SuggestAmount()
        Dim due As Decimal = ReceiptTotal - TotalPaid()
        If due > 0 Then
            txtAmount.Text = Format(due, "0.00")
        Else
            txtAmount.Text = ""
        End If
        txtAmount.SelectAll()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddPayment()
    End Sub

    Private Sub txtAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            AddPayment()
        End If
    End Sub

    Public Sub AddPayment()
        Dim payType As DataRow = SelectedPaymentType()

        If payType Is Nothing Then
            MessageBox.Show("Please select a payment type.", "Payment Type", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboPaymentType.Select()
        ElseIf Not IsNumeric(txtAmount.Text) Then
            MessageBox.Show("Please enter a numeric value.", "Payment Amount", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtAmount.Focus()
        ElseIf CDec(txtAmount.Text) = 0 Or (CDec(txtAmount.Text) < 0 And Not EditMode) Then
            MessageBox.Show("Please enter an amount greater than zero.", "Payment Amount", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtAmount.Focus()
        ElseIf Flag(payType, "RefRequired") And txtReference.Text.Trim = "" Then
            MessageBox.Show("Reference field is required.  Please enter the reference info.", "Payment Reference", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtReference.Focus()
        Else
            Dim drNew As DataRow = _payments.NewRow
            drNew("PaymentID") = NextPaymentID(_payments)
            drNew("PaymentTypeID") = payType("PaymentTypeID")
            drNew("PaymentType") = payType("Name") & ""
            drNew("Amount") = CDec(txtAmount.Text)
            drNew("Reference") = txtReference.Text
            _payments.Rows.Add(drNew)

            txtReference.Text = ""
            ShowPayments()
            SuggestAmount()
            txtAmount.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One above the highest PaymentID in the table (1 when empty): IDs stay unique, so the
    ''' receipt's change log can match payments by ID.
    ''' </summary>
    Private Shared Function NextPaymentID(ByVal payments As DataTable) As Integer
        Dim nextID As Integer = 1
        For Each dr As DataRow In payments.Rows
            nextID = Math.Max(nextID, CInt(Val(dr("PaymentID") & "")) + 1)
        Next
        Return nextID
    End Function

    Private Sub lvwPayments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwPayments.SelectedIndexChanged
        btnDelete.Enabled = (lvwPayments.SelectedItems.Count = 1)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lvwPayments.SelectedItems.Count = 1 Then
            _payments.Rows.Remove(CType(lvwPayments.SelectedItems(0).Tag, DataRow))
            ShowPayments()
            SuggestAmount()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim change As Decimal = Math.Max(TotalPaid() - ReceiptTotal, 0)

        If change > 0 And cboChangeType.SelectedIndex < 0 Then
            MessageBox.Show("Please select the payment type the change is given in.", "Change", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboChangeType.Select()
            Exit Sub
        End If

        dChange = change
        If change > 0 Then
            sChangeType = cboChangeType.Text
        Else
            sChangeType = ""
        End If
        _overrideLabels = (chkPrintReturnLabels.Checked <> PrintLabels)

        ' The receipt's own table keeps its columns and binding; only its rows are replaced.
        With Receipt
            .dtPayments.Rows.Clear()
            For Each dr As DataRow In _payments.Rows
                .dtPayments.ImportRow(dr)
            Next
            ' The change is a payment given back, so payments less change meet the receipt total (its proof),
            ' as a saved receipt's payments are read back.
            If change > 0 Then
                Dim changeType As DataRow = CType(cboChangeType.SelectedItem, DataRowView).Row
                .dtPayments.Rows.Add(NextPaymentID(.dtPayments), changeType("PaymentTypeID"), changeType("Name") & "", -change, "")
            End If
            .dChange = dChange
            .sChangeType = sChangeType
            .ciCustomer = EnteredCustomer()
            .ciReturnTo = If(_returnToTyped, _returnTo, .ciCustomer)
        End With

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
