' Binds the receipt's four labels to the report data source's DocNumber, Instrument, Fees and
' Pages fields just before printing.
Imports System.Drawing.Printing

Namespace BrateNo
Public Class rptMyReceipt

    Private Sub rptMyReceipt_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' DataSource is read here, so it must be set before printing starts.
        lblDocNum.DataBindings.Add("Text", DataSource, "DocNumber")
        lblInstrument.DataBindings.Add("Text", DataSource, "Instrument")
        lblFees.DataBindings.Add("Text", DataSource, "Fees")
        lblPages.DataBindings.Add("Text", DataSource, "Pages")
    End Sub
End Class
End Namespace
