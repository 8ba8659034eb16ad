Imports System.Windows

Namespace BrateNo
''' <summary>
''' The document search of frmDocSearch: the criteria panel, and the results it finds through
''' DocSearchEngine. OnShowCriteria and OnShowResults tell the host which of the two shows.
''' </summary>
Partial Public Class DocumentSearch

    Public Event OnShowCriteria()
    Public Event OnShowResults()

    Private WithEvents _engine As DocSearchEngine

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Criteria_SearchRequested() Handles Criteria.SearchRequested
        _engine = New DocSearchEngine

        With Criteria
            If .RecordDateFrom.SelectedDate.HasValue Or .RecordDateTo.SelectedDate.HasValue Then
                Dim startDate As Date = If(.RecordDateFrom.SelectedDate, Date.MinValue)
                ' The end date takes in the whole of its day.
                Dim endDate As Date = If(.RecordDateTo.SelectedDate, Date.MaxValue.Date).AddDays(1).AddSeconds(-1)
                _engine.AddRecordRangeFilter(startDate, endDate)
            End If

            If .DocNumberFrom.MaskedText <> "" Then
                _engine.AddDocNumberRange(.DocNumberFrom.MaskedText, If(.DocNumberTo.MaskedText <> "", .DocNumberTo.MaskedText, .DocNumberFrom.MaskedText))
            End If

            _engine.AddPartyFilter(.Party1TextBox.MaskedText & "", PartyTypeOf(.Party1TypeCombo.Text), SearchType.BeginsWith)
            _engine.AddPartyFilter(.Party2TextBox.MaskedText & "", PartyTypeOf(.Party2TypeCombo.Text), SearchType.BeginsWith)

            If .Legal.Value & "" <> "" Then _engine.AddLegalDescFilter(.Legal.Value)
        End With

        Me.Cursor = System.Windows.Input.Cursors.Wait
        _engine.StartQuery()
    End Sub

    Private Shared Function PartyTypeOf(ByVal text As String) As PartyType
        Select Case text
            Case "Grantor" : Return PartyType.Grantor
            Case "Grantee" : Return PartyType.Grantee
            Case Else : Return PartyType.Both
        End Select
    End Function

    Private Sub _engine_QueryComplete(ByVal results As IList) Handles _engine.QueryComplete
        Me.Cursor = Nothing
        ResultsGrid.ItemsSource = results
        ResultsText.Text = results.Count & " document(s) found"
        ShowResults()
    End Sub

    Private Sub NewSearchButton_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles NewSearchButton.Click
        ShowCriteria()
    End Sub

    Public Sub ShowCriteria()
        ResultsPanel.Visibility = Visibility.Collapsed
        Criteria.Visibility = Visibility.Visible
        RaiseEvent OnShowCriteria()
    End Sub

    Public Sub ShowResults()
        Criteria.Visibility = Visibility.Collapsed
        ResultsPanel.Visibility = Visibility.Visible
        RaiseEvent OnShowResults()
    End Sub
End Class
End Namespace
