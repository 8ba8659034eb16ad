' Lays out legal-description rows in a sub-report and decides, row by row, whether three optional
' custom fields appear. At report start, stored options fix the order of the section, township and
' range columns and whether only the subdivision column shows. Each detail pass reads the next
' element of the DataRow array data source through a private counter, which the start handler must
' reset first.
Imports BrateNo.modRegistry
Imports BrateNo.clsUtility
Imports BrateNo.HUDUtil
Imports BrateNo.modSecurity
Imports BrateNo.modXRefLegal
Imports BrateNo.modSCHReady
Imports BrateNo.modXMLDataCollection

Namespace BrateNo
Public Class rptSubFNRLegals

    ''' <summary>
    ''' Index of the data row for the detail band being formatted; it is reset at report start and
    ''' advanced once per formatted row.
    ''' </summary>
    Private mRow As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptSubFNRLegals_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        mRow = 0
        ' The option only swaps which field each column binds to, so each heading stays with its
        ' own data.
        If GetOption("use_str") = "yes" Then
            Label4.Text = "Sec"
            Label5.Text = "Twp"
            Label6.Text = "Rge"
            TextBox2.DataField = "Sec"
            TextBox3.DataField = "Twp"
            TextBox4.DataField = "Rge"
        Else
            Label4.Text = "Twp"
            Label5.Text = "Rge"
            Label6.Text = "Sec"
            TextBox2.DataField = "Twp"
            TextBox3.DataField = "Rge"
            TextBox4.DataField = "Sec"
        End If


        'to check option from admin, to show legals settings
        If GetOption("lgl_subdiv_only") = "yes" Then
            ' Hiding the second column lets the subdivision box start at the left edge and widen
            ' from 1.625 to 3.75.
            Label2.Visible = False
            TextBox.Visible = False
            Label3.Left = 1
            TextBox1.Left = 1
            TextBox1.Width = 3.75
        Else
            Label2.Visible = True
            TextBox.Visible = True
            Label3.Left = 2.49
            TextBox1.Left = 2.49
            TextBox1.Width = 1.625
        End If

    End Sub
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim rData As DataRow
        ' This guard stops the counter from indexing past the array if the band formats more times
        ' than there are rows.
        If CType(Me.DataSource, DataRow()).Length > mRow Then
            rData = CType(Me.DataSource, DataRow())(mRow)
            ' Appending an empty string turns null values into text, so if all three customs are
            ' null or empty, every custom field is hidden.
            If rData("Custom1") & rData("Custom2") & rData("Custom3") & "" = "" Then
                lblCust1.Visible = False
                txtCust1.Visible = False
                lblCust2.Visible = False
                txtCust2.Visible = False
                lblCust3.Visible = False
                txtCust3.Visible = False
            Else
                ' A field shows only when its option is "yes" and its own value is non-empty.
                If GetOption("show_custom1") = "yes" And rData("Custom1") & "" <> "" Then
                    lblCust1.Visible = True
                    txtCust1.Visible = True
                Else
                    lblCust1.Visible = False
                    txtCust1.Visible = False
                End If

                If GetOption("show_custom2") = "yes" And rData("Custom2") & "" <> "" Then
                    lblCust2.Visible = True
                    txtCust2.Visible = True
                Else
                    lblCust2.Visible = False
                    txtCust2.Visible = False
                End If

                If GetOption("show_custom3") = "yes" And rData("Custom3") & "" <> "" Then
                    lblCust3.Visible = True
                    txtCust3.Visible = True
                Else
                    lblCust3.Visible = False
                    txtCust3.Visible = False
                End If

            End If
            mRow += 1
        End If

    End Sub

    ''' <summary>
    ''' This sets only the caption; Detail_Format still decides per row whether it is visible.
    ''' </summary>
    Public Sub SetCustom1Label(ByVal Label As String)
        lblCust1.Text = Label
    End Sub

    Public Sub SetCustom2Label(ByVal Label As String)
        lblCust2.Text = Label
    End Sub

    Public Sub SetCustom3Label(ByVal Label As String)
        lblCust3.Text = Label
    End Sub

End Class
End Namespace
