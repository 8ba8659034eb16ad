' Stand-in for the report class of the ActiveReports for .NET reporting library
' (DataDynamics.ActiveReports.ActiveReport): the sections, page settings, style sheet, data source and events a
' report class sets up; Run (in Engine.vb) turns them into the pages of Document.

Imports System.ComponentModel
Imports System.Drawing

Namespace DataDynamics.ActiveReports

    <ToolboxItem(False), DesignTimeVisible(False)>
    Partial Public Class ActiveReport
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _sections As SectionCollection
        Private ReadOnly _pageSettings As New PageSettings
        Private ReadOnly _styleSheet As New DDCssLib.StyleSheet
        Private ReadOnly _fields As New FieldCollection
        Private ReadOnly _document As New Global.DataDynamics.ActiveReports.Document.Document("")

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event PageStart As EventHandler
        Public Event PageEnd As EventHandler
        Public Event ReportEnd As EventHandler

        Public Delegate Sub FetchEventHandler(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        ''' <summary>Passed to FetchData for each record.</summary>
        Public Class FetchEventArgs
            Inherits EventArgs
        End Class

        Public Sub New()
            _sections = New SectionCollection(Me)
        End Sub

        Public Property Name As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property Sections As SectionCollection
            Get
                Return _sections
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property PageSettings As PageSettings
            Get
                Return _pageSettings
            End Get
        End Property

        <Browsable(False)>
        Public ReadOnly Property StyleSheet As DDCssLib.StyleSheet
            Get
                Return _styleSheet
            End Get
        End Property

        ''' <summary>The width of the printed area in inches.</summary>
        Public Property PrintWidth As Single = 6.5

        Public Property MasterReport As Boolean

        ''' <summary>A DataTable, DataView, DataSet (with DataMember), an array of DataRow or any list of objects.</summary>
        <Browsable(False)>
        Public Property DataSource As Object

        Public Property DataMember As String

        ''' <summary>Named values of the current record.</summary>
        <Browsable(False)>
        Public ReadOnly Property Fields As FieldCollection
            Get
                Return _fields
            End Get
        End Property

        <Browsable(False)>
        Public ReadOnly Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
        End Property

        ''' <summary>The page being laid out while the report runs.</summary>
        <Browsable(False)>
        Public ReadOnly Property PageNumber As Integer
            Get
                If _parent IsNot Nothing Then Return _parent.PageNumber
                Return _pageNumber
            End Get
        End Property

        ''' <summary>The report this one runs inside, as a sub-report.</summary>
        <Browsable(False)>
        Public ReadOnly Property ParentReport As ActiveReport
            Get
                Return _parent
            End Get
        End Property

    End Class

    ''' <summary>Paper, margins and orientation, in inches.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class PageSettings
        Private ReadOnly _margins As New Margins

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Margins As Margins
            Get
                Return _margins
            End Get
        End Property

        Public Property Orientation As Global.DataDynamics.ActiveReports.Document.PageOrientation
        Public Property PaperWidth As Single = 8.5
        Public Property PaperHeight As Single = 11
        Public Property PaperKind As Printing.PaperKind = Printing.PaperKind.Letter
        Public Property PaperName As String
        Public Property DefaultPaperSize As Boolean = True
        Public Property Gutter As Single

        ''' <summary>The sheet as printed: the paper, turned for landscape.</summary>
        Friend Function PageSize() As SizeF
            Dim w As Single = If(PaperWidth > 0, PaperWidth, 8.5F)
            Dim h As Single = If(PaperHeight > 0, PaperHeight, 11.0F)
            If Orientation = Global.DataDynamics.ActiveReports.Document.PageOrientation.Landscape Then Return New SizeF(Math.Max(w, h), Math.Min(w, h))
            Return New SizeF(w, h)
        End Function
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class Margins
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
        Public Property Left As Single = 1
        Public Property Right As Single = 1
    End Class

    Public Class Field
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class FieldCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, Field)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Public Overloads Function Add(ByVal name As String) As Field
            If Contains(name) Then Return Item(name)
            Dim f As New Field With {.Name = name}
            Add(f)
            Return f
        End Function

        Protected Overrides Function GetKeyForItem(ByVal item As Field) As String
            Return item.Name
        End Function
    End Class

End Namespace
