' Stand-in for the imaging toolkit's annotation formatter (Atalasoft.Annotate.Formatters): saves the layers and
' their text and rectangle annotations as plain XML (UTF-8, no byte order mark), the data that goes into a TIFF
' page's XMP packet, and reads it back.
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Xml
Imports Atalasoft.Annotate.UI

Namespace Atalasoft.Annotate.Formatters

    ''' <summary>
    ''' Serialize writes one Layer element per layer and one element per annotation, and Deserialize
    ''' reads that same shape back, so only what both sides handle survives a round trip. Unlike the
    ''' toolkit's formatter, which keeps each annotation's kind, this stub writes every annotation
    ''' that is not a TextAnnotation as a Rectangle element, and such annotations come back as
    ''' RectangleAnnotation.
    ''' </summary>
    Public Class XmpFormatter
        Private ReadOnly _formatting As Formatting

        Public Sub New(formatting As Formatting)
            _formatting = formatting
        End Sub

        Friend Function Serialize(layers As LayerCollection) As Byte()
            Dim ms As New MemoryStream()
            Dim settings As New XmlWriterSettings() With {.Encoding = New Text.UTF8Encoding(False), .OmitXmlDeclaration = True,
                                                           .Indent = _formatting = Formatting.Indented, .NewLineHandling = NewLineHandling.Entitize}
            Using w As XmlWriter = XmlWriter.Create(ms, settings)
                w.WriteStartElement("Annotations")
                For Each layer As LayerAnnotation In layers
                    w.WriteStartElement("Layer")
                    w.WriteAttributeString("Visible", If(layer.Visible, "true", "false"))
                    For Each item As AnnotationUI In layer.Items
                        Dim text As TextAnnotation = TryCast(item, TextAnnotation)
                        w.WriteStartElement(If(text Is Nothing, "Rectangle", "Text"))
                        WriteNumber(w, "X", item.Location.X)
                        WriteNumber(w, "Y", item.Location.Y)
                        WriteNumber(w, "Width", item.Size.Width)
                        WriteNumber(w, "Height", item.Size.Height)
                        If item.Fill IsNot Nothing Then w.WriteAttributeString("Fill", item.Fill.ToText())
                        If item.Outline IsNot Nothing Then w.WriteAttributeString("Outline", item.Outline.ToText())
                        If text IsNot Nothing Then
                            w.WriteAttributeString("Text", text.Text)
                            w.WriteAttributeString("Font", text.Font.Name)
                            WriteNumber(w, "FontSize", text.Font.Size)
                            w.WriteAttributeString("FontStyle", String.Concat(If(text.Font.Bold, "B", ""), If(text.Font.Italic, "I", ""),
                                                                              If(text.Font.Underline, "U", ""), If(text.Font.Strikeout, "S", "")))
                            w.WriteAttributeString("Alignment", text.Alignment.ToString())
                        End If
                        w.WriteEndElement()
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
            Return ms.ToArray()
        End Function

        Private Shared Sub WriteNumber(w As XmlWriter, name As String, value As Single)
            w.WriteAttributeString(name, value.ToString(CultureInfo.InvariantCulture))
        End Sub

        Friend Function Deserialize(data As Byte()) As List(Of LayerAnnotation)
            Dim doc As New XmlDocument()
            Using ms As New MemoryStream(data)
                doc.Load(ms)
            End Using
            Dim result As New List(Of LayerAnnotation)
            For Each layerNode As XmlElement In doc.DocumentElement.SelectNodes("Layer")
                Dim layer As New LayerAnnotation() With {.Visible = layerNode.GetAttribute("Visible") <> "false"}
                For Each node As XmlElement In layerNode.ChildNodes.OfType(Of XmlElement)()
                    Dim item As AnnotationUI
                    If node.Name = "Text" Then
                        Dim style As String = node.GetAttribute("FontStyle")
                        item = New TextAnnotation() With {
                            .Text = node.GetAttribute("Text"),
                            .Font = New AnnotationFont(node.GetAttribute("Font"), Number(node, "FontSize"), style.Contains("B"), style.Contains("I"), style.Contains("U"), style.Contains("S")),
                            .Alignment = CType([Enum].Parse(GetType(StringAlignment), node.GetAttribute("Alignment")), StringAlignment)}
                    Else
                        item = New RectangleAnnotation()
                    End If
                    item.Location = New PointF(Number(node, "X"), Number(node, "Y"))
                    item.Size = New SizeF(Number(node, "Width"), Number(node, "Height"))
                    item.Fill = AnnotationBrush.FromText(node.GetAttribute("Fill"))
                    item.Outline = AnnotationPen.FromText(node.GetAttribute("Outline"))
                    layer.Items.Add(item)
                Next
                result.Add(layer)
            Next
            Return result
        End Function

        Private Shared Function Number(node As XmlElement, name As String) As Single
            Return Single.Parse(node.GetAttribute(name), CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
