Imports DataDynamics.ActiveReports

Namespace BrateNo
''' <summary>
''' The fee and reception report on legal paper: rptFeeAndReception with its columns widened to the
''' longer sheet, and the legals taken from rptSubFNRLegalsLglSize.
''' </summary>
Public Class rptFeeAndReceptionLglSize
    Inherits rptFeeAndReception

    Public Sub New()
        MyBase.New()
        ' Each column of the headings and of the document's first two lines.
        Widen(0.08125!, 1.3!, Label1, txtDocNumber)
        Widen(1.38125!, 1.625!, Label3, txtRecorded)
        Widen(3.00625!, 0.975!, Label4, txtDocDate)
        Widen(3.98125!, 2.275!, Label5, txtInstrument)
        Widen(6.25625!, 0.8125!, Label6, txtBook)
        Widen(7.06875!, 0.65!, Label7, txtDocPage)
        Widen(7.71875!, 0.975!, Label8, txtFileNumber)
        Widen(8.69375!, 0.65!, Label9, txtPages)
        Widen(9.34375!, 1.625!, Label10, txtConsideration)
        Widen(10.96875!, 1.95!, Label11, txtFees)
        Widen(0.08125!, 3.16875!, Label12, txtGrantor, subGrantorInfo, subGrantors)
        Widen(3.33125!, 3.16875!, Label13, txtGrantee, subGranteeInfo, subGrantees)
        Widen(6.58125!, 3.25!, Label14, txtReturnTo)
        Widen(9.9125!, 3.00625!, Label15, txtDescription)
        Widen(6.5!, 6.25!, subRelateFrom)
        lblTitle.Width = 6.5!
        lblCountyName.Left = 10.0!
        lblDate.Left = 10.0!
        lblCriteria.Width = 9.875!
        subLegals.Width = 12.5!
        subRelateTo.Width = 6.25!
        txtNotes.Width = 11.625!
        txtAssessor.Width = 11.625!
        txtCollateral.Width = 11.625!
        txtClasses.Width = 11.625!
        rtfExtended.Width = 12.6875!
        txtDisclaimer.Width = 9.9375!
        txtPageOf.Left = 11.25!
        Line.X2 = 12.9375!
        Line1.X2 = 12.9375!
        Line2.X2 = 12.9375!
        Line3.X2 = 12.9375!
        PageSettings.PaperHeight = 14.0!
        PrintWidth = 13.0!
    End Sub

    Protected Overrides Function NewLegals(ByVal Custom1 As String, ByVal Custom2 As String, ByVal Custom3 As String) As ActiveReport
        Dim oLegals As New rptSubFNRLegalsLglSize
        oLegals.SetCustom1Label(Custom1)
        oLegals.SetCustom2Label(Custom2)
        oLegals.SetCustom3Label(Custom3)
        Return oLegals
    End Function

End Class
End Namespace
