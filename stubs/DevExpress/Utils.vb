' Stands in for the DevExpress Utils and Data namespaces (shared enums, appearance and display-format
' settings, layout options, the selection-changed arguments) that the program's grids, editors and
' bars read. Plain classes; the controls that use them apply them to WinForms.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    ''' <summary>A collection that designer code fills with AddRange (the stand-ins' collections of items).</summary>
    Public Class AddRangeCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Public Sub AddRange(ByVal items As T())
            For Each i As T In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>A key combination attached to an editor button (and, as BarShortcut, to a bar item).</summary>
    Public Class KeyShortcut
        Private ReadOnly mKey As Keys

        Public Sub New(ByVal key As Keys)
            mKey = key
        End Sub

        Public ReadOnly Property Key() As Keys
            Get
                Return mKey
            End Get
        End Property
    End Class

    ''' <summary>How a value is turned into display text (a column's DisplayFormat).</summary>
    Public Class FormatInfo
        Private mFormatType As FormatType = FormatType.None
        Private mFormatString As String = ""
        Friend Event Changed As EventHandler

        Public Property FormatType() As FormatType
            Get
                Return mFormatType
            End Get
            Set(ByVal value As FormatType)
                mFormatType = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FormatString() As String
            Get
                Return mFormatString
            End Get
            Set(ByVal value As String)
                mFormatString = If(value, "")
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Formats numbers and dates with FormatString when FormatType asks for it.</summary>
        Public Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If mFormatString <> "" AndAlso mFormatType <> FormatType.None AndAlso TypeOf value Is IFormattable Then
                If mFormatType = FormatType.DateTime AndAlso Not TypeOf value Is Date Then Return value.ToString()
                If mFormatType = FormatType.Numeric AndAlso (TypeOf value Is Date OrElse Not IsNumeric(value)) Then Return value.ToString()
                Return CType(value, IFormattable).ToString(mFormatString, Nothing)
            End If
            Return value.ToString()
        End Function
    End Class

    ''' <summary>Which of an appearance's settings are in force.</summary>
    Public Class AppearanceOptions
        Private ReadOnly mOwner As AppearanceObject
        Private mUseBackColor, mUseBorderColor, mUseFont, mUseForeColor As Boolean

        Friend Sub New(ByVal owner As AppearanceObject)
            mOwner = owner
        End Sub

        Public Property UseBackColor() As Boolean
            Get
                Return mUseBackColor
            End Get
            Set(ByVal value As Boolean)
                mUseBackColor = value
                mOwner.OnChanged()
            End Set
        End Property

        Public Property UseBorderColor() As Boolean
            Get
                Return mUseBorderColor
            End Get
            Set(ByVal value As Boolean)
                mUseBorderColor = value
                mOwner.OnChanged()
            End Set
        End Property

        Public Property UseFont() As Boolean
            Get
                Return mUseFont
            End Get
            Set(ByVal value As Boolean)
                mUseFont = value
                mOwner.OnChanged()
            End Set
        End Property

        Public Property UseForeColor() As Boolean
            Get
                Return mUseForeColor
            End Get
            Set(ByVal value As Boolean)
                mUseForeColor = value
                mOwner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Colours and font of a control part; the owner applies them when they change.</summary>
    Public Class AppearanceObject
        Private mBackColor As Color = Color.Empty
        Private mBackColor2 As Color = Color.Empty
        Private mBorderColor As Color = Color.Empty
        Private mForeColor As Color = Color.Empty
        Private mFont As Font
        Private mGradientMode As Drawing2D.LinearGradientMode = Drawing2D.LinearGradientMode.Horizontal
        Private ReadOnly mOptions As AppearanceOptions
        Friend Event Changed As EventHandler

        Public Sub New()
            mOptions = New AppearanceOptions(Me)
        End Sub

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Options() As AppearanceOptions
            Get
                Return mOptions
            End Get
        End Property

        Public Property BackColor() As Color
            Get
                Return mBackColor
            End Get
            Set(ByVal value As Color)
                mBackColor = value
                OnChanged()
            End Set
        End Property

        Public Property BackColor2() As Color
            Get
                Return mBackColor2
            End Get
            Set(ByVal value As Color)
                mBackColor2 = value
                OnChanged()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return mBorderColor
            End Get
            Set(ByVal value As Color)
                mBorderColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor() As Color
            Get
                Return mForeColor
            End Get
            Set(ByVal value As Color)
                mForeColor = value
                OnChanged()
            End Set
        End Property

        Public Property Font() As Font
            Get
                ' Unset, the appearance has the default font, as in DevExpress.
                Return If(mFont, Control.DefaultFont)
            End Get
            Set(ByVal value As Font)
                mFont = value
                OnChanged()
            End Set
        End Property

        Public Property GradientMode() As Drawing2D.LinearGradientMode
            Get
                Return mGradientMode
            End Get
            Set(ByVal value As Drawing2D.LinearGradientMode)
                mGradientMode = value
                OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Which column settings a saved grid layout holds.</summary>
    Public Class OptionsColumnLayout
        Public Property StoreAllOptions As Boolean
        Public Property StoreAppearance As Boolean
        Public Property StoreLayout As Boolean = True
        Public Property AddNewColumns As Boolean = True
    End Class

    ''' <summary>Which parts of a grid view a saved layout holds (see GridLayout.vb for the format).</summary>
    Public Class OptionsLayoutGrid
        Private ReadOnly mColumns As New OptionsColumnLayout

        Public ReadOnly Property Columns() As OptionsColumnLayout
            Get
                Return mColumns
            End Get
        End Property

        Public Property StoreAppearance As Boolean
        Public Property StoreDataSettings As Boolean = True
        Public Property StoreVisualOptions As Boolean = True
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Delegate Sub SelectionChangedEventHandler(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace
