' Displays a section template as four 3-by-3 grids of labels, one grid per quarter of a section.
' On load, each quarter's table panel gets nine labels, which are also stored row-major in a
' per-quarter array. SetLabel writes into those arrays, so the load step must run before it.
' ShowTemplate fetches a township, range and section's template row from the database and routes
' each quarter's numbered columns through SetLabel. ClearTemplate blanks every cell.
Imports System.Data.SqlClient

Namespace BrateNo
Public Class GovLotLookup
    ''' <summary>
    ''' Each array has ten slots, but only indexes 0 through 8 are filled, one per grid cell in
    ''' row-major order.
    ''' </summary>
    Private _NWLabels(0 To 9) As Label
    Private _NELabels(0 To 9) As Label
    Private _SWLabels(0 To 9) As Label
    Private _SELabels(0 To 9) As Label

    Private Sub GovLotLookup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddRowsAndColumns()
    End Sub

    Private Sub AddRowsAndColumns()
        Dim position As Integer
        Dim labelArray As System.Array
        Dim tableLayoutPanel As TableLayoutPanel = Nothing
        Dim newLabel As Label

        ' Layout is suspended while 36 labels are added, so the form lays out once at
        ' ResumeLayout.
        Me.SuspendLayout()

        For quarter As Integer = 1 To 4
            Select Case quarter
                Case 1
                    tableLayoutPanel = Me.TableNW
                    labelArray = Me._NWLabels
                Case 2
                    tableLayoutPanel = Me.TableNE
                    labelArray = Me._NELabels
                Case 3
                    tableLayoutPanel = Me.TableSW
                    labelArray = Me._SWLabels
                Case 4
                    tableLayoutPanel = Me.TableSE
                    labelArray = Me._SELabels
            End Select

            For row As Integer = 1 To 3
                For col As Integer = 1 To 3
                    ' Row-major slot number from 1 to 9. For example, row 2, column 3 gives 3 + 3
                    ' = 6, which is stored at index 5.
                    position = col + (row - 1) * 3

                    newLabel = New Label()
                    newLabel.Text = ""
                    newLabel.Font = New Font(newLabel.Font, FontStyle.Bold)
                    newLabel.ForeColor = Color.White
                    newLabel.Dock = DockStyle.Fill
                    newLabel.TextAlign = ContentAlignment.MiddleCenter
                    tableLayoutPanel.Controls.Add(newLabel)
                    tableLayoutPanel.SetCellPosition(newLabel, New TableLayoutPanelCellPosition(col - 1, row - 1))
                    labelArray(position - 1) = newLabel
                Next

            Next
        Next

        Me.ResumeLayout()
    End Sub

    Private Sub SetLabel(ByVal quarter As Integer, ByVal index As Integer, ByVal text As String)
        Dim position As Integer
        Dim labelArray As System.Array

        ' Each table lists the template index shown in each grid cell, read row-major, so an
        ' index's position in its table is the label slot it goes to.
        Dim northEast() As Integer = {9, 5, 6, 7, 1, 2, 8, 3, 4}
        Dim northWest() As Integer = {5, 6, 9, 1, 2, 7, 3, 4, 8}
        Dim southEast() As Integer = {7, 1, 2, 8, 3, 4, 9, 5, 6}
        Dim southWest() As Integer = {1, 2, 7, 3, 4, 8, 5, 6, 9}

        Select Case quarter
            Case 1
                ' For example, index 1 in quarter 1 is found at position 4, the centre cell. An
                ' index missing from the table gives -1, which is outside the label array.
                position = Array.IndexOf(northEast, index)
                labelArray = _NWLabels
            Case 2
                position = Array.IndexOf(northWest, index)
                labelArray = _NELabels
            Case 3
                position = Array.IndexOf(southEast, index)
                labelArray = _SWLabels
            Case 4
                position = Array.IndexOf(southWest, index)
                labelArray = _SELabels
        End Select

        CType(labelArray(position), Label).Text = text

    End Sub

    Public Sub ShowTemplate(ByVal township As String, ByVal range As String, ByVal section As String)
        Dim connection As New SqlConnection(My.Settings.PrimaryConnectionString)
        Dim command As New SqlCommand()
        Dim reader As SqlDataReader
        Dim quarters As New List(Of String)
        Dim quarter As Integer = 0

        Me.SuspendLayout()

        quarters.Add("NW")
        quarters.Add("NE")
        quarters.Add("SW")
        quarters.Add("SE")

        connection.Open()
        command.Connection = connection
        ' Only the first matching row is read. Its columns are read by quarter prefix plus number,
        ' such as NW1 through SE8.
        command.CommandText = "SELECT SectionTemplates.* FROM SectionTemplates " & _
                              "INNER JOIN TRS ON SectionTemplates.SectionTemplateID = " & _
                                                "TRS.SectionTemplateID " & _
                              "WHERE Township = @township AND Range = @range AND Section = @section"
        command.Parameters.AddWithValue("@township", township)
        command.Parameters.AddWithValue("@range", range)
        command.Parameters.AddWithValue("@section", section)
        reader = command.ExecuteReader

        If reader.Read() Then

            For Each q As String In quarters

                ' Quarter numbers 1 to 4 follow the list order NW, NE, SW, SE, matching the cases
                ' in SetLabel.
                quarter += 1
                ' Only indices 1 to 8 are read, so the cell whose table entry is 9 keeps whatever
                ' text it already had.
                For i As Integer = 1 To 8
                    SetLabel(quarter, i, reader(q & i).ToString())
                Next

            Next

        Else
            ' When no section matches, all four grids are left blank.
            ClearTemplate()
        End If

        reader.Close()
        command.Dispose()
        connection.Close()
        connection.Dispose()

        Me.ResumeLayout()
    End Sub

    Public Sub ClearTemplate()
        For quarter As Integer = 1 To 4
            ' Runs through 9 so that every cell is emptied, including the one ShowTemplate never
            ' writes.
            For i As Integer = 1 To 9
                SetLabel(quarter, i, "")
            Next
        Next
    End Sub

End Class
End Namespace
