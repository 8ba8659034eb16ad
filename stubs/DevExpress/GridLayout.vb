' Stands in for the DevExpress grid layout save/restore (GridView.SaveLayoutToStream and
' RestoreLayoutFromStream).
'
' Layout format (what SaveLayoutToStream writes; RestoreLayoutFromStream reads the same):
'
'   <XtraSerializer version="1.0" application="View">
'     <property name="Columns" iskey="true" value="2">
'       <property name="Item1" isnull="true" iskey="true">
'         <property name="FieldName">DocNumber</property>
'         <property name="Visible">true</property>
'         <property name="VisibleIndex">0</property>
'         <property name="Width">75</property>
'       </property>
'       <property name="Item2" isnull="true" iskey="true">
'         <property name="FieldName">DocID</property>
'         <property name="Visible">false</property>
'         <property name="VisibleIndex">-1</property>
'       </property>
'     </property>
'   </XtraSerializer>
'
' The plainest layout the reader accepts: an empty text, or any single XML element (nothing changes).
' Element names and the root do not matter: every element whose "name" attribute starts with "Item"
' is one column, and its child elements, by their "name" attribute, give FieldName (which finds the
' column; "Name" is used when FieldName is missing), Visible, VisibleIndex, Width, Caption, and with
' data settings SortOrder (None/Ascending/Descending) and SortIndex. A setting left out stays as it
' is; columns the layout does not list stay as they are (hidden if the options say not to add new
' columns).
Imports System.IO
Imports System.Linq
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Grid

    Friend Module GridLayout

        Friend Sub Save(ByVal view As GridView, ByVal stream As Stream, ByVal options As OptionsLayoutGrid)
            Dim settings As New XmlWriterSettings
            settings.Indent = True
            settings.Encoding = New Text.UTF8Encoding(False)
            settings.CloseOutput = False
            Using w As XmlWriter = XmlWriter.Create(stream, settings)
                w.WriteStartElement("XtraSerializer")
                w.WriteAttributeString("version", "1.0")
                w.WriteAttributeString("application", "View")
                w.WriteStartElement("property")
                w.WriteAttributeString("name", "Columns")
                w.WriteAttributeString("iskey", "true")
                w.WriteAttributeString("value", view.Columns.Count.ToString())
                Dim n As Integer = 0
                For Each c As GridColumn In view.Columns
                    n += 1
                    w.WriteStartElement("property")
                    w.WriteAttributeString("name", "Item" & n)
                    w.WriteAttributeString("isnull", "true")
                    w.WriteAttributeString("iskey", "true")
                    WriteProperty(w, "Name", c.Name)
                    WriteProperty(w, "FieldName", c.FieldName)
                    If c.Caption <> "" Then WriteProperty(w, "Caption", c.Caption)
                    WriteProperty(w, "Visible", If(c.Visible, "true", "false"))
                    WriteProperty(w, "VisibleIndex", c.VisibleIndex.ToString())
                    WriteProperty(w, "Width", c.Width.ToString())
                    If options.StoreDataSettings Then
                        Dim si As GridColumnSortInfo = view.SortInfo.FirstOrDefault(Function(s) s.Column Is c)
                        WriteProperty(w, "SortOrder", If(si Is Nothing, "None", si.SortOrder.ToString()))
                        WriteProperty(w, "SortIndex", If(si Is Nothing, "-1", view.SortInfo.IndexOf(si).ToString()))
                    End If
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
        End Sub

        Private Sub WriteProperty(ByVal w As XmlWriter, ByVal name As String, ByVal value As String)
            w.WriteStartElement("property")
            w.WriteAttributeString("name", name)
            w.WriteString(value)
            w.WriteEndElement()
        End Sub

        Friend Sub Restore(ByVal view As GridView, ByVal stream As Stream, ByVal options As OptionsLayoutGrid)
            Dim text As String
            Using r As New StreamReader(stream, New Text.UTF8Encoding(False), True, 1024, True)
                text = r.ReadToEnd()
            End Using
            If text.Trim() = "" Then Return
            Dim doc As New XmlDocument
            doc.LoadXml(text.Trim())
            Dim entries As New List(Of Dictionary(Of String, String))
            For Each el As XmlElement In doc.GetElementsByTagName("*")
                If Not el.GetAttribute("name").StartsWith("Item", StringComparison.Ordinal) Then Continue For
                Dim props As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each child As XmlNode In el.ChildNodes
                    Dim ce As XmlElement = TryCast(child, XmlElement)
                    If ce IsNot Nothing AndAlso ce.HasAttribute("name") Then props(ce.GetAttribute("name")) = ce.InnerText
                Next
                If props.ContainsKey("FieldName") OrElse props.ContainsKey("Name") Then entries.Add(props)
            Next
            If entries.Count = 0 Then Return

            view.BeginUpdate()
            Try
                Dim listed As New List(Of GridColumn)
                Dim sorts As New List(Of KeyValuePair(Of Integer, GridColumnSortInfo))
                For Each props As Dictionary(Of String, String) In entries
                    Dim c As GridColumn = Nothing
                    If props.ContainsKey("FieldName") Then c = view.Columns.ColumnByFieldName(props("FieldName"))
                    If c Is Nothing AndAlso props.ContainsKey("Name") Then c = view.Columns.ColumnByName(props("Name"))
                    If c Is Nothing Then
                        If Not props.ContainsKey("FieldName") OrElse props("FieldName") = "" Then Continue For
                        c = view.Columns.AddField(props("FieldName"))
                    End If
                    listed.Add(c)
                    Dim v As String = Nothing
                    If props.TryGetValue("Caption", v) Then c.Caption = v
                    If props.TryGetValue("Width", v) AndAlso IsNumeric(v) Then c.Width = CInt(v)
                    Dim visible As Boolean = c.Visible
                    If props.TryGetValue("Visible", v) Then Boolean.TryParse(v, visible)
                    Dim index As Integer = c.VisibleIndex
                    If props.TryGetValue("VisibleIndex", v) AndAlso IsNumeric(v) Then index = CInt(v)
                    c.SetVisibleIndexQuiet(If(visible, Math.Max(0, index), -1))
                    If options.StoreDataSettings AndAlso props.TryGetValue("SortOrder", v) Then
                        Dim order As Data.ColumnSortOrder
                        If [Enum].TryParse(v, True, order) AndAlso order <> Data.ColumnSortOrder.None Then
                            Dim si As Integer = 0
                            If props.ContainsKey("SortIndex") AndAlso IsNumeric(props("SortIndex")) Then si = CInt(props("SortIndex"))
                            sorts.Add(New KeyValuePair(Of Integer, GridColumnSortInfo)(si, New GridColumnSortInfo(c, order)))
                        End If
                    End If
                Next
                If Not options.Columns.AddNewColumns Then
                    For Each c As GridColumn In view.Columns
                        If Not listed.Contains(c) Then c.SetVisibleIndexQuiet(-1)
                    Next
                End If
                ' Visible columns are renumbered 0, 1, 2... in their stored order; a listed column goes before an unlisted one at the same index.
                Dim shown As List(Of GridColumn) = view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ThenBy(Function(c) If(listed.Contains(c), 0, 1)).ToList()
                For i As Integer = 0 To shown.Count - 1
                    shown(i).SetVisibleIndexQuiet(i)
                Next
                If options.StoreDataSettings Then
                    view.SortInfo.Clear()
                    view.SortInfo.AddRange(sorts.OrderBy(Function(kv) kv.Key).Select(Function(kv) kv.Value).ToArray())
                End If
            Finally
                view.EndUpdate()
            End Try
        End Sub
    End Module

End Namespace
