' Stands in for PureComponents ActionSet: the SimpleNavigator list of group items (frmOptions' page list),
' drawn with WinForms, and the run-time licence key that Sub Main sets (kept as a plain value).

Imports System.ComponentModel
Imports PureComponents.ActionSet.Navigators.Items

Namespace PureComponents.ActionSet

    Public Class Licensing
        Public Shared Property RunTimeLicenseKey As String
    End Class

End Namespace

Namespace PureComponents.ActionSet.Common

    Public Class NavigatorsFlag
    End Class

End Namespace

Namespace PureComponents.ActionSet.Controls

    Public Class ActionScreenTip
    End Class

End Namespace

Namespace PureComponents.ActionSet.Navigators.Items

    ''' <summary>One entry of a navigator; hiding it takes it off the list.</summary>
    Public Class NavigatorGroupSubitem
        Inherits Component

        Private mText As String = ""
        Private mVisible As Boolean = True

        Friend Property Owner As Control

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Property Tag As Object
        Public Property Image As Image
        Public Property Expanded As Boolean
        Public Property ShowPlusMinus As Boolean
        Public Property Flag As Common.NavigatorsFlag
        Public Property ScreenTip As Controls.ActionScreenTip
    End Class

    Public Class NavigatorMenuItem
        Inherits Component
    End Class

End Namespace

Namespace PureComponents.ActionSet.Navigators

    Public Enum NavigatorItemSize
        Normal
        Large
    End Enum

    Public Class GroupEventArgs
        Inherits EventArgs

        Public Sub New(item As NavigatorGroupSubitem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As NavigatorGroupSubitem
    End Class

    Public Class NavigatorItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of NavigatorGroupSubitem)

        Private ReadOnly mOwner As Control

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As NavigatorGroupSubitem)
            item.Owner = mOwner
            MyBase.InsertItem(index, item)
            mOwner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A list of items under a caption (Text). Clicking a visible item, or setting SelectedItem, selects it
    ''' and raises ItemSelected.
    ''' </summary>
    Public Class SimpleNavigator
        Inherits Control
        Implements ISupportInitialize

        Private mSelected As NavigatorGroupSubitem

        Public Event ItemSelected As EventHandler(Of GroupEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = SystemColors.Window
            Items = New NavigatorItemCollection(Me)
        End Sub

        Public ReadOnly Property Items As NavigatorItemCollection
        Public Property ItemSize As NavigatorItemSize = NavigatorItemSize.Normal
        Public Property AllowAnimations As Boolean
        Public Property Maximalized As Boolean = True
        Public Property NavigatorMinimalizable As Boolean
        Public Property ShowImages As Boolean = True
        Public Property ShowPlusMinus As Boolean

        Public Property SelectedItem As NavigatorGroupSubitem
            Get
                Return mSelected
            End Get
            Set(value As NavigatorGroupSubitem)
                If value Is mSelected Then Return
                mSelected = value
                Invalidate()
                If value IsNot Nothing Then RaiseEvent ItemSelected(Me, New GroupEventArgs(value))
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

        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return Font.Height + 10
            End Get
        End Property

        Private ReadOnly Property ItemHeight As Integer
            Get
                Return Font.Height + If(ItemSize = NavigatorItemSize.Large, 14, 6)
            End Get
        End Property

        ''' <summary>The visible items with the rectangle each is drawn in.</summary>
        Private Function ItemRects() As List(Of KeyValuePair(Of Rectangle, NavigatorGroupSubitem))
            Dim list As New List(Of KeyValuePair(Of Rectangle, NavigatorGroupSubitem))
            Dim y As Integer = CaptionHeight
            For Each it As NavigatorGroupSubitem In Items
                If Not it.Visible Then Continue For
                list.Add(New KeyValuePair(Of Rectangle, NavigatorGroupSubitem)(New Rectangle(0, y, Width, ItemHeight), it))
                y += ItemHeight
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim cap As New Rectangle(0, 0, Width, CaptionHeight)
            Using b As New Drawing2D.LinearGradientBrush(cap, SystemColors.ActiveCaption, SystemColors.GradientActiveCaption, Drawing2D.LinearGradientMode.Horizontal)
                g.FillRectangle(b, cap)
            End Using
            Using bold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, Text, bold, New Rectangle(6, 0, Width - 6, CaptionHeight), SystemColors.ActiveCaptionText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End Using
            For Each entry As KeyValuePair(Of Rectangle, NavigatorGroupSubitem) In ItemRects()
                Dim r As Rectangle = entry.Key
                Dim it As NavigatorGroupSubitem = entry.Value
                Dim fore As Color = SystemColors.ControlText
                If it Is mSelected Then
                    g.FillRectangle(SystemBrushes.Highlight, r)
                    fore = SystemColors.HighlightText
                End If
                Dim x As Integer = 10
                If ShowImages AndAlso it.Image IsNot Nothing Then
                    g.DrawImage(it.Image, x, r.Y + (r.Height - 16) \ 2, 16, 16)
                    x += 20
                End If
                TextRenderer.DrawText(g, it.Text, Font, New Rectangle(x, r.Y, r.Width - x, r.Height), fore, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For Each entry As KeyValuePair(Of Rectangle, NavigatorGroupSubitem) In ItemRects()
                If entry.Key.Contains(e.Location) Then
                    SelectedItem = entry.Value
                    Return
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace
