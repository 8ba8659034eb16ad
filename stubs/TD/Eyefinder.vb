' Stands in for TD.Eyefinder (Divelements Eyefinder): the Outlook-style NavigationBar with its
' NavigationPanes, the HeaderControl caption panel and DocumentPresentation, drawn with WinForms.

Imports System.Drawing.Drawing2D

Namespace TD.Eyefinder

    Public Enum HeaderStyle
        Normal
    End Enum

    ''' <summary>A panel with a caption strip (Text in HeaderFont) across its top; docked children sit below it.</summary>
    Public Class HeaderControl
        Inherits Panel

        Private mHeaderFont As Font = New Font(SystemFonts.DefaultFont.FontFamily, 10, FontStyle.Bold)

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            UpdatePadding()
        End Sub

        Public Property HeaderStyle As HeaderStyle = HeaderStyle.Normal

        Public Property HeaderFont As Font
            Get
                Return mHeaderFont
            End Get
            Set(value As Font)
                mHeaderFont = value
                UpdatePadding()
                Invalidate()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return mHeaderFont.Height + 8
            End Get
        End Property

        Private Sub UpdatePadding()
            Padding = New Padding(0, HeaderHeight, 0, 0)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As New Rectangle(0, 0, Width, HeaderHeight)
            If r.Width <= 0 Then Return
            Using b As New LinearGradientBrush(r, SystemColors.ControlLightLight, SystemColors.ControlDark, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Graphics.DrawLine(SystemPens.ControlDarkDark, 0, r.Bottom - 1, r.Right, r.Bottom - 1)
            r.Inflate(-4, 0)
            TextRenderer.DrawText(e.Graphics, Text, mHeaderFont, r, SystemColors.ControlText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

    ''' <summary>One page of a NavigationBar; only the selected pane shows. Listed = False keeps it off the bar.</summary>
    Public Class NavigationPane
        Inherits Panel

        Private mListed As Boolean = True

        Public Property LargeImage As Image

        Public Property Listed As Boolean
            Get
                Return mListed
            End Get
            Set(value As Boolean)
                mListed = value
                If Parent IsNot Nothing Then Parent.PerformLayout()
            End Set
        End Property

        Friend Sub RaiseClick()
            OnClick(EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A navigation bar: the selected pane's name in a header, the pane below it and, at the bottom, one
    ''' button per listed pane (ShowPanes large ones, the rest small). Clicking a button selects its pane
    ''' and raises the pane's Click.
    ''' </summary>
    Public Class NavigationBar
        Inherits Panel

        Private mSelected As NavigationPane
        Private mShowPanes As Integer = Integer.MaxValue
        Private ReadOnly mButtons As New List(Of KeyValuePair(Of Rectangle, NavigationPane))

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property HeaderFont As Font = New Font(SystemFonts.DefaultFont.FontFamily, 12, FontStyle.Bold)
        Public Property PaneFont As Font = New Font(SystemFonts.DefaultFont, FontStyle.Bold)
        Public Property DrawActionsButton As Boolean = True

        Public Property ShowPanes As Integer
            Get
                Return Math.Min(mShowPanes, ListedPanes.Count)
            End Get
            Set(value As Integer)
                mShowPanes = Math.Max(0, value)
                PerformLayout()
            End Set
        End Property

        Public Event SelectedPaneChanged As EventHandler

        Public Property SelectedPane As NavigationPane
            Get
                Return mSelected
            End Get
            Set(value As NavigationPane)
                Dim changed As Boolean = value IsNot mSelected
                mSelected = value
                PerformLayout()
                Invalidate()
                If changed Then RaiseEvent SelectedPaneChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private ReadOnly Property ListedPanes As List(Of NavigationPane)
            Get
                Dim list As New List(Of NavigationPane)
                For i As Integer = Controls.Count - 1 To 0 Step -1
                    Dim p As NavigationPane = TryCast(Controls(i), NavigationPane)
                    If p IsNot Nothing AndAlso p.Listed Then list.Add(p)
                Next
                Return list
            End Get
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return HeaderFont.Height + 8
            End Get
        End Property

        Private ReadOnly Property ButtonHeight As Integer
            Get
                Return PaneFont.Height + 16
            End Get
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If mSelected Is Nothing Then mSelected = TryCast(e.Control, NavigationPane)
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            Dim panes As List(Of NavigationPane) = ListedPanes
            Dim large As Integer = ShowPanes
            Dim small As Integer = panes.Count - large
            Dim bottom As Integer = Height - large * ButtonHeight - If(small > 0, ButtonHeight, 0)
            mButtons.Clear()
            For i As Integer = 0 To large - 1
                mButtons.Add(New KeyValuePair(Of Rectangle, NavigationPane)(New Rectangle(0, bottom + i * ButtonHeight, Width, ButtonHeight), panes(i)))
            Next
            For i As Integer = 0 To small - 1
                mButtons.Add(New KeyValuePair(Of Rectangle, NavigationPane)(New Rectangle(Width - (small - i) * ButtonHeight, Height - ButtonHeight, ButtonHeight, ButtonHeight), panes(large + i)))
            Next
            For Each c As Control In Controls
                Dim p As NavigationPane = TryCast(c, NavigationPane)
                If p Is Nothing Then Continue For
                p.Visible = p Is mSelected
                If p.Visible Then p.SetBounds(0, HeaderHeight, Width, Math.Max(0, bottom - HeaderHeight))
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim head As New Rectangle(0, 0, Width, HeaderHeight)
            If head.Width <= 0 Then Return
            Using b As New LinearGradientBrush(head, SystemColors.ActiveCaption, SystemColors.GradientActiveCaption, LinearGradientMode.Vertical)
                g.FillRectangle(b, head)
            End Using
            If mSelected IsNot Nothing Then
                TextRenderer.DrawText(g, mSelected.Text, HeaderFont, head, SystemColors.ActiveCaptionText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            End If
            For Each btn As KeyValuePair(Of Rectangle, NavigationPane) In mButtons
                Dim r As Rectangle = btn.Key
                Dim pane As NavigationPane = btn.Value
                Dim top As Color = If(pane Is mSelected, SystemColors.Highlight, SystemColors.ControlLightLight)
                Using b As New LinearGradientBrush(r, top, SystemColors.Control, LinearGradientMode.Vertical)
                    g.FillRectangle(b, r)
                End Using
                g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width - 1, r.Height - 1)
                Dim textArea As Rectangle = r
                If pane.LargeImage IsNot Nothing Then
                    Dim size As Integer = Math.Min(r.Height - 8, 24)
                    g.DrawImage(pane.LargeImage, r.X + 4, r.Y + (r.Height - size) \ 2, size, size)
                    textArea = New Rectangle(r.X + size + 8, r.Y, r.Width - size - 8, r.Height)
                End If
                ' Small buttons show only the image; the pane's name is in the header once selected.
                If r.Width > r.Height OrElse pane.LargeImage Is Nothing Then
                    Dim fore As Color = If(pane.Enabled, SystemColors.ControlText, SystemColors.GrayText)
                    TextRenderer.DrawText(g, pane.Text, PaneFont, textArea, fore, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each btn As KeyValuePair(Of Rectangle, NavigationPane) In mButtons
                If btn.Key.Contains(e.Location) AndAlso btn.Value.Enabled Then
                    SelectedPane = btn.Value
                    btn.Value.RaiseClick()
                    Return
                End If
            Next
        End Sub
    End Class

    ''' <summary>The document view panel; the program declares one but builds its view itself.</summary>
    Public Class DocumentPresentation
        Inherits Panel
    End Class

End Namespace
