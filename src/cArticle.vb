' Holds one article's ID, title, content, type, timed flag and a Windows Forms dialog result, each
' in its own private field. The Category and Description attributes let a property grid group and
' describe ID and Title. New instances start as Notice.
Imports System.ComponentModel

Namespace BrateNo
Public Class cArticle
    Private mArticleID As Long
    Private mTitle As String
    Private mContent As String
    Private mArticleType As ArticleType
    Private mTimed As Boolean
    ''' <summary>
    ''' Until it is set, this holds DialogResult.None.
    ''' </summary>
    Private mResult As Windows.Forms.DialogResult

    <Category("Info"), Description("This is the ID of the article")>
    Public Property ArticleID() As Long
        Get
            Return mArticleID
        End Get
        Set(ByVal value As Long)
            mArticleID = value
        End Set
    End Property

    <Category("Info"), Description("This is the article title string.")>
    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property

    Public Property Content() As String
        Get
            Return mContent
        End Get
        Set(ByVal value As String)
            mContent = value
        End Set
    End Property

    ''' <summary>
    ''' The enum is backed by Long with fixed values 0 and 1, so stored numbers map directly to
    ''' these members.
    ''' </summary>
    Public Enum ArticleType As Long
        Announcement = 0
        Notice = 1
    End Enum

    Public Property Type() As ArticleType
        Get
            Return mArticleType
        End Get
        Set(ByVal value As ArticleType)
            mArticleType = value
        End Set
    End Property

    Public Property Timed() As Boolean
        Get
            Return mTimed
        End Get
        Set(ByVal value As Boolean)
            mTimed = value
        End Set
    End Property

    Public Property Result() As Windows.Forms.DialogResult
        Get
            Return mResult
        End Get
        Set(ByVal value As Windows.Forms.DialogResult)
            mResult = value
        End Set
    End Property

    Public Sub New()
        ' Without this line, the field's default of 0 would make every new article an
        ' Announcement.
        mArticleType = ArticleType.Notice
    End Sub

End Class
End Namespace
