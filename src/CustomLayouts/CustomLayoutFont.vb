' Holds a font's name, point size and four style flags as plain serializable values, and converts
' them to and from a GDI+ Font. NodeToItem fills one from XML attributes and calls ToFont to give
' an item its Font.
Namespace BrateNo.CustomLayouts

    <Serializable()> _
    Public Class CustomLayoutFont
        Private mName As String
        Private mSize As Single
        Private mBold As Boolean
        Private mItalic As Boolean
        Private mStrikeout As Boolean
        Private mUnderline As Boolean

        Public Property FontName() As String
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property
        Public Property Size() As Single
            Get
                Return mSize
            End Get
            Set(ByVal value As Single)
                mSize = value
            End Set
        End Property
        Public Property Bold() As Boolean
            Get
                Return mBold
            End Get
            Set(ByVal value As Boolean)
                mBold = value
            End Set
        End Property
        Public Property Italic() As Boolean
            Get
                Return mItalic
            End Get
            Set(ByVal value As Boolean)
                mItalic = value
            End Set
        End Property
        Public Property Strikeout() As Boolean
            Get
                Return mStrikeout
            End Get
            Set(ByVal value As Boolean)
                mStrikeout = value
            End Set
        End Property
        Public Property Underline() As Boolean
            Get
                Return mUnderline
            End Get
            Set(ByVal value As Boolean)
                mUnderline = value
            End Set
        End Property

        ''' <summary>
        ''' The defaults are 13-point Tahoma with no styles; NodeToItem overwrites them from the
        ''' attributes.
        ''' </summary>
        Friend Sub New()
            mName = "Tahoma"
            mSize = 13
            mBold = False
            mItalic = False
            mStrikeout = False
            mUnderline = False
        End Sub
        ''' <summary>
        ''' Copies the family name and the size in points, so a font measured in other units is
        ''' stored as its point equivalent.
        ''' </summary>
        Friend Sub New(ByVal val As Font)
            mName = val.FontFamily.Name
            mSize = val.SizeInPoints
            mBold = val.Bold
            mItalic = val.Italic
            mStrikeout = val.Strikeout
            mUnderline = val.Underline
        End Sub

        ''' <summary>
        ''' Each style flag is a separate bit added at most once, so the sum equals an Or of the
        ''' flags. Example: Bold and Underline give 1 + 4 = 5.
        ''' </summary>
        Friend Function ToFont() As Font
            Dim fStyle As FontStyle = New FontStyle
            If mBold = True Then
                fStyle += FontStyle.Bold
            End If
            If mItalic = True Then
                fStyle += FontStyle.Italic
            End If
            If mStrikeout = True Then
                fStyle += FontStyle.Strikeout
            End If
            If mUnderline = True Then
                fStyle += FontStyle.Underline
            End If
            Return New Font(mName, mSize, fStyle, GraphicsUnit.Point)
        End Function
    End Class
End Namespace
