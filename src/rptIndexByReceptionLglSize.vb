' Builds an ActiveReports listing with one detail band for each row of the "Documents" table in
' the DataSet bound as DataSource. As each detail band is formatted, the report queries the
' database for that document's parties and legal descriptions and passes them to subreports. A
' counter, mRow, moves through the Documents rows in step with each Format event. Flags set before
' the run control whether legals, collateral and alternate-row shading appear. ReportStart fills
' the header labels from stored options.
Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptIndexByReceptionLglSize

    ''' <summary>
    ''' Index of the next Documents row to read; it advances once per formatted detail band, and its
    ''' parity decides shading.
    ''' </summary>
    Private mRow As Integer = 0

    Public ExcludeLegals As Boolean
    Public DoShading As Boolean
    Public ShowCollateralInfo As Boolean

    Public CriteriaString As String
    Private iPageCount As Integer

    Private iDocCount As Integer

#Region " ActiveReports Designer generated code "


#End Region

    Private Sub rptIndexByReceptionLglSize_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now(), "Long Date") & " " & Format(Now(), "Short Time")
        lblCriteria.Text = CriteriaString

        ' Only the exact option value "yes" adds seconds to the time format of TextBox2.
        If GetOption("use_long_time_format") = "yes" Then
            TextBox2.OutputFormat = "M/d/yyyy h:mm:ss tt"
        Else
            TextBox2.OutputFormat = "M/d/yyyy h:mm tt"
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim cnIndexByReception As New OleDb.OleDbConnection
        Dim cmdIndexByReception As New OleDb.OleDbCommand
        Dim daIndexByReception As New OleDb.OleDbDataAdapter
        Dim rowIndexByReception As DataRow
        Dim tbGrantor As New DataTable
        Dim tbGrantee As New DataTable
        Dim tbLegals As New DataTable
        Dim decAddedForLegals As Decimal
        Dim DocID As Long

        ' DocID is read from the bound txtDoc field and concatenated into each query below.
        DocID = txtDoc.Value

        ' Once mRow passes the last row, no queries run, rowIndexByReception stays Nothing and no
        ' bookmark is added.
        If CType(DataSource, DataSet).Tables("Documents").Rows.Count > mRow Then
            rowIndexByReception = CType(DataSource, DataSet).Tables("Documents").Rows(mRow)

            cnIndexByReception.ConnectionString = DBConStr
            cnIndexByReception.Open()
            cmdIndexByReception.Connection = cnIndexByReception


            cmdIndexByReception.CommandText = "Select DocID, PartyName From Parties Where DocID = " & DocID & " And PartyType = 2 Order by PartyName"
            daIndexByReception.SelectCommand = cmdIndexByReception
            daIndexByReception.Fill(tbGrantor)

            cmdIndexByReception.CommandText = "Select DocID, PartyName From Parties Where DocID = " & DocID & " And PartyType = 1 Order by Partyname"
            daIndexByReception.SelectCommand = cmdIndexByReception
            daIndexByReception.Fill(tbGrantee)


            ' The left joins keep legals that have no city or subdivision, with empty names.
            ' Legals.Sort sets the order shown in the subreport.
            cmdIndexByReception.CommandText = "SELECT Legals.DocID, Legals.Block, Legals.Lot, Legals.Twp, " & _
                        "Legals.Rge, Legals.Sec, Legals.Legal, Legals.Notes, Legals.Custom1, Legals.Custom2, Legals.Custom3, " & _
                        "Cities.CityName, Subdivisions.SubdivisionName " & _
                        "FROM (Legals LEFT JOIN Cities ON Legals.CityID = Cities.CityID) LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                        "WHERE Legals.DocID = " & DocID & " ORDER BY Legals.Sort"


            daIndexByReception.SelectCommand = cmdIndexByReception
            daIndexByReception.Fill(tbLegals)

            cmdIndexByReception.Dispose()
            cnIndexByReception.Close()
            cnIndexByReception.Close()

            ' tbGrantor (PartyType 2) feeds subGrantees, and tbGrantee (PartyType 1) feeds
            ' SubGrantors.
            subGrantees.Report = New rptSubParty()
            subGrantees.Report.DataSource = tbGrantor

            SubGrantors.Report = New rptSubParty()
            SubGrantors.Report.DataSource = tbGrantee

            ' When legals are hidden, either by the flag or because none exist, decAddedForLegals
            ' is 0.125. The collateral controls then move up from 0.375 to 0.25.
            If ExcludeLegals = True Then
                SubLegals.Visible = False
                decAddedForLegals = 0.125
            Else
                If tbLegals.Rows.Count > 0 Then
                    SubLegals.Visible = True
                    SubLegals.Report = New rptSubIRLegalsLglSize
                    SubLegals.Report.DataSource = tbLegals
                    decAddedForLegals = 0
                Else
                    SubLegals.Visible = False
                    decAddedForLegals = 0.125
                End If
            End If


            ' Appending "" turns a DBNull collateral value into an empty string, so null and empty
            ' values both hide the collateral controls.
            If ShowCollateralInfo And _
                rowIndexByReception("Collateral") & "" <> "" Then
                txtCollateral.Visible = True
                txtCollateral.Top = (0.375 - decAddedForLegals)
                lblCollateral.Visible = True
                lblCollateral.Top = (0.375 - decAddedForLegals)
            Else
                txtCollateral.Visible = False
                lblCollateral.Visible = False
            End If

            mRow += 1
        End If

        If DoShading = True Then
            ' The check uses mRow after the increment. The first row (mRow = 1) is white and the
            ' second (mRow = 2) is gray 220.
            If mRow / 2 = Int(mRow / 2) Then
                Me.Detail1.BackColor = Color.FromArgb(220, 220, 220)
            Else
                Me.Detail1.BackColor = Color.White
            End If
        Else
            ' Without shading, Line1 is made visible instead, and nothing here hides it again.
            Me.Line1.Visible = True
        End If
        ' Adds a bookmark named after the document number of the row just formatted.
        If rowIndexByReception IsNot Nothing Then Me.Detail1.AddBookmark("Doc #" & rowIndexByReception("DocNumber"))
    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' Joins the page number and page count boxes into "Page X of Y".
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
