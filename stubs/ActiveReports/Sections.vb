' Stand-in for the sections of the ActiveReports for .NET reporting library (DataDynamics.ActiveReports): report,
' page and group headers and footers and the detail, each with its controls and its Format, BeforePrint and
' AfterPrint events.

Imports System.ComponentModel
Imports System.Drawing

Namespace DataDynamics.ActiveReports

    ''' <summary>A horizontal band of a report, Height inches tall, holding controls.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public MustInherit Class Section
        Inherits Component

        Private ReadOnly _controls As ControlCollection
        Friend Report As ActiveReport
        Friend ReadOnly PendingBookmarks As New List(Of String)

        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler
        Public Event AfterPrint As EventHandler

        Protected Sub New()
            _controls = New ControlCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property CanShrink As Boolean
        Public Property KeepTogether As Boolean
        Public Property BackColor As Color = Color.Transparent

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Controls As ControlCollection
            Get
                Return _controls
            End Get
        End Property

        Friend MustOverride ReadOnly Property Type As SectionType

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    Public Class ReportHeader
        Inherits Section

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.ReportHeader
            End Get
        End Property
    End Class

    Public Class ReportFooter
        Inherits Section

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.ReportFooter
            End Get
        End Property
    End Class

    Public Class PageHeader
        Inherits Section

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.PageHeader
            End Get
        End Property
    End Class

    Public Class PageFooter
        Inherits Section

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.PageFooter
            End Get
        End Property
    End Class

    ''' <summary>Printed once for each record, in ColumnCount columns (down, then across).</summary>
    Public Class Detail
        Inherits Section

        Public Property NewPage As NewPage
        Public Property ColumnCount As Integer = 1
        Public Property ColumnSpacing As Single

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.Detail
            End Get
        End Property

        ''' <summary>Adds an entry for the record being printed to the document's table of contents.</summary>
        Public Sub AddBookmark(ByVal text As String)
            PendingBookmarks.Add(text)
        End Sub
    End Class

    ''' <summary>Printed when the value of DataField changes from one record to the next (or once when DataField is
    ''' empty), before the records of its group.</summary>
    Public Class GroupHeader
        Inherits Section

        Public Property DataField As String
        Public Property NewPage As NewPage
        Public Property RepeatStyle As RepeatStyle

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.GroupHeader
            End Get
        End Property
    End Class

    Public Class GroupFooter
        Inherits Section

        Friend Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.GroupFooter
            End Get
        End Property
    End Class

    ''' <summary>The sections of a report, in printing order (group headers outermost first, footers innermost first).</summary>
    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)

        Private ReadOnly _owner As ActiveReport

        Friend Sub New(ByVal owner As ActiveReport)
            _owner = owner
        End Sub

        ''' <summary>Adds a new section of the given type, placed where that type prints.</summary>
        Public Overloads Function Add(ByVal type As SectionType, ByVal name As String) As Section
            Dim s As Section
            Select Case type
                Case SectionType.ReportHeader : s = New ReportHeader
                Case SectionType.PageHeader : s = New PageHeader
                Case SectionType.GroupHeader : s = New GroupHeader
                Case SectionType.GroupFooter : s = New GroupFooter
                Case SectionType.PageFooter : s = New PageFooter
                Case SectionType.ReportFooter : s = New ReportFooter
                Case Else : s = New Detail
            End Select
            s.Name = name
            s.Height = If(type = SectionType.Detail, 2, 0.25F)
            Dim index As Integer = Count
            For i As Integer = 0 To Count - 1
                If Item(i).Type > type Then index = i : Exit For
            Next
            Insert(index, s)
            Return s
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Section
            Get
                For Each s As Section In Me
                    If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Section)
            item.Report = _owner
            MyBase.InsertItem(index, item)
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Section)
            item.Report = _owner
            MyBase.SetItem(index, item)
        End Sub
    End Class

End Namespace
