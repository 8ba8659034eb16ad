' Stands in for the DevExpress XtraEditors settings classes: editor buttons, the editors' event
' arguments, masks and the repository items (the Properties of an editor, or the in-place editor of
' a grid column or bar item). The editors in Editors.vb and the grid read them.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
        Plus
        Ellipsis
    End Enum

    Public Enum BorderStyles
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
        [Default]
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum ExceptionMode
        DisplayError
        NoAction
    End Enum

    Public Enum StyleIndeterminate
        Unchecked
        Grayed
        Inactive
    End Enum

    ''' <summary>A button shown in a button editor, a popup editor or a grid cell editor.</summary>
    Public Class EditorButton
        Private mKind As ButtonPredefines = ButtonPredefines.Ellipsis
        Private mCaption As String = ""
        Private mWidth As Integer = -1
        Private mEnabled As Boolean = True
        Private mVisible As Boolean = True
        Private mIsLeft As Boolean
        Private mImage As Image
        Private mShortcut As KeyShortcut
        Private mTag As Object
        Friend Event Changed As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            mKind = kind
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal appearance As HorzAlignment, ByVal image As Image,
                       ByVal shortcut As KeyShortcut, ByVal toolTip As String, ByVal tag As Object)
            mKind = kind
            mCaption = If(caption, "")
            mWidth = width
            mEnabled = enabled
            mVisible = visible
            mIsLeft = isLeft
            mImage = image
            mShortcut = shortcut
            mTag = tag
        End Sub

        Public ReadOnly Property Width() As Integer
            Get
                Return mWidth
            End Get
        End Property

        Public ReadOnly Property Visible() As Boolean
            Get
                Return mVisible
            End Get
        End Property

        Public ReadOnly Property IsLeft() As Boolean
            Get
                Return mIsLeft
            End Get
        End Property

        Public ReadOnly Property Image() As Image
            Get
                Return mImage
            End Get
        End Property

        Public ReadOnly Property Shortcut() As KeyShortcut
            Get
                Return mShortcut
            End Get
        End Property

        Public ReadOnly Property Tag() As Object
            Get
                Return mTag
            End Get
        End Property

        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The text drawn on the button: its caption, or a sign for its kind.</summary>
        Friend ReadOnly Property Face() As String
            Get
                If mCaption <> "" Then Return mCaption
                Select Case mKind
                    Case ButtonPredefines.Combo : Return ChrW(&H25BC)
                    Case ButtonPredefines.Plus : Return "+"
                    Case ButtonPredefines.Glyph : Return If(mImage Is Nothing, "...", "")
                    Case Else : Return "..."
                End Select
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of EditorButton)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As EditorButton)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf OnButtonChanged
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            RemoveHandler Me(index).Changed, AddressOf OnButtonChanged
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b As EditorButton In Me
                RemoveHandler b.Changed, AddressOf OnButtonChanged
            Next
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Private Sub OnButtonChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Private ReadOnly mButton As EditorButton

        Public Sub New(ByVal button As EditorButton)
            mButton = button
        End Sub

        Public ReadOnly Property Button() As EditorButton
            Get
                Return mButton
            End Get
        End Property
    End Class

    Public Delegate Sub CloseUpEventHandler(ByVal sender As Object, ByVal e As CloseUpEventArgs)

    Public Class CloseUpEventArgs
        Inherits EventArgs

        Private ReadOnly mCloseMode As PopupCloseMode

        Public Sub New(ByVal value As Object, ByVal acceptValue As Boolean, ByVal closeMode As PopupCloseMode)
            Me.Value = value
            Me.AcceptValue = acceptValue
            mCloseMode = closeMode
        End Sub

        Public Property Value As Object
        Public Property AcceptValue As Boolean

        Public ReadOnly Property CloseMode() As PopupCloseMode
            Get
                Return mCloseMode
            End Get
        End Property
    End Class

    Public Delegate Sub InvalidValueExceptionEventHandler(ByVal sender As Object, ByVal e As InvalidValueExceptionEventArgs)

    Public Class InvalidValueExceptionEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ItemCheckEventHandler(ByVal sender As Object, ByVal e As ItemCheckEventArgs)

    ''' <summary>Raised after an item's check state has changed.</summary>
    Public Class ItemCheckEventArgs
        Inherits EventArgs
    End Class

    Public Class ListBoxItem
        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub

        Public Property Value As Object

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ''' <summary>An entry of a CheckedListBoxControl.</summary>
    Public Class CheckedListBoxItem
        Inherits ListBoxItem

        Public Sub New(ByVal value As Object)
            MyBase.New(value)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Enum PopupCloseMode
        Normal
        Cancel
        Immediate
        CloseUpKey
        ButtonClick
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        DateTime
        Numeric
        RegEx
        Simple
        Regular
    End Enum

    ''' <summary>The input mask of a text editor; editors check their text against it.</summary>
    Public Class MaskProperties
        Private mMaskType As MaskType = MaskType.None
        Private mEditMask As String = ""

        Public Property MaskType() As MaskType
            Get
                Return mMaskType
            End Get
            Set(ByVal value As MaskType)
                mMaskType = value
            End Set
        End Property

        Public Property EditMask() As String
            Get
                Return mEditMask
            End Get
            Set(ByVal value As String)
                mEditMask = If(value, "")
            End Set
        End Property

        ''' <summary>True when text fits the mask; an empty text always fits.</summary>
        Friend Function IsValid(ByVal text As String) As Boolean
            If text Is Nothing OrElse text = "" Then Return True
            Select Case mMaskType
                Case MaskType.RegEx, MaskType.Regular
                    If mEditMask = "" Then Return True
                    Return System.Text.RegularExpressions.Regex.IsMatch(text, "^(?:" & mEditMask & ")$")
                Case MaskType.Numeric
                    Dim d As Decimal
                    Return Decimal.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d)
                Case MaskType.DateTime
                    Return IsDate(text)
                Case Else
                    Return True
            End Select
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The settings of an editor; changes are passed on to the editors built from it.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private mName As String = ""
        Private mAutoHeight As Boolean = True
        Friend Event PropertiesChanged As EventHandler

        Friend Sub OnPropertiesChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = If(value, "")
            End Set
        End Property

        Public Property AutoHeight() As Boolean
            Get
                Return mAutoHeight
            End Get
            Set(ByVal value As Boolean)
                mAutoHeight = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnPropertiesChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private ReadOnly mMask As New MaskProperties
        Private ReadOnly mAppearance As New AppearanceObject
        Private mMaxLength As Integer
        Private mReadOnly As Boolean
        Private mAllowFocused As Boolean = True
        Private mBorderStyle As BorderStyles = BorderStyles.Default

        Public Sub New()
            AddHandler mAppearance.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Mask() As MaskProperties
            Get
                Return mMask
            End Get
        End Property

        Public ReadOnly Property Appearance() As AppearanceObject
            Get
                Return mAppearance
            End Get
        End Property

        Public Property MaxLength() As Integer
            Get
                Return mMaxLength
            End Get
            Set(ByVal value As Integer)
                mMaxLength = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property [ReadOnly]() As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property AllowFocused() As Boolean
            Get
                Return mAllowFocused
            End Get
            Set(ByVal value As Boolean)
                mAllowFocused = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property BorderStyle() As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As BorderStyles)
                mBorderStyle = value
                OnPropertiesChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private ReadOnly mButtons As New EditorButtonCollection
        Private mButtonsStyle As BorderStyles = BorderStyles.Default
        Private mTextEditStyle As TextEditStyles = TextEditStyles.Standard
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            AddHandler mButtons.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Buttons() As EditorButtonCollection
            Get
                Return mButtons
            End Get
        End Property

        Public Property ButtonsStyle() As BorderStyles
            Get
                Return mButtonsStyle
            End Get
            Set(ByVal value As BorderStyles)
                mButtonsStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property TextEditStyle() As TextEditStyles
            Get
                Return mTextEditStyle
            End Get
            Set(ByVal value As TextEditStyles)
                mTextEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Friend Sub RaiseButtonClick(ByVal editor As Object, ByVal button As EditorButton)
            RaiseEvent ButtonClick(editor, New ButtonPressedEventArgs(button))
        End Sub
    End Class

    ''' <summary>Settings of an editor with a drop-down; the first button opens it.</summary>
    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Event Popup As EventHandler
        Public Event CloseUp As CloseUpEventHandler

        Public Property ShowPopupShadow As Boolean = True
        Public Property ShowPopupCloseButton As Boolean = True

        Friend Sub RaisePopup(ByVal editor As Object)
            RaiseEvent Popup(editor, EventArgs.Empty)
        End Sub

        Friend Sub RaiseCloseUp(ByVal editor As Object, ByVal e As CloseUpEventArgs)
            RaiseEvent CloseUp(editor, e)
        End Sub
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase

        Private mPopupControl As PopupContainerControl

        ''' <summary>The panel shown in the drop-down; it is hidden where the designer placed it.</summary>
        Public Property PopupControl() As PopupContainerControl
            Get
                Return mPopupControl
            End Get
            Set(ByVal value As PopupContainerControl)
                mPopupControl = value
                If value IsNot Nothing Then value.Visible = False
            End Set
        End Property
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property NullDate As Object = Date.MinValue
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private mMinValue As Decimal
        Private mMaxValue As Decimal

        Public Property MinValue() As Decimal
            Get
                Return mMinValue
            End Get
            Set(ByVal value As Decimal)
                mMinValue = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property MaxValue() As Decimal
            Get
                Return mMaxValue
            End Get
            Set(ByVal value As Decimal)
                mMaxValue = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property UseCtrlIncrement As Boolean
    End Class

    Public Class ComboBoxItemCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of Object)
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Private ReadOnly mItems As New ComboBoxItemCollection

        Public ReadOnly Property Items() As ComboBoxItemCollection
            Get
                Return mItems
            End Get
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property NullStyle As StyleIndeterminate = StyleIndeterminate.Grayed
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
    End Class

    ''' <summary>The editors a grid or bar manager keeps, found by index or by name.</summary>
    Public Class RepositoryItemCollection
        Inherits DevExpress.Utils.AddRangeCollection(Of RepositoryItem)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As RepositoryItem
            Get
                For Each ri As RepositoryItem In Me
                    If String.Equals(ri.Name, name, StringComparison.Ordinal) Then Return ri
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
