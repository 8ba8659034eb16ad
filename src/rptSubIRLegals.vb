Namespace BrateNo
''' <summary>
''' Legal descriptions of one document in rptIndexByReception, from the table of legals it binds. The
''' custom fields show when their option is on and they are filled in; notes whenever filled in.
''' </summary>
Public Class rptSubIRLegals

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubIRLegals_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Only the headings and bound fields swap; the boxes keep their places.
        If GetOption("use_str") = "yes" Then
            Label4.Text = "Sec"
            Label5.Text = "Twp"
            Label6.Text = "Rge"
            TextBox2.DataField = "Sec"
            TextBox3.DataField = "Twp"
            TextBox4.DataField = "Rge"
        End If
        If GetOption("lgl_subdiv_only") = "yes" Then
            ' The subdivision takes the place of the hidden city.
            Label2.Visible = False
            TextBox.Visible = False
            Label3.Left = Label2.Left
            TextBox1.Left = TextBox.Left
            TextBox1.Width = TextBox1.Width + TextBox.Width
        End If
        lblCust1.Text = IIf(GetOption("legal_custom1_label") = "", "Custom1", GetOption("legal_custom1_label")) & ":"
        lblCust2.Text = IIf(GetOption("legal_custom2_label") = "", "Custom2", GetOption("legal_custom2_label")) & ":"
        lblCust3.Text = IIf(GetOption("legal_custom3_label") = "", "Custom3", GetOption("legal_custom3_label")) & ":"
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The bound values of this row are already in the text boxes.
        Dim bCustom As Boolean = False
        bCustom = ShowCustom(lblCust1, txtCust1, "show_custom1") Or bCustom
        bCustom = ShowCustom(lblCust2, txtCust2, "show_custom2") Or bCustom
        bCustom = ShowCustom(lblCust3, txtCust3, "show_custom3") Or bCustom
        lblNotes.Visible = txtNotes.Text <> ""
        txtNotes.Visible = lblNotes.Visible
        ' The notes move up into the custom fields' line when none of those shows.
        If bCustom Then lblNotes.Top = 0.375! Else lblNotes.Top = 0.1875!
        txtNotes.Top = lblNotes.Top
    End Sub

    Private Function ShowCustom(ByVal Caption As DataDynamics.ActiveReports.Label, ByVal Value As DataDynamics.ActiveReports.TextBox, ByVal OptionKey As String) As Boolean
        Caption.Visible = GetOption(OptionKey) = "yes" And Value.Text <> ""
        Value.Visible = Caption.Visible
        Return Caption.Visible
    End Function

End Class
End Namespace
