Imports System.Windows.Forms
Imports BrateNo

Namespace Forms
    ''' <summary>
    ''' The payment dialog of the receipt form: a payment taken on it lands in the receipt's
    ''' payments, with the change over the receipt total and the type it is given back in.
    ''' </summary>
    <Collection("Database")>
    Public Class ReceiptPaymentTests

        <Fact>
        Public Sub PaymentOverTheTotalIsAppliedWithItsChange()
            Using db = TestDatabase.Create("Forms_receipt_payment")
                Assert.True(db.LogIn())
                db.Execute("INSERT INTO PaymentTypes ([Name], [OnAccount], [Reference], [ChargeDefault], [NonChargeDefault], [RefRequired], [Refund], [DefaultRefund]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                           "Cash", False, "", False, True, False, True, True)
                db.Execute("INSERT INTO PaymentTypes ([Name], [OnAccount], [Reference], [ChargeDefault], [NonChargeDefault], [RefRequired], [Refund], [DefaultRefund]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                           "Check", False, "Check #", False, False, True, False, False)

                ' As frmReceipt.btnPayments_Click sets the dialog up.
                Dim receipt As New frmReceipt
                receipt.InitTables()
                Dim pay As New frmReceiptPayment
                pay.Owner = receipt
                pay.ReceiptTotal = 45D
                pay.dChange = receipt.dChange
                pay.sChangeType = receipt.sChangeType
                pay.EditMode = False
                pay.PrintLabels = True
                pay.Show()
                Application.DoEvents()

                Assert.Equal("Cash", pay.cboPaymentType.Text)
                Assert.Equal("45.00", pay.txtAmount.Text)
                pay.cboPaymentType.SelectedIndex = pay.cboPaymentType.FindStringExact("Check")
                pay.txtReference.Text = "1001"
                pay.txtAmount.Text = "50"
                pay.btnAdd.PerformClick()
                pay.btnOK.PerformClick()
                Application.DoEvents()

                Assert.Equal(DialogResult.OK, pay.DialogResult)
                Assert.Equal(2, receipt.dtPayments.Rows.Count)
                Dim row As DataRow = receipt.dtPayments.Rows(0)
                Assert.Equal("Check", CStr(row("PaymentType")))
                Assert.Equal(50D, CDec(row("Amount")))
                Assert.Equal("1001", CStr(row("Reference")))
                ' The change given back, so that the payments meet the receipt total.
                Assert.Equal("Cash", CStr(receipt.dtPayments.Rows(1)("PaymentType")))
                Assert.Equal(-5D, CDec(receipt.dtPayments.Rows(1)("Amount")))
                Assert.Equal(5D, receipt.dChange)
                Assert.Equal("Cash", receipt.sChangeType)
                Assert.True(pay.chkPrintReturnLabels.Checked)
                Assert.False(pay.OverrideLabels)
                receipt.Dispose()
            End Using
        End Sub

    End Class
End Namespace
