' Stand-in for the layout files of the ActiveReports for .NET reporting library: SaveLayout writes a report's
' sections, controls, page settings, style sheet and script as XML, and LoadLayout builds them back.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Reflection
Imports System.Xml

Namespace DataDynamics.ActiveReports

    Partial Public Class ActiveReport

        Public Sub SaveLayout(ByVal writer As XmlWriter)
            writer.WriteStartDocument()
            writer.WriteStartElement("ActiveReportLayout")
            LayoutIO.WriteProperties(writer, Me, GetType(ActiveReport))
            writer.WriteStartElement("PageSettings")
            LayoutIO.WriteProperties(writer, _pageSettings, GetType(PageSettings))
            writer.WriteStartElement("Margins")
            LayoutIO.WriteProperties(writer, _pageSettings.Margins, GetType(Margins))
            writer.WriteEndElement()
            writer.WriteEndElement()
            For Each rule As DDCssLib.StyleSheetRule In _styleSheet
                writer.WriteStartElement("StyleRule")
                writer.WriteAttributeString("Name", rule.Name)
                If rule.BasedOn IsNot Nothing Then writer.WriteAttributeString("BasedOn", rule.BasedOn)
                writer.WriteString(rule.CssText)
                writer.WriteEndElement()
            Next
            For Each f As Field In _fields
                writer.WriteStartElement("Field")
                writer.WriteAttributeString("Name", f.Name)
                writer.WriteEndElement()
            Next
            For Each s As Section In _sections
                writer.WriteStartElement("Section")
                writer.WriteAttributeString("Type", s.Type.ToString())
                LayoutIO.WriteProperties(writer, s, s.GetType())
                For Each c As ARControl In s.Controls
                    LayoutIO.WriteControl(writer, c)
                Next
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
        End Sub

        ''' <summary>Replaces the report's sections, settings, style sheet, fields and script with those of a layout.</summary>
        Public Sub LoadLayout(ByVal reader As XmlReader)
            Dim doc As New XmlDocument
            doc.Load(reader)
            Dim root As XmlElement = doc.DocumentElement
            _sections.Clear()
            _styleSheet.Clear()
            _fields.Clear()
            LayoutIO.ReadProperties(root, Me, GetType(ActiveReport))
            For Each node As XmlNode In root.ChildNodes
                Dim el As XmlElement = TryCast(node, XmlElement)
                If el Is Nothing Then Continue For
                Select Case el.Name
                    Case "PageSettings"
                        LayoutIO.ReadProperties(el, _pageSettings, GetType(PageSettings))
                        Dim m As XmlElement = CType(el.SelectSingleNode("Margins"), XmlElement)
                        If m IsNot Nothing Then LayoutIO.ReadProperties(m, _pageSettings.Margins, GetType(Margins))
                    Case "StyleRule"
                        _styleSheet.Add(New DDCssLib.StyleSheetRule(el.InnerText, el.GetAttribute("Name"), If(el.HasAttribute("BasedOn"), el.GetAttribute("BasedOn"), Nothing)))
                    Case "Field"
                        _fields.Add(el.GetAttribute("Name"))
                    Case "Section"
                        Dim s As Section = _sections.Add(CType([Enum].Parse(GetType(SectionType), el.GetAttribute("Type")), SectionType), el.GetAttribute("Name"))
                        LayoutIO.ReadProperties(el, s, s.GetType())
                        For Each cn As XmlNode In el.ChildNodes
                            Dim c As ARControl = LayoutIO.ReadControl(TryCast(cn, XmlElement))
                            If c IsNot Nothing Then s.Controls.Add(c)
                        Next
                End Select
            Next
        End Sub

    End Class

    ''' <summary>Writes and reads the plain properties of a layout object as XML attributes.</summary>
    Friend NotInheritable Class LayoutIO
        Private Sub New()
        End Sub

        Private Shared Iterator Function Properties(ByVal t As Type) As IEnumerable(Of PropertyInfo)
            For Each p As PropertyInfo In t.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                If Not p.CanRead OrElse Not p.CanWrite OrElse p.GetIndexParameters().Length > 0 Then Continue For
                If p.DeclaringType Is GetType(Component) Then Continue For
                Dim browsable As BrowsableAttribute = CType(Attribute.GetCustomAttribute(p, GetType(BrowsableAttribute)), BrowsableAttribute)
                If browsable IsNot Nothing AndAlso Not browsable.Browsable AndAlso p.PropertyType IsNot GetType(Image) Then Continue For
                Dim vis As DesignerSerializationVisibilityAttribute = CType(Attribute.GetCustomAttribute(p, GetType(DesignerSerializationVisibilityAttribute)), DesignerSerializationVisibilityAttribute)
                If vis IsNot Nothing AndAlso vis.Visibility = DesignerSerializationVisibility.Hidden Then Continue For
                Dim pt As Type = p.PropertyType
                If pt Is GetType(String) OrElse pt Is GetType(Boolean) OrElse pt Is GetType(Single) OrElse pt Is GetType(Double) OrElse
                   pt Is GetType(Integer) OrElse pt.IsEnum OrElse pt Is GetType(Color) OrElse pt Is GetType(Image) Then
                    Yield p
                End If
            Next
        End Function

        Public Shared Sub WriteControl(ByVal w As XmlWriter, ByVal c As ARControl)
            w.WriteStartElement("Control")
            w.WriteAttributeString("Type", c.GetType().Name)
            WriteProperties(w, c, c.GetType())
            WriteProperties(w, c.Border, GetType(Border), "Border.")
            w.WriteEndElement()
        End Sub

        ''' <summary>A control from a Control element; Nothing for anything else.</summary>
        Public Shared Function ReadControl(ByVal el As XmlElement) As ARControl
            If el Is Nothing OrElse el.Name <> "Control" Then Return Nothing
            Dim t As Type = GetType(ARControl).Assembly.GetType("DataDynamics.ActiveReports." & el.GetAttribute("Type"))
            If t Is Nothing OrElse Not GetType(ARControl).IsAssignableFrom(t) OrElse t.IsAbstract Then Return Nothing
            Dim c As ARControl = CType(Activator.CreateInstance(t), ARControl)
            ReadProperties(el, c, t)
            ReadProperties(el, c.Border, GetType(Border), "Border.")
            Return c
        End Function

        Public Shared Sub WriteProperties(ByVal w As XmlWriter, ByVal o As Object, ByVal t As Type, Optional ByVal prefix As String = "")
            For Each p As PropertyInfo In Properties(t)
                Dim v As Object = p.GetValue(o, Nothing)
                If v Is Nothing Then Continue For
                Dim s As String
                If TypeOf v Is Color Then
                    s = ColorTranslator.ToHtml(CType(v, Color))
                    If CType(v, Color).A = 0 Then s = "Transparent"
                ElseIf TypeOf v Is Image Then
                    Using ms As New IO.MemoryStream
                        CType(v, Image).Save(ms, Imaging.ImageFormat.Png)
                        s = Convert.ToBase64String(ms.ToArray())
                    End Using
                Else
                    s = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                End If
                w.WriteAttributeString(prefix & p.Name, s)
            Next
        End Sub

        Public Shared Sub ReadProperties(ByVal el As XmlElement, ByVal o As Object, ByVal t As Type, Optional ByVal prefix As String = "")
            For Each p As PropertyInfo In Properties(t)
                If Not el.HasAttribute(prefix & p.Name) Then Continue For
                If p.Name = "Text" AndAlso el.GetAttribute(prefix & "RTF").Length > 0 Then Continue For
                Dim s As String = el.GetAttribute(prefix & p.Name)
                Dim pt As Type = p.PropertyType
                Dim v As Object
                If pt Is GetType(Color) Then
                    v = If(s = "Transparent", Color.Transparent, ColorTranslator.FromHtml(s))
                ElseIf pt Is GetType(Image) Then
                    v = Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(s)))
                ElseIf pt.IsEnum Then
                    v = [Enum].Parse(pt, s)
                Else
                    v = Convert.ChangeType(s, pt, Globalization.CultureInfo.InvariantCulture)
                End If
                p.SetValue(o, v, Nothing)
            Next
        End Sub
    End Class

End Namespace
