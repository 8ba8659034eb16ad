' Converts DX grid layouts into Telerik GridLayout XML. ConvertGrids reads each active user's
' stored layout for the party, city and rural views from Options via GetDXView. It passes each one
' through ConvertLayout and writes the result to GridViews with SaveToDB. GetConvertedDefault runs
' the same conversion on the built-in default layouts from resources. ConvertLayout collects one
' ColumnInfo per column through GetColumnInfo, which also renames some fields. It then orders the
' columns by their old visible index and renumbers them.
Imports System.Windows.Markup
Imports System.Xml.Linq

Namespace BrateNo.GridViews.Converters
Public Class DXToTelerik
    Public Sub ConvertGrids()
        Dim db As New ServerDataDC

        Dim dx As String = String.Empty
        Dim converted As String = String.Empty
        ' If(us.Active, False) treats a null Active as inactive, so only users explicitly marked
        ' True are converted.
        For Each u In From _
                      us In db.Users _
                      Where If(us.Active, False) = True
            dx = GetDXView(u.UserID, ViewTypeEnum.PartyView)
            ' An empty result means the user has no stored layout for this view, so nothing is
            ' written for it.
            If Not dx = String.Empty Then
                converted = ConvertLayout(dx)
                SaveToDB("Party", u.UserID, converted)
            End If
            dx = GetDXView(u.UserID, ViewTypeEnum.CityView)
            If Not dx = String.Empty Then
                converted = ConvertLayout(dx)
                SaveToDB("City", u.UserID, converted)
            End If
            dx = GetDXView(u.UserID, ViewTypeEnum.RuralView)
            If Not dx = String.Empty Then
                converted = ConvertLayout(dx)
                SaveToDB("Rural", u.UserID, converted)
            End If
        Next u
    End Sub

    ''' <summary>
    ''' A viewType outside the three cases leaves dx empty, and ConvertLayout then throws while
    ''' parsing it.
    ''' </summary>
    Public Function GetConvertedDefault(viewType As ViewTypeEnum) As String
        Dim dx As String = String.Empty
        Dim converted As String = String.Empty
        Select Case viewType
            Case Is = ViewTypeEnum.PartyView
                dx = My.Resources.DefaultDocGridViewParty
            Case Is = ViewTypeEnum.CityView
                dx = My.Resources.DefaultDocGridViewCity
            Case Is = ViewTypeEnum.RuralView
                dx = My.Resources.DefaultDocGridViewRural
        End Select
        converted = ConvertLayout(dx)
        Debug.WriteLine("Old: " & dx)
        Debug.WriteLine("New: " & converted)
        Return converted
    End Function

    ''' <summary>
    ''' Returns the OptionValue of the first Options row matching the user and the view's key, or an
    ''' empty string if none exists. The rural view is stored under the key doc_grid_view_trs.
    ''' </summary>
    Private Function GetDXView(userID As Integer, viewType As ViewTypeEnum) As String
        Dim db As New ServerDataDC
        Dim items As IQueryable(Of [Option])
        Dim layout As String = String.Empty
        Dim name As String = String.Empty
        Select Case viewType
            Case Is = ViewTypeEnum.PartyView
                name = "doc_grid_view_party"
            Case Is = ViewTypeEnum.CityView
                name = "doc_grid_view_city"
            Case Is = ViewTypeEnum.RuralView
                name = "doc_grid_view_trs"
        End Select
        items = From o As [Option] In db.Options
                Where o.OptionKey = name And o.UserID = userID
        If items.Any Then
            layout = items.FirstOrDefault.OptionValue
        End If
        Return layout
    End Function

    ''' <summary>
    ''' Produces &lt;GridLayout version="1"&gt;&lt;Columns&gt; with one &lt;Column name width index
    ''' visible/&gt; per source column, in old visible-index order.
    ''' </summary>
    Private Function ConvertLayout(dxLayout As String) As String
        Dim doc As XDocument = XDocument.Parse(dxLayout)
        Dim layout As New XDocument
        Dim namesParent As New XElement("GridLayout")
        Dim infos As New List(Of ColumnInfo)()
        namesParent.SetAttributeValue("version", 1)
        layout.Add(namesParent)
        Dim columns As XElement = New XElement("Columns")

        '<Column name="">
        '           <column attr value />
        '<Column>
        '   repeated for all columns
        Dim nodes = doc.Descendants.Where(Function(t) t.Attributes.Where(Function(a) a.Value Like "Item*").Any)
        Dim c As ColumnInfo
        ' A column is any element carrying an attribute whose value matches the Like pattern
        ' "Item*", that is, one that starts with Item.
        For Each node In nodes
            c = GetColumnInfo(node)
            infos.Add(c)
        Next

        ' OrderBy buffers and sorts on first enumeration, so the order uses the original indexes
        ' even though the loop below overwrites VisibleIndex.
        Dim newInfos As IOrderedEnumerable(Of ColumnInfo) = infos.OrderBy(Function(c1) c1.VisibleIndex)

        ' Visible columns are renumbered from 0 without gaps; hidden ones keep their old index.
        ' Visible indexes 0, 2, 5 become 0, 1, 2.
        Dim index As Integer = 0
        For Each column In newInfos
            Dim columnNode As New XElement("Column")
            If column.IsVisible Then
                column.VisibleIndex = index
                index += 1
            End If
            columnNode.SetAttributeValue("name", column.FieldName)
            columnNode.SetAttributeValue("width", column.Width)
            columnNode.SetAttributeValue("index", column.VisibleIndex)
            ' Booleans are written via ToString, giving "True" or "False".
            columnNode.SetAttributeValue("visible", column.IsVisible)
            columns.Add(columnNode)
        Next
        namesParent.Add(columns)
        Return layout.ToString
    End Function

    ''' <summary>
    ''' Every descendant of the column is expected to carry a name attribute; one without it throws.
    ''' Properties that are absent keep their defaults. A non-numeric Width or VisibleIndex makes
    ''' CInt throw.
    ''' </summary>
    Private Function GetColumnInfo(column As XElement) As ColumnInfo
        Dim c As New ColumnInfo
        For Each prop In column.Descendants
            Select Case prop.Attribute("name").Value
                Case Is = "FieldName"
                    c.FieldName = prop.Value
                Case Is = "Width"
                    c.Width = CInt(prop.Value)
                Case Is = "Visible"
                    c.IsVisible = Boolean.Parse(prop.Value)
                Case Is = "VisibleIndex"
                    c.VisibleIndex = CInt(prop.Value)
            End Select
        Next

        ' Maps DX field names to the names written to the new layout. Fields not listed pass
        ' through unchanged.
        Select Case c.FieldName
            Case Is = "Assessor Number"
                c.FieldName = "AssessorNumber"
            Case Is = "Recorded"
                ' A visible Recorded column saved with width 0 is given width 66, while a hidden
                ' one keeps 0.
                If c.Width = 0 And c.IsVisible Then
                    c.Width = 66
                End If
            Case Is = "CityName"
                c.FieldName = "City"
            Case Is = "SubdivisionName"
                c.FieldName = "Subdivision"
            Case Is = "DocNotes"
                c.FieldName = "Notes"
            Case Is = "DeptName"
                c.FieldName = "Department"
        End Select
        Return c
    End Function

    ''' <summary>
    ''' Upserts by the key of Search type, user and view name. The first matching row gets the new
    ''' ViewData; otherwise a new row is inserted. Nothing is stored until SubmitChanges runs.
    ''' </summary>
    Private Sub SaveToDB(viewName As String, userID As Integer, data As String)
        Dim db As New ServerDataDC
        ' Every converted layout is filed under the Search grid type.
        Dim GridViewType As GridViewTypeEnum = GridViewTypeEnum.Search
        Dim items As IQueryable(Of GridView) = From it As GridView In db.GridViews
                                               Where it.GridViewTypeID = GridViewType And it.UserID = userID _
                                               And it.Name = viewName
        If items.Any Then
            items.FirstOrDefault.ViewData = data
        Else
            Dim view As GridView
            view = New GridView
            view.GridViewTypeID = GridViewType
            view.Name = viewName
            view.UserID = userID
            view.ViewData = data
            db.GridViews.InsertOnSubmit(view)
        End If
        db.SubmitChanges()
    End Sub
End Class
End Namespace
