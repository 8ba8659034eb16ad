' Stands in for Infragistics.Win (Infragistics NetAdvantage for WinForms): Appearance, ValueListItem and
' the shared enums, as the program's forms use them.

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum VAlign
        [Default]
        Top
        Middle
        Bottom
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Solid
        InsetSoft
        RaisedSoft
    End Enum

    Public Enum UIElementButtonStyle
        [Default]
        Popup
    End Enum

    Public Enum DropDownStyle
        [Default]
        DropDown
        DropDownList
    End Enum

    Public Enum Alpha
        [Default]
        Opaque
        Transparent
    End Enum

    Public Class FontData
        Public Property Bold As DefaultableBoolean = DefaultableBoolean.Default
    End Class

    ''' <summary>
    ''' Colours, image and alignment that a control takes over when the appearance is assigned to it.
    ''' Image is an index into the control's ImageList or an Image.
    ''' </summary>
    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property ForeColorDisabled As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderAlpha As Alpha = Alpha.Default
        Public Property Image As Object
        Public Property ImageHAlign As HAlign = HAlign.Default
        Public Property TextHAlign As HAlign = HAlign.Default
        Public Property TextVAlign As VAlign = VAlign.Default
        Public ReadOnly Property FontData As New FontData

        ''' <summary>The ContentAlignment of these alignments, or the given default where unset.</summary>
        Friend Function ToContentAlignment(h As HAlign, v As VAlign, dflt As ContentAlignment) As ContentAlignment
            If h = HAlign.Default AndAlso v = VAlign.Default Then Return dflt
            Dim col As Integer = If(h = HAlign.Center, 1, If(h = HAlign.Right, 2, If(h = HAlign.Left, 0, AlignColumn(dflt))))
            Dim row As Integer = If(v = VAlign.Middle, 1, If(v = VAlign.Bottom, 2, If(v = VAlign.Top, 0, AlignRow(dflt))))
            ' ContentAlignment values are 1,2,4 (top) ... 256,512,1024 (bottom).
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function

        Private Shared Function AlignColumn(a As ContentAlignment) As Integer
            Dim bit As Integer = CInt(Math.Log(CInt(a), 2))
            Return bit Mod 4
        End Function

        Private Shared Function AlignRow(a As ContentAlignment) As Integer
            Dim bit As Integer = CInt(Math.Log(CInt(a), 2))
            Return bit \ 4
        End Function
    End Class

    ''' <summary>One entry of an editor's value list: a stored value shown as its display text.</summary>
    Public Class ValueListItem
        Private mDisplayText As String

        Public Sub New()
        End Sub

        Public Sub New(dataValue As Object, displayText As String)
            Me.DataValue = dataValue
            Me.DisplayText = displayText
        End Sub

        Public Property DataValue As Object
        Public Property Tag As Object

        Public Property DisplayText As String
            Get
                If mDisplayText Is Nothing AndAlso DataValue IsNot Nothing Then Return DataValue.ToString()
                Return mDisplayText
            End Get
            Set(value As String)
                mDisplayText = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return DisplayText
        End Function
    End Class

End Namespace
