' Search-criteria panel that turns button clicks and selection changes into events for an outside
' listener. The Clear button resets only the date, document-number and party fields. The Legal
' value is kept in step both ways with Vroosl: edits here go to its CurrentLegal, and its
' LegalUpdated event writes back into the control. The extended-field-set combo sends its selected
' item, cast to ExtendedFieldSetDetail, through its own event.
Imports Telerik.Windows.Controls
Imports System.Windows
Imports System.Windows.Controls
Namespace BrateNo
Partial Public Class SearchCriteria

    ''' <summary>
    ''' All but ExtendedFieldSetChanged carry no data, so listeners read the current values from the
    ''' panel's controls themselves.
    ''' </summary>
    Public Event SearchRequested()
    Public Event CityChanged()
    Public Event InstrumentTypesLoadRequest()
    Public Event InstrumentGroupsLoadRequest()
    Public Event BookTypesLoadRequest()
    Public Event ExtendedFieldSetChanged(fieldSet As ExtendedFieldSetDetail)

#Region "Search"

    Private Sub SearchButton_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles SearchButton.Click
        RaiseEvent SearchRequested()
    End Sub

    Private Sub CityCombo_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles CityCombo.SelectionChanged
        RaiseEvent CityChanged()
    End Sub
    ''' <summary>
    ''' Each radio button only asks a listener to load its list; the panel loads nothing itself.
    ''' </summary>
    Private Sub InstrumentTypeRadio_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles InstrumentTypeRadio.Click
        RaiseEvent InstrumentTypesLoadRequest()
    End Sub

    Private Sub InstrumentGroupRadio_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles InstrumentGroupRadio.Click
        RaiseEvent InstrumentGroupsLoadRequest()
    End Sub

    Private Sub BookTypeRadio_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles BookTypeRadio.Click
        RaiseEvent BookTypesLoadRequest()
    End Sub

    ''' <summary>
    ''' Dates go to no selection, masks to empty and both party type combos to Both; city, legal,
    ''' radios and extended field set keep their values.
    ''' </summary>
    Friend Sub ClearCriteria()
        RecordDateFrom.SelectedDate = Nothing
        RecordDateTo.SelectedDate = Nothing
        DocNumberFrom.MaskedText = ""
        DocNumberTo.MaskedText = ""
        Party1TextBox.MaskedText = ""
        Party1TypeCombo.Text = "Both"
        Party2TextBox.MaskedText = ""
        Party2TypeCombo.Text = "Both"
    End Sub

    Private Sub ClearButton_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles ClearButton.Click
        ClearCriteria()
    End Sub

    Private Sub Legal_ValueChanged(sender As System.Object, e As Telerik.Windows.RadRoutedEventArgs) Handles Legal.ValueChanged
        Vroosl.CurrentLegal = Me.Legal.Value
    End Sub

    Private Sub Vroosl_LegalUpdated(newLegal As String) Handles Vroosl.LegalUpdated
        Me.Legal.Value = newLegal
    End Sub

    Private Sub ExtendedFieldSetCombo_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles ExtendedFieldSetCombo.SelectionChanged
        Try
            ' An empty selection casts to Nothing, so handlers receive Nothing; a non-detail item
            ' throws and is passed on.
            Dim fieldSet As ExtendedFieldSetDetail = DirectCast(ExtendedFieldSetCombo.SelectedItem, ExtendedFieldSetDetail)
            RaiseEvent ExtendedFieldSetChanged(fieldSet)
        Catch ex As Exception
            ' This also passes on exceptions from ExtendedFieldSetChanged handlers, since they run
            ' inside RaiseEvent.
            Throw
        End Try

    End Sub

#End Region

End Class
End Namespace
