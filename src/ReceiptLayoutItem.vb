' Describes one positioned text element of a receipt layout: its size, location, font, text and
' horizontal alignment. XML serialization skips the live Font and writes FontInfo under the
' element name "Font" instead. Reading FontInfo back rebuilds the Font, so the two properties stay
' paired. Value and ID carry runtime data that neither serializer keeps.
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D

Namespace BrateNo
<Serializable()> _
Public Class ReceiptLayoutItem
    Private mSize As Size
    Private mLocation As Point
    Private mFont As Font
    Private mText As String
    Private mHAlign As HorizontalAlignment
    Private mFontInfo As ReceiptFont


    ''' <summary>
    ''' XmlIgnore keeps the Font object out of XML output, because FontInfo stands in for it there.
    ''' </summary>
    <XmlIgnore()> Public Property Font() As Font
        Get
            Return mFont
        End Get
        Set(ByVal value As Font)
            mFont = value
        End Set
    End Property

    ''' <summary>
    ''' The getter builds a new ReceiptFont from the current Font on every read. Changing the
    ''' returned object therefore has no effect unless it is assigned back through the setter.
    ''' </summary>
    <XmlElement("Font"), _
     System.ComponentModel.Browsable(False)> _
    Public Property FontInfo() As ReceiptFont
        Get
            Return New ReceiptFont(mFont)
        End Get
        Set(ByVal value As ReceiptFont)
            mFontInfo = value
            ' The setter rebuilds the live Font at once, so after deserialization Font is already
            ' usable.
            mFont = mFontInfo.ToFont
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
    ''' Friend and NonSerialized, so neither the XML serializer nor binary serialization keeps this
    ''' value.
    ''' </summary>
    <NonSerialized()> Private mValue As String
    Friend Property Value() As String
        Get
            Return mValue
        End Get
        Set(ByVal value As String)
            mValue = value
        End Set
    End Property

    <NonSerialized()> Private mID As String
    ''' <summary>
    ''' The property grid shows ID as read-only with its name in parentheses, and XML output skips
    ''' it.
    ''' </summary>
    <System.ComponentModel.ReadOnly(True), _
     System.ComponentModel.ParenthesizePropertyName(True), _
     XmlIgnore()> _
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
