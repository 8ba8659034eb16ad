' Lets the user pick a township, range and section from lists built from the TRS table, then shows
' the matching government lot template and its name. Load fills the three combo boxes once. After
' that, a text change in any box re-runs LoadTRS with the current texts of all three boxes.
Imports System.Transactions
Imports System.Linq

Namespace BrateNo
Public Class frmGovernmentLotLookup

    Private Sub frmGovernmentLotLookup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MyWindowSaver.Attach(Me)
        LoadLists()
    End Sub

    Private Sub LoadLists()

        Dim db As New ServerDataDC

        Dim twps = From Township In db.TRS Select Township.Township Distinct
        Dim hldTwps As New List(Of Int32)
        For Each d In twps.OrderBy(Function(Township) Township)
            hldTwps.Add(Int32.Parse(d))
        Next
        ' Sorting the parsed integers gives numeric order (9 before 10), which the string OrderBy
        ' above does not.
        hldTwps.Sort()
        Me.cboTownship.DataSource = hldTwps

        Dim ranges = From Range In db.TRS Select Range.Range Distinct
        Dim hldrngs As New List(Of Int32)
        For Each d In ranges.OrderBy(Function(Range) Range)
            hldrngs.Add(Int32.Parse(d))
        Next
        hldrngs.Sort()
        Me.cboRange.DataSource = hldrngs

        Dim sects = From Section In db.TRS Select Section.Section Distinct
        Dim hldSects As New List(Of Int32)
        ' Unlike the other two lists, these values are not pre-ordered as strings, so only the
        ' numeric Sort orders them.
        For Each s In sects
            hldSects.Add(Int32.Parse(s))
        Next
        hldSects.Sort()
        Me.cboSection.DataSource = hldSects

    End Sub

    Private Sub UpdateSelected()
        ' All three texts are always passed together, even when only one box changed.
        LoadTRS(Me.cboTownship.Text, Me.cboRange.Text, Me.cboSection.Text)
    End Sub


    Public Sub LoadTRS(ByVal Township As String, ByVal Range As String, ByVal Section As String)

        GovLotLookup.ShowTemplate(Township, Range, Section)

        Dim db As New ServerDataDC
        ' SingleOrDefault gives Nothing when no TRS row matches and throws when more than one row
        ' shares this township, range and section.
        Dim s = (From t As TRS In db.TRS Where _
                  t.Township = Township And _
                  t.Range = Range And _
                  t.Section = Section).Select(Function(t) t.SectionTemplate).SingleOrDefault
        ' With no matching row, the caption is blanked rather than keeping the previous name.
        If s IsNot Nothing Then
            lblCaption.Text = s.Name
        Else
            lblCaption.Text = ""
        End If

    End Sub

    Private Sub cboTownship_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTownship.TextChanged
        UpdateSelected()
    End Sub

    Private Sub cboRange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRange.TextChanged
        UpdateSelected()
    End Sub

    Private Sub cboSection_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSection.TextChanged
        UpdateSelected()
    End Sub

End Class
End Namespace
