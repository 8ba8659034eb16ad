' Shows a four-by-four grid of clickable rectangles and keeps the CurrentLegal dependency property
' in step with a sixteen-entry Boolean array, in both directions. Clicks on a cell, a quarter
' selector or the select-all rectangle change the array. UpdateDisplay then repaints every cell,
' and UpdateCurrentLegal rebuilds the text with GetCurrentLegal, stores it and raises
' LegalUpdated. Setting CurrentLegal from outside runs OnCurrentLegalChanged, which has
' LegalUtil.Util parse the text into a new array and then repaints. The private _CurrentLegal
' field holds the last text known to match the array, and both directions check it so that neither
' parses its own output.
Imports BrateNo.LegalUtil
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Shapes
Imports System.Windows
Imports System.Windows.Media

Namespace BrateNo
Partial Public Class VROOSL
    Inherits UserControl


    ''' <summary>
    ''' Registered with a change callback, so every change to the value, whether through SetValue,
    ''' SetCurrentValue or a binding, goes through OnCurrentLegalChanged.
    ''' </summary>
    Public Shared CurrentLegalProperty As DependencyProperty = _
        DependencyProperty.Register( _
            "CurrentLegal", _
            GetType(String), _
            GetType(VROOSL), _
            New PropertyMetadata(Nothing, AddressOf OnCurrentLegalChanged))

    ''' <summary>
    ''' Parses only when the new text differs from _CurrentLegal, and lets any parsing exception
    ''' propagate after restoring the old text.
    ''' </summary>
    Private Shared Sub OnCurrentLegalChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim oCtl As VROOSL = CType(d, VROOSL)
        Dim sLegal As String = CType(e.NewValue, String)
        ' Text written back by UpdateCurrentLegal already matches the grid.
        If String.Equals(sLegal, oCtl._CurrentLegal) Then Return
        Try
            oCtl.SetCurrentLegal(sLegal)
        Catch ex As Exception
            ' Keep the previous text so it still matches the grid, then report the rejection.
            oCtl.SetCurrentValue(CurrentLegalProperty, oCtl._CurrentLegal)
            Throw
        End Try
        ' Recorded only after parsing succeeded, so a later set to the same text is skipped as
        ' already shown.
        oCtl._CurrentLegal = sLegal
    End Sub

    Public Event LegalUpdated(ByVal legal As String)

    ''' <summary>
    ''' Selection per cell, indexed 0 to 15 row by row: quarter 1 is cells 0, 1, 4, 5; quarter 2 is
    ''' 2, 3, 6, 7; quarter 3 is 8, 9, 12, 13; quarter 4 is 10, 11, 14, 15.
    ''' </summary>
    Private aSectionStatus(15) As Boolean

    ''' <summary>
    ''' Cell rectangles in array order, so _Sections(i) is painted from aSectionStatus(i).
    ''' </summary>
    Private _Sections As New List(Of Rectangle)
    Private _QuarterSelectors As New List(Of Rectangle)
    Private mValue As String
    Private _CurrentLegal As String
    Public Property CurrentLegal() As String
        Get
            ' Reads the dependency property, so it also returns values that came from bindings or
            ' SetCurrentValue.
            Return CType(GetValue(CurrentLegalProperty), String)
        End Get
        Set(value As String)
            ' The grid is rebuilt from the text, but LegalUpdated is not raised, so only clicks
            ' report changes.
            ' If parsing throws, the previous text is kept and the exception reaches the caller.
            SetValue(CurrentLegalProperty, value)
        End Set
    End Property


    ''' <summary>
    ''' InitializeComponent must run first so the named rectangles exist, and CollectRects must fill
    ''' the lists before AddClickHandlers walks them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CollectRects()
        AddClickHandlers()
    End Sub
    Public Sub CollectRects()
        ' The order of these adds fixes which array entry paints which rectangle: Rect01 is entry
        ' 0.
        _Sections.Add(Rect01)
        _Sections.Add(Rect02)
        _Sections.Add(Rect03)
        _Sections.Add(Rect04)
        _Sections.Add(Rect05)
        _Sections.Add(Rect06)
        _Sections.Add(Rect07)
        _Sections.Add(Rect08)
        _Sections.Add(Rect09)
        _Sections.Add(Rect10)
        _Sections.Add(Rect11)
        _Sections.Add(Rect12)
        _Sections.Add(Rect13)
        _Sections.Add(Rect14)
        _Sections.Add(Rect15)
        _Sections.Add(Rect16)


        _QuarterSelectors.Add(RectSel01)
        _QuarterSelectors.Add(RectSel02)
        _QuarterSelectors.Add(RectSel03)
        _QuarterSelectors.Add(RectSel04)

    End Sub
    Private Function AddClickHandlers()


        For Each r As Rectangle In _Sections
            AddHandler r.MouseDown, AddressOf SectionClicked
        Next
        For Each r As Rectangle In _QuarterSelectors
            AddHandler r.MouseDown, AddressOf QuarterClicked
        Next

        AddHandler RectSelAll.MouseDown, AddressOf AllClicked
    End Function
    Private Sub SectionClicked(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
        ' Any exception in a click handler is discarded, so changes made before the failing step
        ' stay and nothing is reported.
        Try
            Dim oRect As Rectangle = sender
            ' The Tag is read as a 1-based cell number, so Tag 6 toggles array entry 5.
            Dim lSixteenth As Integer = oRect.Tag
            SetSixteenthStatus(lSixteenth - 1, Not SectionSelected(lSixteenth - 1))

            UpdateDisplay()

            UpdateCurrentLegal()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub QuarterClicked(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
        Try
            Dim oRect As Rectangle = sender
            ' Here the Tag is used unchanged as a quarter number 1 to 4. If any of the quarter's
            ' four cells is clear, the whole quarter is selected; only a fully selected quarter is
            ' cleared.
            Dim lQuarter As Integer = oRect.Tag
            SetQuadStatus(lQuarter, Not QuadSelected(lQuarter))

            UpdateDisplay()

            UpdateCurrentLegal()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AllClicked(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
        Try
            ' Clears every cell only when all sixteen are selected; with even one cell clear, all
            ' sixteen become selected.
            Dim bSelect As Boolean = Not AllSelected()

            For i As Integer = 1 To 4
                SetQuadStatus(i, bSelect)
            Next

            UpdateDisplay()

            UpdateCurrentLegal()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Repaints all sixteen cells from the array each time, looking up the SelectedFill and
    ''' NormalFill brushes in the control's resources.
    ''' </summary>
    Private Function UpdateDisplay()
        For i As Integer = 0 To 15
            If aSectionStatus(i) Then
                _Sections(i).Fill = CType(Resources.Item("SelectedFill"), Brush)
            Else
                _Sections(i).Fill = CType(Resources.Item("NormalFill"), Brush)
            End If
        Next
    End Function
    Private Function UpdateCurrentLegal()
        ' Writes the field before the property, so the text is not parsed back into the grid.
        _CurrentLegal = GetCurrentLegal()
        SetCurrentValue(CurrentLegalProperty, _CurrentLegal)

        ' Raised after the property is set, so handlers reading CurrentLegal already see the new
        ' text.
        RaiseEvent LegalUpdated(_CurrentLegal)
    End Function
    ''' <summary>
    ''' Replaces the whole array with the parsed result and repaints; it neither updates
    ''' _CurrentLegal nor raises LegalUpdated, leaving that to its caller.
    ''' </summary>
    Private Function SetCurrentLegal(ByVal legal As String)
        Dim oUtil As New LegalUtil.Util
        aSectionStatus = oUtil.GetLegalMatrix(legal)
        UpdateDisplay()

    End Function
    ''' <summary>
    ''' Builds a comma-separated list from the largest blocks down: ALL, then one half, then single
    ''' quarters, then halves and single cells inside quarters that are not complete. With quarters
    ''' 1, 2 and 3 selected the result is "N2, SW4"; with only cells 10 and 11 it is "N2SE4"; with
    ''' nothing selected it is empty.
    ''' </summary>
    Private Function GetCurrentLegal() As String
        Dim sRet As String = ""

        Dim applyToCol As New Collection
        Dim sixteenthBlocks(3) As Long

        ' Digits appended to the letters: "2" after N, S, W or E and "4" after NW, NE, SW or SE.
        Dim NotationQuarter As String = "2"
        Dim NotationQuarterQuarter As String = "4"

        If AllSelected() Then applyToCol.Add("ALL")

        'Check for quarters
        If Not AllSelected() Then
            ' Only the first matching pair is named, so N or S wins over W or E, and three
            ' selected quarters produce a single half.
            If QuadSelected(1) And QuadSelected(2) Then
                applyToCol.Add("N" & NotationQuarter)
            ElseIf QuadSelected(3) And QuadSelected(4) Then
                applyToCol.Add("S" & NotationQuarter)
            ElseIf QuadSelected(1) And QuadSelected(3) Then
                applyToCol.Add("W" & NotationQuarter)
            ElseIf QuadSelected(2) And QuadSelected(4) Then
                applyToCol.Add("E" & NotationQuarter)
            End If
        End If

        'Check for half-quarters
        If QuadSelected(1) And Not QuadSelected(2) Then
            If Not QuadSelected(3) Or (QuadSelected(3) And QuadSelected(4)) Then _
                applyToCol.Add("NW" & NotationQuarterQuarter)
        End If
        If QuadSelected(2) And Not QuadSelected(1) Then
            If Not QuadSelected(4) Or (QuadSelected(3) And QuadSelected(4)) Then _
                applyToCol.Add("NE" & NotationQuarterQuarter)
        End If

        If QuadSelected(3) And Not QuadSelected(4) Then
            If Not QuadSelected(1) Or (QuadSelected(1) And QuadSelected(2)) Then _
                applyToCol.Add("SW" & NotationQuarterQuarter)
        End If
        If QuadSelected(4) And Not QuadSelected(3) Then
            If Not QuadSelected(2) Or (QuadSelected(1) And QuadSelected(2)) Then _
                applyToCol.Add("SE" & NotationQuarterQuarter)
        End If
        'Check for sixteenths
        For lQuad As Long = 1 To 4
            ' Complete quarters were named above, so cells are examined only in quarters that are
            ' not fully selected, using the same half and single-quarter rules on the quarter's
            ' four cells.
            If Not QuadSelected(lQuad) Then
                Dim Offset As Long
                Dim Notation As String
                Select Case lQuad
                    Case 1
                        Notation = "NW" & NotationQuarterQuarter
                        Offset = 0
                    Case 2
                        Notation = "NE" & NotationQuarterQuarter
                        Offset = 2
                    Case 3
                        Notation = "SW" & NotationQuarterQuarter
                        Offset = 8
                    Case 4
                        Notation = "SE" & NotationQuarterQuarter
                        Offset = 10
                End Select

                ' Indices of the quarter's NW, NE, SW and SE cells; for quarter 3, offset 8 gives
                ' 8, 9, 12 and 13.
                sixteenthBlocks(0) = 0 + Offset
                sixteenthBlocks(1) = 1 + Offset
                sixteenthBlocks(2) = 4 + Offset
                sixteenthBlocks(3) = 5 + Offset

                ' Each name is the cell-level part followed by the quarter's label, so N2 in the
                ' NW4 quarter gives N2NW4.
                If SectionSelected(sixteenthBlocks(0)) And SectionSelected(sixteenthBlocks(1)) Then
                    applyToCol.Add("N" & NotationQuarter & Notation)
                ElseIf SectionSelected(sixteenthBlocks(2)) And SectionSelected(sixteenthBlocks(3)) Then
                    applyToCol.Add("S" & NotationQuarter & Notation)
                ElseIf SectionSelected(sixteenthBlocks(0)) And SectionSelected(sixteenthBlocks(2)) Then
                    applyToCol.Add("W" & NotationQuarter & Notation)
                ElseIf SectionSelected(sixteenthBlocks(1)) And SectionSelected(sixteenthBlocks(3)) Then
                    applyToCol.Add("E" & NotationQuarter & Notation)
                End If

                If SectionSelected(sixteenthBlocks(0)) And Not SectionSelected(sixteenthBlocks(1)) Then
                    If Not SectionSelected(sixteenthBlocks(2)) Or (SectionSelected(sixteenthBlocks(2)) And _
                                           SectionSelected(sixteenthBlocks(3))) Then _
                        applyToCol.Add("NW" & NotationQuarterQuarter & Notation)
                End If
                If SectionSelected(sixteenthBlocks(1)) And Not SectionSelected(sixteenthBlocks(0)) Then
                    If Not SectionSelected(sixteenthBlocks(3)) Or _
                        (SectionSelected(sixteenthBlocks(2)) And _
                         SectionSelected(sixteenthBlocks(3))) Then _
                        applyToCol.Add("NE" & NotationQuarterQuarter & Notation)
                End If

                If SectionSelected(sixteenthBlocks(2)) And Not SectionSelected(sixteenthBlocks(3)) Then
                    If Not SectionSelected(sixteenthBlocks(0)) Or _
                        (SectionSelected(sixteenthBlocks(0)) And SectionSelected(sixteenthBlocks(1))) Then _
                        applyToCol.Add("SW" & NotationQuarterQuarter & Notation)
                End If
                If SectionSelected(sixteenthBlocks(3)) And Not SectionSelected(sixteenthBlocks(2)) Then
                    If Not SectionSelected(sixteenthBlocks(1)) Or _
                        (SectionSelected(sixteenthBlocks(0)) And SectionSelected(sixteenthBlocks(1))) Then _
                        applyToCol.Add("SE" & NotationQuarterQuarter & Notation)
                End If
            End If
        Next

        ' Items keep the order they were added in and are joined with a comma and a space.
        For Each s As String In applyToCol
            If sRet.Length > 0 Then sRet = sRet & ", "
            sRet = sRet & s
        Next


        Return sRet
    End Function
    Private Function AllSelected() As Boolean
        Dim bRet As Boolean = True

        ' Stops at the first clear cell.
        For l As Long = 0 To 15
            If Not aSectionStatus(l) Then
                bRet = False
                Exit For
            End If
        Next

        Return bRet
    End Function
    ''' <summary>
    ''' True only when all four cells of quarter lQuad are selected; any value other than 1 to 4
    ''' leaves Offset at 0 and tests quarter 1.
    ''' </summary>
    Private Function QuadSelected(ByVal lQuad As Long) As Boolean
        With Me
            Dim bRet As Boolean = True

            Dim sb(3) As Long
            Dim Offset As Long

            sb(0) = 0
            sb(1) = 1
            sb(2) = 4
            sb(3) = 5

            Select Case lQuad
                Case 1
                    Offset = 0
                Case 2
                    Offset = 2
                Case 3
                    Offset = 8
                Case 4
                    Offset = 10
            End Select

            For l As Long = 0 To 3
                sb(l) = sb(l) + Offset
                If Not aSectionStatus(sb(l)) Then
                    bRet = False
                    Exit For
                End If
            Next

            Return bRet
        End With
    End Function
    Private Function SectionSelected(ByVal lSection As Long) As Boolean
        Return aSectionStatus(lSection)
    End Function
    ''' <summary>
    ''' Changes only the array, without repainting or updating CurrentLegal, so QuarterClicked and
    ''' AllClicked follow it with UpdateDisplay and UpdateCurrentLegal. Values other than 1 to 4 act
    ''' on quarter 1.
    ''' </summary>
    Public Sub SetQuadStatus(ByVal lQuad As Long, ByVal lStatus As Boolean)
        Dim Offset As Long
        Dim sb(3) As Long

        sb(0) = 0
        sb(1) = 1
        sb(2) = 4
        sb(3) = 5

        Select Case lQuad
            Case 1
                Offset = 0
            Case 2
                Offset = 2
            Case 3
                Offset = 8
            Case 4
                Offset = 10
        End Select

        For l As Long = 0 To 3
            sb(l) = sb(l) + Offset
            Call SetSixteenthStatus(sb(l), lStatus)
        Next
    End Sub
    ''' <summary>
    ''' iQuarter is 1 to 4 and iQuarterQuarter is 0 to 3 in the order NW, NE, SW, SE. For example,
    ''' quarter 3 with quarter-quarter 1 gives 1 + 8 = cell 9. An iQuarterQuarter outside 0 to 3
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub SetQuarterQuarterStatus(ByVal iQuarter As Integer, _
                                       ByVal iQuarterQuarter As Integer, _
                                       ByVal bStatus As Boolean)
        Dim Offset As Long
        Dim sb(3) As Long

        sb(0) = 0
        sb(1) = 1
        sb(2) = 4
        sb(3) = 5

        Select Case iQuarter - 1
            Case 0
                Offset = 0
            Case 1
                Offset = 2
            Case 2
                Offset = 8
            Case 3
                Offset = 10
        End Select

        sb(iQuarterQuarter) = sb(iQuarterQuarter) + Offset

        SetSixteenthStatus(sb(iQuarterQuarter), bStatus)
    End Sub
    ''' <summary>
    ''' Writes one array entry; an index outside 0 to 15 throws IndexOutOfRangeException, and
    ''' nothing is repainted or reported.
    ''' </summary>
    Public Sub SetSixteenthStatus(ByVal iSixteenth As Integer, ByVal bStatus As Boolean)
        aSectionStatus(iSixteenth) = bStatus
    End Sub

End Class
End Namespace
