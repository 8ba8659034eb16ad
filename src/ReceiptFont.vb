Namespace BrateNo
<Serializable()> _
Public Class ReceiptFont

    Private mTest As Font
    Private mName As String = "Tahoma"
    Private mSize As Single = 13
    Private mBold As Boolean = False
    Private mItalic As Boolean = False
    Private mStrikeout As Boolean = False
    Private mUnderline As Boolean = False

#Region "Properties"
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
#End Region

#Region "Constructors"
    ''' <summary>
    ''' With no Font given, the field defaults apply: Tahoma at 13 points with no style flags.
    ''' </summary>
    Friend Sub New()

    End Sub

    ''' <summary>
    ''' val must not be Nothing, because its members are read directly; SizeInPoints is used so the
    ''' stored size is in points whatever unit the source Font used.
    ''' </summary>
    Friend Sub New(ByVal val As Font)
        mName = val.FontFamily.Name
        mSize = val.SizeInPoints
        mBold = val.Bold
        mItalic = val.Italic
        mStrikeout = val.Strikeout
        mUnderline = val.Underline
    End Sub

#End Region

    ''' <summary>
    ''' New FontStyle starts as Regular (0), and each set flag is added to it. The flags are
    ''' distinct bits, so adding them works like Or: Bold (1) plus Underline (4) gives 5.
    ''' </summary>
    Friend Function ToFont() As Font
        Dim fStyle As New FontStyle

        If mBold Then fStyle += FontStyle.Bold
        If mItalic Then fStyle += FontStyle.Italic
        If mStrikeout Then fStyle += FontStyle.Strikeout
        If mUnderline Then fStyle += FontStyle.Underline

        Return New Font(mName, mSize, fStyle, GraphicsUnit.Point)
    End Function

End Class
End Namespace
