' Formats a legal-description subreport whose data source is an array of DataRow records.
' ReportStart resets the row cursor and uses stored options to pick the order of the section,
' township and range columns and whether the city column shows. Detail_Format reads the record at
' the cursor to show or hide each custom field pair, then advances the cursor, so it relies on one
' detail format per record in array order.
Namespace BrateNo
Public Class rptSubFNRLegalsLglSize

    ''' <summary>
    ''' Index of the next DataRow Detail_Format reads; reset to zero at each report start so a rerun
    ''' begins at the first record.
    ''' </summary>
    Private mRow As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Active Report designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub rptSubFNRLegalsLglSize_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        mRow = 0

        ' Captions and data fields change together so each caption stays over its column; "yes"
        ' gives Sec, Twp, Rge, anything else Twp, Rge, Sec.
        If GetOption("use_str") = "yes" Then
            Label4.Text = "Sec"
            Label5.Text = "Twp"
            Label6.Text = "Rge"
            Me.TextBox2.DataField = "Sec"
            Me.TextBox3.DataField = "Twp"
            Me.TextBox4.DataField = "Rge"
        Else
            Label4.Text = "Twp"
            Label5.Text = "Rge"
            Label6.Text = "Sec"
            Me.TextBox2.DataField = "Twp"
            Me.TextBox3.DataField = "Rge"
            Me.TextBox4.DataField = "Sec"
        End If

        ' Without the city column, the subdivision caption and box move left to 1.25 and widen to
        ' 5.0 to fill its space.
        If GetOption("lgl_subdiv_only") = "yes" Then
            Me.Label2.Visible = False 'City Label
            Me.TextBox.Visible = False 'City
            Me.Label3.Left = 1.25
            Me.TextBox1.Left = 1.25
            Me.TextBox1.Width = 5.0
        Else
            Me.Label2.Visible = True 'City Label
            Me.TextBox.Visible = True 'City
            Me.Label3.Left = 3.313
            Me.TextBox1.Left = 3.313
            Me.TextBox1.Width = 3.125
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim r As DataRow
        ' Past the last row, visibility keeps its previous settings and the cursor stays put.
        If CType(Me.DataSource, DataRow()).Length > mRow Then
            r = CType(Me.DataSource, DataRow())(mRow)
            ' Concatenating all three values hides the whole custom block only when every one is
            ' blank.
            If r("Custom1") & r("Custom2") & r("Custom3") & "" = "" Then

                Me.lblCust1.Visible = False
                Me.txtCust1.Visible = False
                Me.lblCust2.Visible = False
                Me.txtCust2.Visible = False
                Me.lblCust3.Visible = False
                Me.txtCust3.Visible = False

            Else

                'custom 1                
                If GetOption("show_custom1") = "yes" And r("Custom1") & "" <> "" Then

                    Me.lblCust1.Visible = True
                    Me.txtCust1.Visible = True

                Else

                    Me.lblCust1.Visible = False
                    Me.txtCust1.Visible = False

                End If

                'custom 2
                If GetOption("show_custom2") = "yes" And r("Custom2") & "" <> "" Then

                    Me.lblCust2.Visible = True
                    Me.txtCust2.Visible = True

                Else

                    Me.lblCust2.Visible = False
                    Me.txtCust2.Visible = False

                End If

                'custom 3
                If GetOption("show_custom3") = "yes" And r("Custom3") & "" <> "" Then

                    Me.lblCust3.Visible = True
                    Me.txtCust3.Visible = True

                Else

                    Me.lblCust3.Visible = False
                    Me.txtCust3.Visible = False

                End If

            End If

            mRow = mRow + 1
        End If

    End Sub
    Public Sub SetCustom1Label(ByVal Label As String)

        Me.lblCust1.Text = Label

    End Sub
    Public Sub SetCustom2Label(ByVal Label As String)

        Me.lblCust2.Text = Label

    End Sub
    Public Sub SetCustom3Label(ByVal Label As String)

        Me.lblCust3.Text = Label

    End Sub


End Class
End Namespace
