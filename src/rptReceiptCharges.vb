' Per detail row, strips "$", "," and (for paid) parentheses from the charged, debited and paid
' text, computes a balance and adds it to a running total that the group footer prints.
' ReportStart fills the header labels, and callers set CriteriaString and DoShading first.
Namespace BrateNo
Public Class rptReceiptCharges
    Public CriteriaString As String
    Public DoShading As Boolean

    Private mRow As Integer
    ''' <summary>
    ''' Running sum of every row's balance, never reset, so it covers all rows formatted so far.
    ''' </summary>
    Private dTotalChange As Decimal = 0

    Private Sub PageFooter1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint

        Me.txtPageOf.Text = "Page " & Me.txtPage.Text & " of " & Me.txtPageCount.Text

    End Sub

    Private Sub rptReceiptCharges_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Me.lblCountyName.Text = modMain.GetOption("county_name")
        Me.lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        Me.lblCriteria.Text = Me.CriteriaString

        Dim t = Me.DataSource

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Dim dChanged, dDebit, dPaid, dNewCurrent As Decimal

        Dim s As String
        s = Me.txtCharged.Text
        s = s.Replace("$", "")
        s = s.Replace(",", "")

        Dim sDebit As String
        sDebit = Me.txtDebited.Text
        sDebit = sDebit.Replace("$", "")
        sDebit = sDebit.Replace(",", "")

        Dim sPaid As String
        sPaid = Me.txtPaid.Text

        sPaid = sPaid.Replace("$", "")
        sPaid = sPaid.Replace(",", "")
        ' Parentheses are removed only from paid, so "($1,234.50)" reads as 1234.5, a positive
        ' value; Val turns empty text into 0.
        sPaid = sPaid.Replace("(", "")
        sPaid = sPaid.Replace(")", "")

        dChanged = Val(s & "")
        dDebit = Val(sDebit & "")
        dPaid = Val(sPaid & "")

        mRow = mRow + 1

        Me.Line1.Visible = False
        ' Example: charged 100, debited 20, paid 30 gives 90, shown as "$90.00"; −15 shows as
        ' "($15.00)".
        dNewCurrent = dChanged + dDebit - dPaid

        dTotalChange = dTotalChange + dNewCurrent

        Me.txtBalance.Text = Format(dNewCurrent, "$#,##0.00;($#,##0.00)")

        If Me.DoShading = True Then

            ' mRow counts rows across the whole report, so row 4 gives 4/2 = 2 = Int(2) and is
            ' shaded gray.
            If mRow / 2 = Int(mRow / 2) Then
                'even row
                Me.Detail1.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Me.Detail1.BackColor = Color.White
            End If
        Else
            Me.Line3.Visible = True
        End If

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

        Me.txtTotalBalance.Text = Format(Me.dTotalChange, "$#,##0.00;($#,##0.00)")

    End Sub
End Class
End Namespace
