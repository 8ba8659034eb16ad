' Declares a report class that handles the report's start and end events and the detail section's
' format event, and keeps an integer row field at class level.
Namespace BrateNo
Public Class rptSubCustReceiptItems

#Region " Class Level Declarations "

    Dim iRow As Integer = 0

#End Region

#Region " Control Events "

    Private Sub rptSubCustReceiptItems_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        End Sub

    ''' <summary>
    ''' Bound to the detail section's Format event, so any per-row handling belongs here rather than
    ''' in the start or end handlers.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
       
    End Sub

#End Region

    Private Sub rptSubCustReceiptItems_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        
    End Sub

End Class
End Namespace
