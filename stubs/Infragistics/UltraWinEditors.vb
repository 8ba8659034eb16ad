' Stands in for Infragistics.Win.UltraWinEditors (Infragistics NetAdvantage for WinForms): UltraTextEditor,
' UltraComboEditor, UltraCheckEditor and EditorButton, on the WinForms TextBox, ComboBox and CheckBox.

Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinEditors

    Public Class EditorButton
        Inherits Component

        Public Property Text As String = ""
    End Class

    ''' <summary>The buttons at the right edge of a text editor; each shows as a button inside the box.</summary>
    Public Class EditorButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Private ReadOnly mOwner As Control

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            Dim btn As New EditorButtonControl
            btn.Text = item.Text
            btn.Dock = DockStyle.Right
            btn.Width = Math.Max(20, TextRenderer.MeasureText(item.Text, btn.Font).Width + 8)
            btn.Cursor = Cursors.Default
            mOwner.Controls.Add(btn)
        End Sub

        ''' <summary>A button drawn to fit the text box's height.</summary>
        Private Class EditorButtonControl
            Inherits Button

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                Dim pushed As Boolean = MouseButtons = MouseButtons.Left AndAlso ClientRectangle.Contains(PointToClient(MousePosition))
                ControlPaint.DrawButton(e.Graphics, ClientRectangle, If(pushed, ButtonState.Pushed, ButtonState.Normal))
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
            End Sub
        End Class
    End Class

    Public Class UltraTextEditor
        Inherits TextBox

        Public Sub New()
            ButtonsRight = New EditorButtonsCollection(Me)
        End Sub

        Public ReadOnly Property ButtonsRight As EditorButtonsCollection
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
    End Class

    ''' <summary>The items of an UltraComboEditor: ValueListItems kept in the combo box's own list.</summary>
    Public Class ValueListItemsCollection
        Private ReadOnly mOwner As ComboBox

        Friend Sub New(owner As ComboBox)
            mOwner = owner
        End Sub

        Public Function Add(item As ValueListItem) As ValueListItem
            mOwner.Items.Add(item)
            Return item
        End Function

        Public Function Add(dataValue As Object, displayText As String) As ValueListItem
            Return Add(New ValueListItem(dataValue, displayText))
        End Function

        Public Sub Clear()
            mOwner.Items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ValueListItem
            Get
                Return CType(mOwner.Items(index), ValueListItem)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A combo box of ValueListItems. Value is the DataValue of the selected item, or of the item whose
    ''' text was typed; ValueChanged is raised whenever that changes.
    ''' </summary>
    Public Class UltraComboEditor
        Inherits ComboBox

        Private mLastValue As Object

        Public Event ValueChanged As EventHandler
        Public Event AfterCloseUp As EventHandler

        Public Sub New()
            Items = New ValueListItemsCollection(Me)
        End Sub

        Public Shadows ReadOnly Property Items As ValueListItemsCollection

        ''' <summary>The selected item, or the item whose text has been typed.</summary>
        Public Shadows ReadOnly Property SelectedItem As ValueListItem
            Get
                Dim idx As Integer = MatchIndex()
                Return If(idx < 0, Nothing, Items(idx))
            End Get
        End Property

        Private Function MatchIndex() As Integer
            If SelectedIndex >= 0 OrElse String.IsNullOrEmpty(Text) Then Return SelectedIndex
            Return FindStringExact(Text)
        End Function

        ''' <summary>Setting the text of an item selects that item.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Dim idx As Integer = If(String.IsNullOrEmpty(value), -1, FindStringExact(value))
                If idx >= 0 AndAlso SelectedIndex <> idx Then SelectedIndex = idx
            End Set
        End Property

        Public Shadows Property DropDownStyle As DropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, DropDownStyle.DropDownList, DropDownStyle.DropDown)
            End Get
            Set(value As DropDownStyle)
                MyBase.DropDownStyle = If(value = DropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Property AutoComplete As Boolean
            Get
                Return AutoCompleteMode <> AutoCompleteMode.None
            End Get
            Set(value As Boolean)
                AutoCompleteSource = AutoCompleteSource.ListItems
                AutoCompleteMode = If(value, AutoCompleteMode.Append, AutoCompleteMode.None)
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim item As ValueListItem = SelectedItem
                Return If(item Is Nothing, Nothing, item.DataValue)
            End Get
            Set(value As Object)
                For i As Integer = 0 To Items.Count - 1
                    If Object.Equals(Items(i).DataValue, value) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property

        Private Sub CheckValue()
            Dim v As Object = Value
            If Object.Equals(v, mLastValue) Then Return
            mLastValue = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            CheckValue()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            CheckValue()
        End Sub

        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
