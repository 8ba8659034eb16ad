' Describes one text box on a layout: position and size in hundredths of an inch, a font, an
' alignment, and a Text template whose tags ReplaceTags fills into Value before drawing.
Imports System.Drawing.Design
Imports System.Drawing
Imports System.Windows.Forms

Namespace BrateNo.CustomLayouts

    Public Class CustomLayoutItem
        Private mSize As Size
        Private mLocation As Point
        Private mFont As Font
        Private mText As String
        Private mHAlign As HorizontalAlignment
        Private mValue As String
        Private mID As String

        Public Property Font() As Font
            Get
                Return mFont
            End Get
            Set(ByVal value As Font)
                mFont = value
            End Set
        End Property
        Public Property Size() As Size
            Get
                Return mSize
            End Get
            Set(ByVal value As Size)
                mSize = value
            End Set
        End Property
        Public Property Location() As Point
            Get
                Return mLocation
            End Get
            Set(ByVal value As Point)
                mLocation = value
            End Set
        End Property
        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
            End Set
        End Property
        Public Property HAlignment() As HorizontalAlignment
            Get
                Return mHAlign
            End Get
            Set(ByVal value As HorizontalAlignment)
                mHAlign = value
            End Set
        End Property
        ''' <summary>
        ''' Overwritten by ReplaceTags for each data row before drawing, and never saved.
        ''' </summary>
        Friend Property Value() As String
            Get
                Return mValue
            End Get
            Set(ByVal value As String)
                mValue = value
            End Set
        End Property

        ''' <summary>
        ''' Shown read-only and with its name in parentheses in a property grid. Open and Save
        ''' neither read nor write it.
        ''' </summary>
        <System.ComponentModel.ReadOnly(True)> _
        <System.ComponentModel.ParenthesizePropertyName(True)> _
        Public Property ID() As String
            Get
                Return mID
            End Get
            Set(ByVal value As String)
                mID = value
            End Set
        End Property
    End Class
End Namespace
