Namespace BrateNo
''' <summary>
''' The grantors or grantees of a PT-55 beyond the first, with their addresses, on the attachment page.
''' </summary>
Public Class rptSubPT55Parties

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' PartyType holds "Grantor" or "Grantee".
        lblHeader.Text = "Additional " & txtPartyType.Text & "s"
    End Sub

End Class
End Namespace
