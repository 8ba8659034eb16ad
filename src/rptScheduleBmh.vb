' Fills one detail section of the report per document: the document id read from txtDocID drives
' queries over one OleDb connection that is opened and closed within a single Format event. Up to
' four legal-description rows are each turned into text by filling a configurable template, and
' each fills its own text box by its Sort value. The first assessor number returned becomes the
' primary parcel, and the remaining ones are joined into a short list with a marker when some are
' left out. bShowParties must be set before the report runs, because each Format reads it.
Imports System.Data.OleDb

Namespace BrateNo
Partial Public Class rptScheduleBmh
    Inherits DataDynamics.ActiveReports.ActiveReport

    Friend WithEvents txtMoreAssessor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddAssessor As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label160 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line52 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label161 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' Read on every detail format: True shows the grantor and grantee labels and fields, False
    ''' hides all four.
    ''' </summary>
    Public bShowParties As Boolean
    ''' <summary>
    ''' The record date of the document the report was opened over, when it was.
    ''' </summary>
    Public dtRecordDate As Date

    ''' <summary>
    ''' Runs each time the detail section formats, so every query repeats per detail pass; its only
    ''' input is the text already bound in txtDocID.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim sSQL As String
        Dim cnn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim rs As OleDbDataReader = Nothing
        Dim sLegal1 As String
        Dim sLegal2 As String
        Dim sLegal3 As String
        Dim sLegal4 As String
        Dim sJurisCode As String = ""
        Dim dInstrumentDate As Date
        Dim sPrimaryAssessor As String
        Dim lDocID As Integer
        Dim iDeedClass As Integer
        Dim i As Integer
        Dim sPlat As String
        Dim sBlock As String
        Dim sLot As String
        Dim sCity As String
        Dim sTwp As String
        Dim sRge As String
        Dim sSec As String
        Dim sLegal As String
        Dim sCustom1 As String
        Dim sCustom2 As String
        Dim sCustom3 As String
        Dim sNotes As String
        Dim sLoadLegal As String
        Dim sTemp As String
        Dim colParcels As New Collection
        Dim sParcel As String = ""
        Dim sAddAssessor As String = ""
        Dim bMoreAssessor As Boolean = False
        Dim bAddAssessor As Boolean = False

        ' Val yields 0 for blank or non-numeric text, so every query then looks up DocID 0 and the
        ' boxes come out empty.
        lDocID = Val(txtDocID.Text)
        ' CInt throws here, before the Try, when the option is not numeric, so no connection has
        ' been opened yet.
        iDeedClass = CInt(GetOption("deed_class_bx"))

        Try
        cnn.ConnectionString = DBConStr
        cnn.Open()
        cmd.Connection = cnn

        If bShowParties = True Then
            Label158.Visible = True
            txtGrantor.Visible = True
            Label159.Visible = True
            txtGrantee.Visible = True
        Else
            Label158.Visible = False
            txtGrantor.Visible = False
            Label159.Visible = False
            txtGrantee.Visible = False
        End If

        txtCounty.Text = GetOption("county_name") & " " & GetOption("office_name")

        'fetch legals
        sSQL = "SELECT Legals.Block, Legals.Lot, Legals.Twp, Legals.Rge, Legals.Sec, Legals.Legal, Legals.Notes, Legals.Sort, Legals.Custom1, Legals.Custom2, Legals.Custom3, SubdivisionName, CityName, JurisdictionCode FROM Legals " & _
                "LEFT JOIN Subdivisions ON Legals.SubdivisionID = Subdivisions.SubdivisionID " & _
                "LEFT JOIN Cities ON Legals.CityID = Cities.CityID " & _
                "LEFT JOIN Jurisdictions ON Subdivisions.JurisdictionID = Jurisdictions.JurisdictionID " & _
                "WHERE Legals.DocID = " & lDocID & " AND Legals.Sort <= 4 ORDER BY Sort"
        ' The left joins keep legal rows that have no subdivision or city; the jurisdiction code
        ' comes through the subdivision, so it is empty when there is no subdivision.
        cmd.CommandText = SQLCompat(sSQL)
        rs = cmd.ExecuteReader

        Do While rs.Read

            ' The template is read fresh for each row, and each [token] is replaced by its label
            ' option plus the field value, or removed. Trim touches only the ends, so inner gaps
            ' stay: with "[lot] [block] [sub]", Lot 5, no block, and labels "Lot " and "Sub: ",
            ' the result is "Lot 5  Sub: X".
            sTemp = GetOption("bxLegalFormat")

            'lot
            If rs.Item("Lot") & "" <> "" Then
                ' Concatenating with "" turns a DBNull field into "", so null and empty values
                ' both drop the token and its label.
                sLoadLegal = GetOption("bx_lbl_lot") & rs.Item("Lot")
            Else
                sLoadLegal = ""
            End If
            sTemp = Trim(sTemp.Replace("[lot]", sLoadLegal))

            'block
            If rs.Item("Block") & "" <> "" Then
                sBlock = GetOption("bx_lbl_block") & rs.Item("Block")
            Else
                sBlock = ""
            End If
            sTemp = Trim(sTemp.Replace("[block]", sBlock))

            'subdivision
            If rs.Item("SubdivisionName") & "" <> "" Then
                sPlat = GetOption("bx_lbl_sub") & rs.Item("SubdivisionName")
            Else
                sPlat = ""
            End If
            sTemp = Trim(sTemp.Replace("[sub]", sPlat))

            'city
            If rs.Item("CityName") & "" <> "" Then
                sCity = GetOption("bx_lbl_city") & rs.Item("CityName")
            Else
                sCity = ""
            End If
            sTemp = Trim(sTemp.Replace("[city]", sCity))

            'twp
            If rs.Item("Twp") & "" <> "" Then
                sTwp = GetOption("bx_lbl_twp") & rs.Item("Twp")
            Else
                sTwp = ""
            End If
            sTemp = Trim(sTemp.Replace("[twp]", sTwp))

            'rge
            If rs.Item("rge") & "" <> "" Then
                sRge = GetOption("bx_lbl_rge") & rs.Item("Rge")
            Else
                sRge = ""
            End If
            sTemp = Trim(sTemp.Replace("[rge]", sRge))

            'sec
            If rs.Item("Sec") & "" <> "" Then
                sSec = GetOption("bx_lbl_sec") & rs.Item("Sec")
            Else
                sSec = ""
            End If
            sTemp = Trim(sTemp.Replace("[sec]", sSec))

            'legal
            If rs.Item("Legal") & "" <> "" Then
                sLegal = GetOption("bx_lbl_legal") & rs.Item("Legal")
            Else
                sLegal = ""
            End If
            sTemp = Trim(sTemp.Replace("[legal]", sLegal))

            'custom1
            If rs.Item("Custom1") & "" <> "" Then
                sCustom1 = GetOption("legal_custom1_label") & rs.Item("Custom1")
            Else
                sCustom1 = ""
            End If
            sTemp = Trim(sTemp.Replace("[custom1]", sCustom1))

            'custom2
            If rs.Item("Custom2") & "" <> "" Then
                sCustom2 = GetOption("legal_custom2_label") & rs.Item("Custom2")
            Else
                sCustom2 = ""
            End If
            sTemp = Trim(sTemp.Replace("[custom2]", sCustom2))

            'custom3
            If rs.Item("Custom3") & "" <> "" Then
                sCustom3 = GetOption("legal_custom3_label") & rs.Item("Custom3")
            Else
                sCustom3 = ""
            End If
            sTemp = Trim(sTemp.Replace("[custom3]", sCustom3))

            'notes
            If rs.Item("notes") & "" <> "" Then
                sNotes = GetOption("bx_lbl_notes") & rs.Item("Notes")
            Else
                sNotes = ""
            End If
            sTemp = Trim(sTemp.Replace("[notes]", sNotes))

            ' Only the Sort 1 row supplies the jurisdiction code. A Sort 4 row's formatted text is
            ' discarded in favour of the bxAdditionalLegal option or a fixed marker. Two rows with
            ' the same Sort overwrite each other, and rows with Sort below 1 are ignored.
            If rs.Item("Sort") = 1 Then
                sLegal1 = sTemp & ""
                sJurisCode = rs.Item("JurisdictionCode") & ""
            ElseIf rs.Item("Sort") = 2 Then
                sLegal2 = sTemp & ""
            ElseIf rs.Item("Sort") = 3 Then
                sLegal3 = sTemp & ""
            ElseIf rs.Item("Sort") = 4 Then
                If GetOption("bxAdditionalLegal") & "" <> "" Then
                    sLegal4 = GetOption("bxAdditionalLegal")
                Else
                    sLegal4 = "*** SEE ATTACHED ***"
                End If
            End If

        Loop
        rs.Close()

        txtJurisCode.Text = sJurisCode
        ' A legal variable with no matching row is still Nothing when assigned here.
        txtLegal1.Text = sLegal1
        txtLegal2.Text = sLegal2
        txtLegal3.Text = sLegal3
        txtLegal4.Text = sLegal4

        'fetch date
        sSQL = "SELECT RecordDateTime from Documents WHERE DocID = " & lDocID
        cmd.CommandText = sSQL
        ' If no document row exists, ExecuteScalar returns Nothing, which converts to the default
        ' Date. A null RecordDateTime cannot convert to Date and throws, which the Finally block
        ' then cleans up after.
        dInstrumentDate = cmd.ExecuteScalar

        'fetch assessor number
        sSQL = "SELECT TOP 1 AssessorNumber FROM AssessorNumbers WHERE DocID = " & lDocID
        ' TOP 1 has no ORDER BY, so the database decides which number counts as primary.
        cmd.CommandText = sSQL
        ' Appending "" maps a missing row or null value to "", so the primary box is blank rather
        ' than failing.
        sPrimaryAssessor = cmd.ExecuteScalar & ""
        txtAssessorNumber.Text = sPrimaryAssessor

        'fetch all other alternate parcel ids
        sSQL = "SELECT AssessorNumber FROM AssessorNumbers WHERE DocID = " & lDocID & " AND AssessorNumber NOT IN(?)"
        cmd.CommandText = sSQL
        ' OleDb binds parameters by position to the ? marker. Every row equal to the primary is
        ' excluded, including repeats of it, and a blank primary excludes blank numbers.
        cmd.Parameters.AddWithValue("@AssessorNumber", sPrimaryAssessor)
        rs = cmd.ExecuteReader
        colParcels.Clear()
        Do While rs.Read
            sParcel = rs.Item("AssessorNumber") & ""
            colParcels.Add(sParcel)
        Loop
        rs.Close()

        If colParcels.Count > 0 Then

            'assessor list
            For Each strParcel In colParcels
                sParcel = strParcel

                ' A parcel is appended only while the joined text is under 20 characters before
                ' the append, so the list can exceed 20. For example, with three 10-character
                ' numbers, the list reaches 22 after two of them, and the third sets the more flag
                ' and stops the loop. The first parcel is always listed.
                If sAddAssessor = "" Then
                    sAddAssessor = sParcel
                    bMoreAssessor = False
                    bAddAssessor = True
                Else
                    If sAddAssessor.Length() < 20 Then
                        sAddAssessor = sAddAssessor & ", " & sParcel
                        bMoreAssessor = False
                        bAddAssessor = True
                    Else
                        bMoreAssessor = True
                        Exit For
                    End If
                End If
            Next
        End If

        ' True exactly when at least one parcel other than the primary was read.
        If bAddAssessor = True Then
            txtAddAssessor.Text = "Additional Parcel Numbers"
        Else
            txtAddAssessor.Text = ""
        End If

        txtAssessorList.Text = sAddAssessor

        'more
        If bMoreAssessor = True Then
            txtMoreAssessor.Text = "*** SEE DOCUMENT FOR MORE PARCEL NUMBERS ***"
        Else
            txtMoreAssessor.Text = ""
        End If

        Finally
            ' Closes a reader left open by an exception during reading, then releases the command
            ' and connection on both success and failure.
            If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
            cmd.Dispose()
            cnn.Close()
            cnn.Dispose()
        End Try
    End Sub

    Private Sub rptScheduleBmh_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim dDateRec As Date

    End Sub

End Class
End Namespace
