Imports System.Drawing.Drawing2D

Namespace BrateNo
''' <summary>
''' Clickable quarter-quarter grid of a section: 4 x 4 cells numbered row by row from the
''' north-west corner, as LegalUtil.Util reads them. A click on a cell turns that sixteenth on or
''' off, one on the selector in the middle of a quarter turns the quarter, and one where the
''' gutters cross turns the whole section. Value is the legal text ("NE4", "N2SW4", "ALL" ...);
''' setting it redraws the grid without raising ValueChanged, which only clicks raise.
''' </summary>
Public Class ctlLegalGrid
    Inherits UserControl

    Public Event ValueChanged()

    Private _cells(15) As Boolean
    Private _value As String = ""
    Private _color1 As Color = Color.White
    Private _color2 As Color = Color.Gainsboro
    Private _activeColor1 As Color = Color.LightSteelBlue
    Private _activeColor2 As Color = Color.SteelBlue
    Private _selectorColor As Color = Color.LightGray
    Private _gutterWidth As Integer = 4
    Private _selectorSize As Integer = 70

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
    End Sub

#Region "Properties"

    Public Property Value() As String
        Get
            Return _value
        End Get
        Set(ByVal value As String)
            _value = If(value, "")
            _cells = New LegalUtil.Util().GetLegalMatrix(_value)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' True when no sixteenth is selected.
    ''' </summary>
    Public ReadOnly Property IsBlank() As Boolean
        Get
            Return Array.IndexOf(_cells, True) < 0
        End Get
    End Property

    Public Property Color1() As Color
        Get
            Return _color1
        End Get
        Set(ByVal value As Color)
            _color1 = value
            Invalidate()
        End Set
    End Property

    Public Property Color2() As Color
        Get
            Return _color2
        End Get
        Set(ByVal value As Color)
            _color2 = value
            Invalidate()
        End Set
    End Property

    Public Property ActiveColor1() As Color
        Get
            Return _activeColor1
        End Get
        Set(ByVal value As Color)
            _activeColor1 = value
            Invalidate()
        End Set
    End Property

    Public Property ActiveColor2() As Color
        Get
            Return _activeColor2
        End Get
        Set(ByVal value As Color)
            _activeColor2 = value
            Invalidate()
        End Set
    End Property

    Public Property SelectorColor() As Color
        Get
            Return _selectorColor
        End Get
        Set(ByVal value As Color)
            _selectorColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Width in pixels of the gaps between the quarters.
    ''' </summary>
    Public Property GutterWidth() As Integer
        Get
            Return _gutterWidth
        End Get
        Set(ByVal value As Integer)
            _gutterWidth = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Size of a quarter's selector, in percent of a cell.
    ''' </summary>
    Public Property SelectorSize() As Integer
        Get
            Return _selectorSize
        End Get
        Set(ByVal value As Integer)
            _selectorSize = Math.Max(0, value)
            Invalidate()
        End Set
    End Property

#End Region

#Region "Layout"

    Private Function CellRect(ByVal index As Integer) As Rectangle
        Dim col As Integer = index Mod 4, row As Integer = index \ 4
        Dim cw As Integer = (ClientSize.Width - _gutterWidth - 1) \ 4
        Dim ch As Integer = (ClientSize.Height - _gutterWidth - 1) \ 4
        Dim x As Integer = col * cw + If(col >= 2, _gutterWidth, 0)
        Dim y As Integer = row * ch + If(row >= 2, _gutterWidth, 0)
        Return New Rectangle(x, y, cw, ch)
    End Function

    ''' <summary>
    ''' Quarters 1 to 4 are NW, NE, SW and SE; the selector sits where the quarter's cells meet.
    ''' </summary>
    Private Function SelectorRect(ByVal quarter As Integer) As Rectangle
        Dim first As Rectangle = CellRect(QuarterOffset(quarter))
        Dim w As Integer = first.Width * _selectorSize \ 100
        Dim h As Integer = first.Height * _selectorSize \ 100
        Return New Rectangle(first.Right - w \ 2, first.Bottom - h \ 2, w, h)
    End Function

    Private Function CentreRect() As Rectangle
        Dim nw As Rectangle = CellRect(5)
        Dim g As Integer = Math.Max(_gutterWidth, 4)
        Return New Rectangle(nw.Right + (_gutterWidth - g) \ 2, nw.Bottom + (_gutterWidth - g) \ 2, g, g)
    End Function

    Private Shared Function QuarterOffset(ByVal quarter As Integer) As Integer
        Select Case quarter
            Case 2 : Return 2
            Case 3 : Return 8
            Case 4 : Return 10
            Case Else : Return 0
        End Select
    End Function

    Private Shared Function QuarterCells(ByVal quarter As Integer) As Integer()
        Dim o As Integer = QuarterOffset(quarter)
        Return New Integer() {o, o + 1, o + 4, o + 5}
    End Function

#End Region

#Region "Painting and clicks"

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics

        For i As Integer = 0 To 15
            Dim r As Rectangle = CellRect(i)
            If r.Width <= 0 Or r.Height <= 0 Then Exit Sub
            Dim c1 As Color = If(_cells(i), _activeColor1, _color1)
            Dim c2 As Color = If(_cells(i), _activeColor2, _color2)
            If Not Enabled Then
                ' Greyed, but a selected cell still shows as selected.
                c1 = If(_cells(i), SystemColors.ControlDark, SystemColors.Control)
                c2 = If(_cells(i), SystemColors.ControlDarkDark, SystemColors.ControlLight)
            End If
            Using br As New LinearGradientBrush(r, c1, c2, LinearGradientMode.ForwardDiagonal)
                g.FillRectangle(br, r)
            End Using
            Using pen As New Pen(ForeColor)
                g.DrawRectangle(pen, r)
            End Using
        Next

        If _selectorSize > 0 Then
            g.SmoothingMode = SmoothingMode.AntiAlias
            For q As Integer = 1 To 4
                Dim r As Rectangle = SelectorRect(q)
                Using br As New SolidBrush(_selectorColor)
                    g.FillEllipse(br, r)
                End Using
                Using pen As New Pen(ForeColor)
                    g.DrawEllipse(pen, r)
                End Using
            Next
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Exit Sub

        If CentreRect().Contains(e.Location) Then
            Dim all As Boolean = Array.IndexOf(_cells, False) < 0
            For i As Integer = 0 To 15
                _cells(i) = Not all
            Next
        Else
            Dim hit As Boolean = False
            If _selectorSize > 0 Then
                For q As Integer = 1 To 4
                    If SelectorRect(q).Contains(e.Location) Then
                        ' A partly selected quarter is filled; only a full one is cleared.
                        Dim full As Boolean = True
                        For Each c As Integer In QuarterCells(q)
                            If Not _cells(c) Then full = False
                        Next
                        For Each c As Integer In QuarterCells(q)
                            _cells(c) = Not full
                        Next
                        hit = True
                        Exit For
                    End If
                Next
            End If
            If Not hit Then
                For i As Integer = 0 To 15
                    If CellRect(i).Contains(e.Location) Then
                        _cells(i) = Not _cells(i)
                        hit = True
                        Exit For
                    End If
                Next
            End If
            If Not hit Then Exit Sub
        End If

        _value = BuildLegal()
        Invalidate()
        RaiseEvent ValueChanged()
    End Sub

#End Region

#Region "Legal text"

    ''' <summary>
    ''' The grid as legal text, written the way the search form's section picker writes it: "ALL";
    ''' else halves and quarters of the section, then the halves and quarter-quarters of each
    ''' quarter that is not whole, joined with ", ".
    ''' </summary>
    Private Function BuildLegal() As String
        Dim parts As New List(Of String)

        If Array.IndexOf(_cells, False) < 0 Then Return "ALL"

        Dim quarterFull(4) As Boolean
        For q As Integer = 1 To 4
            quarterFull(q) = True
            For Each c As Integer In QuarterCells(q)
                If Not _cells(c) Then quarterFull(q) = False
            Next
        Next
        AddParts(parts, quarterFull(1), quarterFull(2), quarterFull(3), quarterFull(4), "")

        Dim names() As String = {"", "NW4", "NE4", "SW4", "SE4"}
        For q As Integer = 1 To 4
            If Not quarterFull(q) Then
                Dim c() As Integer = QuarterCells(q)
                AddParts(parts, _cells(c(0)), _cells(c(1)), _cells(c(2)), _cells(c(3)), names(q))
            End If
        Next

        Return String.Join(", ", parts.ToArray())
    End Function

    ''' <summary>
    ''' One half (N, S, W or E, in that order of preference), then each quarter not covered by it.
    ''' </summary>
    Private Shared Sub AddParts(ByVal parts As List(Of String), ByVal nw As Boolean, ByVal ne As Boolean, ByVal sw As Boolean, ByVal se As Boolean, ByVal suffix As String)
        If nw And ne And sw And se Then Exit Sub

        If nw And ne Then
            parts.Add("N2" & suffix)
        ElseIf sw And se Then
            parts.Add("S2" & suffix)
        ElseIf nw And sw Then
            parts.Add("W2" & suffix)
        ElseIf ne And se Then
            parts.Add("E2" & suffix)
        End If

        If nw And Not ne And (Not sw Or (sw And se)) Then parts.Add("NW4" & suffix)
        If ne And Not nw And (Not se Or (sw And se)) Then parts.Add("NE4" & suffix)
        If sw And Not se And (Not nw Or (nw And ne)) Then parts.Add("SW4" & suffix)
        If se And Not sw And (Not ne Or (nw And ne)) Then parts.Add("SE4" & suffix)
    End Sub

#End Region

End Class
End Namespace
