' Stands in for the DevExpress XtraEditors controls: text, button, popup, date and spin editors, the
' checked list box, buttons, group and panel containers. Each is the matching WinForms control with
' the editor's EditValue, Properties and events on top.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class TextEdit
        Inherits TextBox

        Private mProperties As RepositoryItemTextEdit
        Public Event EditValueChanged As EventHandler
        Public Event InvalidValue As InvalidValueExceptionEventHandler

        Public Sub New()
            mProperties = CreateProperties()
            AddHandler mProperties.PropertiesChanged, Sub(s, e) ApplyProperties()
        End Sub

        Friend Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties() As RepositoryItemTextEdit
            Get
                Return mProperties
            End Get
        End Property

        ''' <summary>The edited value; for a plain text editor, its text.</summary>
        Public Overridable Property EditValue() As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    Text = ""
                Else
                    Text = value.ToString()
                End If
            End Set
        End Property

        Friend Sub RaiseEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Whether each change of the text is a change of the value.</summary>
        Friend Overridable ReadOnly Property TextIsValue() As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If mProperties IsNot Nothing AndAlso TextIsValue Then RaiseEditValueChanged()
        End Sub

        ''' <summary>Checks the text against the mask; raises InvalidValue and returns False when it does not fit.</summary>
        Public Overridable Function DoValidate() As Boolean
            If mProperties.Mask.IsValid(Text) Then Return True
            RaiseInvalidValue()
            Return False
        End Function

        Friend Sub RaiseInvalidValue()
            RaiseEvent InvalidValue(Me, New InvalidValueExceptionEventArgs)
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            MyBase.OnValidating(e)
            If Not e.Cancel Then DoValidate()
        End Sub

        Friend Overridable Sub ApplyProperties()
            Dim p As RepositoryItemTextEdit = mProperties
            [ReadOnly] = p.ReadOnly
            MaxLength = If(p.MaxLength > 0, p.MaxLength, 32767)
            TabStop = TabStop AndAlso p.AllowFocused
            Select Case p.BorderStyle
                Case BorderStyles.NoBorder : BorderStyle = Windows.Forms.BorderStyle.None
                Case BorderStyles.Simple, BorderStyles.Flat, BorderStyles.HotFlat, BorderStyles.UltraFlat : BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                Case Else : BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            End Select
            If p.Appearance.Options.UseBackColor AndAlso Not p.Appearance.BackColor.IsEmpty Then BackColor = p.Appearance.BackColor
            If p.Appearance.Options.UseForeColor AndAlso Not p.Appearance.ForeColor.IsEmpty Then ForeColor = p.Appearance.ForeColor
            If p.Appearance.Options.UseFont AndAlso p.Appearance.Font IsNot Nothing Then Font = p.Appearance.Font
        End Sub
    End Class

    ''' <summary>Places editor buttons as child buttons on the right (or left) of a text box.</summary>
    Friend Class EditorButtonStrip
        Private ReadOnly mOwner As TextBox
        Private ReadOnly mButtons As New List(Of Button)
        Private ReadOnly mOnClick As Action(Of EditorButton)
        Private ReadOnly mOnPress As Action(Of EditorButton)

        Friend Sub New(ByVal owner As TextBox, ByVal onPress As Action(Of EditorButton), ByVal onClick As Action(Of EditorButton))
            mOwner = owner
            mOnPress = onPress
            mOnClick = onClick
        End Sub

        Friend Sub Build(ByVal buttons As EditorButtonCollection)
            Clear()
            For i As Integer = buttons.Count - 1 To 0 Step -1
                Dim eb As EditorButton = buttons(i)
                If Not eb.Visible Then Continue For
                Dim b As New Button
                b.Text = eb.Face
                b.Image = eb.Image
                b.Enabled = eb.Enabled
                b.TabStop = False
                b.Cursor = Cursors.Default
                b.FlatStyle = FlatStyle.System
                b.Width = If(eb.Width > 0, eb.Width, 18)
                b.Dock = If(eb.IsLeft, DockStyle.Left, DockStyle.Right)
                b.Tag = eb
                AddHandler b.MouseDown, Sub(s, e) If e.Button = MouseButtons.Left Then mOnPress?.Invoke(eb)
                AddHandler b.Click, Sub(s, e) mOnClick(eb)
                mButtons.Add(b)
                mOwner.Controls.Add(b)
            Next
        End Sub

        Friend Sub Clear()
            For Each b As Button In mButtons
                mOwner.Controls.Remove(b)
                b.Dispose()
            Next
            mButtons.Clear()
        End Sub

        ''' <summary>Presses the button whose shortcut is the key; returns whether one did.</summary>
        Friend Function ProcessShortcut(ByVal key As Keys) As Boolean
            For Each b As Button In mButtons
                Dim eb As EditorButton = CType(b.Tag, EditorButton)
                If eb.Enabled AndAlso eb.Shortcut IsNot Nothing AndAlso eb.Shortcut.Key <> Keys.None AndAlso eb.Shortcut.Key = key Then
                    mOnPress?.Invoke(eb)
                    mOnClick(eb)
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Class ButtonEdit
        Inherits TextEdit

        Private mStrip As EditorButtonStrip
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties() As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Friend Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If mStrip Is Nothing Then mStrip = New EditorButtonStrip(Me, AddressOf OnEditorButtonPressed, AddressOf OnEditorButtonClick)
            mStrip.Build(Properties.Buttons)
            If Properties.TextEditStyle <> TextEditStyles.Standard Then
                [ReadOnly] = True
                If Not Properties.Appearance.Options.UseBackColor Then BackColor = SystemColors.Window
            End If
        End Sub

        Friend Overridable Sub OnEditorButtonPressed(ByVal button As EditorButton)
            RaiseEvent ButtonPressed(Me, New ButtonPressedEventArgs(button))
        End Sub

        Friend Overridable Sub OnEditorButtonClick(ByVal button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
            Properties.RaiseButtonClick(Me, button)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If mStrip IsNot Nothing AndAlso mStrip.ProcessShortcut(keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>A click on a read-only text part acts as a click on the first button.</summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left AndAlso Properties.TextEditStyle = TextEditStyles.HideTextEditor AndAlso Properties.Buttons.Count > 0 AndAlso Properties.Buttons(0).Enabled Then
                OnEditorButtonPressed(Properties.Buttons(0))
                OnEditorButtonClick(Properties.Buttons(0))
            End If
        End Sub
    End Class

    ''' <summary>Shows a control in a drop-down under an anchor and tells how it closed.</summary>
    Friend Class PopupHost
        Private mDropDown As ToolStripDropDown
        Private mHost As ToolStripControlHost
        Private mCloseMode As PopupCloseMode = PopupCloseMode.Normal
        Friend Event Closed(ByVal mode As PopupCloseMode)

        Friend ReadOnly Property IsOpen() As Boolean
            Get
                Return mDropDown IsNot Nothing AndAlso mDropDown.Visible
            End Get
        End Property

        Friend Sub Show(ByVal anchor As Control, ByVal content As Control)
            If content Is Nothing Then Return
            If mHost Is Nothing OrElse mHost.Control IsNot content Then
                If mDropDown Is Nothing Then
                    mDropDown = New ToolStripDropDown
                    mDropDown.AutoSize = True
                    mDropDown.Padding = Padding.Empty
                    AddHandler mDropDown.Closed, AddressOf OnClosed
                End If
                ' A replaced host must not dispose the content it held when it is finalised.
                If mHost IsNot Nothing Then GC.SuppressFinalize(mHost)
                mDropDown.Items.Clear()
                If content.Parent IsNot Nothing Then content.Parent.Controls.Remove(content)
                mHost = New ToolStripControlHost(content)
                mHost.Margin = Padding.Empty
                mHost.Padding = Padding.Empty
                mHost.AutoSize = False
                mDropDown.Items.Add(mHost)
            End If
            content.Visible = True
            mHost.Size = New Size(Math.Max(content.Width, anchor.Width), content.Height)
            content.Width = mHost.Width
            mCloseMode = PopupCloseMode.Normal
            mDropDown.Show(anchor, New Point(0, anchor.Height))
            content.Focus()
        End Sub

        Friend Sub Close(ByVal mode As PopupCloseMode)
            If Not IsOpen Then Return
            mCloseMode = mode
            mDropDown.Close(ToolStripDropDownCloseReason.CloseCalled)
        End Sub

        Private Sub OnClosed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs)
            Dim mode As PopupCloseMode = mCloseMode
            If e.CloseReason = ToolStripDropDownCloseReason.Keyboard Then mode = PopupCloseMode.Cancel
            mCloseMode = PopupCloseMode.Normal
            RaiseEvent Closed(mode)
        End Sub
    End Class

    ''' <summary>An editor with a drop-down opened by its first button (or Alt+Down / F4).</summary>
    Public Class PopupBaseEdit
        Inherits ButtonEdit

        Private WithEvents mPopup As New PopupHost

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemPopupBase
        End Function

        Public Shadows ReadOnly Property Properties() As RepositoryItemPopupBase
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Friend Overridable Function GetPopupContent() As Control
            Return Nothing
        End Function

        Friend Overridable Function GetPopupValue() As Object
            Return EditValue
        End Function

        Friend Overridable Sub AcceptPopupValue(ByVal value As Object)
            EditValue = value
        End Sub

        Public Sub ShowPopup()
            If Not Enabled OrElse mPopup.IsOpen Then Return
            Dim content As Control = GetPopupContent()
            If content Is Nothing Then Return
            Properties.RaisePopup(Me)
            mPopup.Show(Me, content)
        End Sub

        Public Sub ClosePopup()
            mPopup.Close(PopupCloseMode.Normal)
        End Sub

        Private Sub mPopup_Closed(ByVal mode As PopupCloseMode) Handles mPopup.Closed
            Dim e As New CloseUpEventArgs(GetPopupValue(), mode <> PopupCloseMode.Cancel, mode)
            Properties.RaiseCloseUp(Me, e)
            If e.AcceptValue Then AcceptPopupValue(e.Value)
        End Sub

        Friend Overrides Sub OnEditorButtonClick(ByVal button As EditorButton)
            If Properties.Buttons.IndexOf(button) = 0 Then
                If mPopup.IsOpen Then ClosePopup() Else ShowPopup()
            Else
                MyBase.OnEditorButtonClick(button)
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If (e.KeyCode = Keys.Down AndAlso e.Alt) OrElse e.KeyCode = Keys.F4 Then
                ShowPopup()
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    Public Class PopupContainerEdit
        Inherits PopupBaseEdit

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemPopupContainerEdit
        End Function

        Public Shadows ReadOnly Property Properties() As RepositoryItemPopupContainerEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Friend Overrides Function GetPopupContent() As Control
            Return Properties.PopupControl
        End Function
    End Class

    ''' <summary>The panel a PopupContainerEdit shows as its drop-down.</summary>
    Public Class PopupContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A date editor: text with a calendar drop-down; EditValue is a Date or Nothing.</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Private mValue As Object
        Private mCalendar As MonthCalendar
        Private mShowing As Boolean

        Friend Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties() As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Friend Overrides ReadOnly Property TextIsValue() As Boolean
            Get
                Return False
            End Get
        End Property

        Private Shared Function ToDate(ByVal value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is Date Then Return value
            Dim s As String = value.ToString().Trim()
            If s = "" OrElse Not IsDate(s) Then Return Nothing
            Return CDate(s)
        End Function

        Public Overrides Property EditValue() As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                Dim d As Object = ToDate(value)
                Dim changed As Boolean = Not Object.Equals(d, mValue)
                mValue = d
                ShowValue()
                If changed Then RaiseEditValueChanged()
            End Set
        End Property

        Private Sub ShowValue()
            mShowing = True
            MyBase.Text = If(mValue Is Nothing, "", CDate(mValue).ToShortDateString())
            mShowing = False
        End Sub

        ''' <summary>The value as a date; DateTime.MinValue when there is none.</summary>
        Public Property DateTime() As Date
            Get
                Return If(mValue Is Nothing, Date.MinValue, CDate(mValue))
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        ''' <summary>The shown date; setting it parses the text into EditValue ("" clears it).</summary>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                If mShowing OrElse Properties Is Nothing Then
                    MyBase.Text = value
                Else
                    EditValue = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            Dim s As String = MyBase.Text.Trim()
            If s = "" Then
                EditValue = Nothing
            ElseIf IsDate(s) Then
                EditValue = CDate(s)
            Else
                RaiseInvalidValue()
                ShowValue()
            End If
            MyBase.OnValidating(e)
        End Sub

        Public Overrides Function DoValidate() As Boolean
            Dim s As String = MyBase.Text.Trim()
            Return s = "" OrElse IsDate(s)
        End Function

        Friend Overrides Function GetPopupContent() As Control
            If mCalendar Is Nothing Then
                mCalendar = New MonthCalendar
                mCalendar.MaxSelectionCount = 1
                AddHandler mCalendar.DateSelected, Sub(s, e) ClosePopup()
                AddHandler mCalendar.KeyDown, Sub(s, e)
                                                  If e.KeyCode = Keys.Enter Then ClosePopup()
                                              End Sub
            End If
            Dim d As Date = If(mValue Is Nothing, Date.Today, CDate(mValue))
            mCalendar.SetDate(d)
            Return mCalendar
        End Function

        Friend Overrides Function GetPopupValue() As Object
            Return mCalendar.SelectionStart.Date
        End Function
    End Class

    Public Class SpinEdit
        Inherits NumericUpDown

        Private ReadOnly mProperties As New RepositoryItemSpinEdit

        Public Sub New()
            Minimum = Decimal.MinValue
            Maximum = Decimal.MaxValue
            AddHandler mProperties.PropertiesChanged, Sub(s, e) ApplyProperties()
        End Sub

        Public ReadOnly Property Properties() As RepositoryItemSpinEdit
            Get
                Return mProperties
            End Get
        End Property

        ''' <summary>Min and max both 0 mean no limit.</summary>
        Private Sub ApplyProperties()
            If mProperties.MinValue = 0 AndAlso mProperties.MaxValue = 0 Then
                Minimum = Decimal.MinValue
                Maximum = Decimal.MaxValue
            Else
                Minimum = mProperties.MinValue
                Maximum = Math.Max(mProperties.MinValue, mProperties.MaxValue)
            End If
        End Sub

        Public Property EditValue() As Object
            Get
                Return Value
            End Get
            Set(ByVal value As Object)
                Dim d As Decimal = If(value Is Nothing OrElse TypeOf value Is DBNull, 0D, CDec(value))
                Me.Value = Math.Min(Maximum, Math.Max(Minimum, d))
            End Set
        End Property
    End Class

    ''' <summary>A checked list whose entries are CheckedListBoxItem; ItemCheck comes after the change.</summary>
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize

        Private ReadOnly mItems As CheckedListBoxItemCollection
        Public Shadows Event ItemCheck As DevExpress.XtraEditors.Controls.ItemCheckEventHandler

        Public Sub New()
            mItems = New CheckedListBoxItemCollection(Me)
        End Sub

        Public Shadows ReadOnly Property Items() As CheckedListBoxItemCollection
            Get
                Return mItems
            End Get
        End Property

        Friend ReadOnly Property BaseItems() As ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Protected Overrides Sub OnItemCheck(ByVal ice As Windows.Forms.ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            Dim args As New DevExpress.XtraEditors.Controls.ItemCheckEventArgs
            ' The base sets the new state after this returns; the event is raised once it is set.
            If IsHandleCreated Then
                BeginInvoke(New Action(Sub() RaiseEvent ItemCheck(Me, args)))
            Else
                RaiseEvent ItemCheck(Me, args)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckedListBoxItemCollection
        Implements IEnumerable

        Private ReadOnly mOwner As CheckedListBoxControl

        Friend Sub New(ByVal owner As CheckedListBoxControl)
            mOwner = owner
        End Sub

        Public Function Add(ByVal value As Object, ByVal state As CheckState) As Integer
            Dim item As CheckedListBoxItem = TryCast(value, CheckedListBoxItem)
            If item Is Nothing Then item = New CheckedListBoxItem(value)
            Return mOwner.BaseItems.Add(item, state)
        End Function

        Public Sub Clear()
            mOwner.BaseItems.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mOwner.BaseItems.GetEnumerator()
        End Function
    End Class

    Public Class SimpleButton
        Inherits Button
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A panel painted with its Appearance (gradient back colour, border colour).</summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly mAppearance As New AppearanceObject
        Private mBorderStyle As BorderStyles = BorderStyles.Default

        Public Sub New()
            AddHandler mAppearance.Changed, Sub(s, e) Invalidate()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Appearance() As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public Shadows Property BorderStyle() As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As BorderStyles)
                mBorderStyle = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim a As AppearanceObject = mAppearance
            If a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty AndAlso ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then
                If a.BackColor2.IsEmpty Then
                    Using b As New SolidBrush(a.BackColor)
                        e.Graphics.FillRectangle(b, ClientRectangle)
                    End Using
                Else
                    Using b As New Drawing2D.LinearGradientBrush(ClientRectangle, a.BackColor, a.BackColor2, a.GradientMode)
                        e.Graphics.FillRectangle(b, ClientRectangle)
                    End Using
                End If
            Else
                MyBase.OnPaintBackground(e)
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mBorderStyle <> BorderStyles.NoBorder Then
                Dim c As Color = If(mAppearance.Options.UseBorderColor AndAlso Not mAppearance.BorderColor.IsEmpty, mAppearance.BorderColor, SystemColors.ControlDark)
                Using p As New Pen(c)
                    e.Graphics.DrawRectangle(p, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                End Using
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
    End Class

End Namespace
