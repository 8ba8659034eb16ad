Namespace BrateNo
''' <summary>
''' Width and height in inches of a custom scan page. OK stores them in the options
''' cust_scan_x and cust_scan_y, which frmScan.LoadCustomScanSize reads.
''' </summary>
Public Class frmScanCustomSize

    Private Sub frmScanCustomSize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nudWidth.Value = Math.Min(CDec(Val(GetOption("cust_scan_x"))), nudWidth.Maximum)
        nudHeight.Value = Math.Min(CDec(Val(GetOption("cust_scan_y"))), nudHeight.Maximum)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If nudWidth.Value <= 0 Or nudHeight.Value <= 0 Then
            MessageBox.Show("Please enter a width and a height greater than zero.", "Custom Scan Size", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        SetOption("cust_scan_x", nudWidth.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
        SetOption("cust_scan_y", nudHeight.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
