' Loads, saves and prints a page layout made of positioned text items and repeating sections. Open
' and Save read and write the same XML shape: a Layout element with an optional Background, then
' Items, then Sections that hold their own Items. NodeToItem and NodeToSection build objects from
' the reader's current position. Print sets up one custom-size page whose PrintPage handler calls
' Render. Render first draws each section, ordered by Top, once per data row, then draws the
' top-level items pushed down by the grown sections. Data comes from the DataBinding event, and
' ReplaceTags substitutes each row's values into item text.
Imports System
Imports System.Collections.Generic
Imports System.Xml
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace BrateNo.CustomLayouts

    ''' <summary>
    ''' Subclasses supply the extension, type name, resource directory and print ability. The base
    ''' holds all geometry in hundredths of an inch, which is how PaperSize, ToPointX and ToPointY
    ''' treat it.
    ''' </summary>
    Public MustInherit Class CustomLayoutBase
        Public MustOverride ReadOnly Property FileExtension() As String
        Public MustOverride ReadOnly Property LayoutTypeName() As String
        Public MustOverride ReadOnly Property ResourceDirectoryName() As String
        Public MustOverride ReadOnly Property CanPrintAndPreview() As Boolean
        ''' <summary>
        ''' Handlers hand back a table through the ByRef parameter. sectionName is a section's Name,
        ''' or an empty string for the top-level items. Render reads the table right after raising
        ''' the event, so a handler must assign it.
        ''' </summary>
        Public Event DataBinding(ByVal sectionName As String, ByRef data As LayoutDataTable)

        ''' <summary>
        ''' Each Render replaces this list with a sorted copy and fills in every section's Height.
        ''' </summary>
        Private _subSections As New List(Of CustomLayoutSubSection)
        Private _layoutItems As New List(Of CustomLayoutItem)
        Private _DisplayName As String
        Private _Width As Decimal
        Private _Height As Decimal
        Private _LeftMargin As Decimal
        Private _TopMargin As Decimal
        Private _Background As Bitmap

        Public Property DisplayName() As String
            Get
                Return _DisplayName
            End Get
            Set(ByVal value As String)
                _DisplayName = value
            End Set
        End Property
        Public Property Width() As Decimal
            Get
                Return _Width
            End Get
            Set(ByVal value As Decimal)
                _Width = value
            End Set
        End Property
        Public Property Height() As Decimal
            Get
                Return _Height
            End Get
            Set(ByVal value As Decimal)
                _Height = value
            End Set
        End Property
        Public Property LeftMargin() As Decimal
            Get
                Return _LeftMargin
            End Get
            Set(ByVal value As Decimal)
                _LeftMargin = value
            End Set
        End Property
        Public Property TopMargin() As Decimal
            Get
                Return _TopMargin
            End Get
            Set(ByVal value As Decimal)
                _TopMargin = value
            End Set
        End Property
        Public Property Background() As Bitmap
            Get
                Return _Background
            End Get
            Set(ByVal value As Bitmap)
                _Background = value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
        Public Property SubSections() As List(Of CustomLayoutSubSection)
            Get
                Return _subSections
            End Get
            Set(ByVal value As List(Of CustomLayoutSubSection))
                _subSections = value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
        Public Property LayoutItems() As List(Of CustomLayoutItem)
            Get
                Return _layoutItems
            End Get
            Set(ByVal value As List(Of CustomLayoutItem))
                _layoutItems = value
            End Set
        End Property
        ''' <summary>
        ''' Returns False when no Layout element is found and True after a full read. The lists and
        ''' background are cleared before reading, so a failed open leaves the layout empty or
        ''' partly filled. Exceptions from bad XML or conversions propagate after the reader is
        ''' closed.
        ''' </summary>
        Public Overridable Function Open(ByVal filename As String) As Boolean
            Dim layoutItem As CustomLayoutItem
            Dim reader As XmlReader = XmlReader.Create(filename)
            Dim sub1 As CustomLayoutSubSection
            Dim returnValue As Boolean = False
            _layoutItems.Clear()
            _subSections.Clear()
            _Background = Nothing

            Try
            If reader.ReadToFollowing("Layout") Then
                _DisplayName = reader.GetAttribute("Name")
                _Width = CType(reader.GetAttribute("Width"), Integer)
                _Height = CType(reader.GetAttribute("Height"), Integer)
                _LeftMargin = CType(reader.GetAttribute("LeftMargin"), Integer)
                _TopMargin = CType(reader.GetAttribute("TopMargin"), Integer)

                ' Steps inside Layout so the IsStartElement checks look at its first child.
                ' Background is only read if it comes first, and Items only if it comes directly
                ' after it.
                reader.ReadStartElement()
                If reader.IsStartElement("Background") Then
                    Dim buffer(1023) As Byte
                    Dim mStream As New MemoryStream
                    ' Reads the base64 text in 1024-byte chunks until a call returns 0, appending
                    ' each chunk to the stream.
                    Dim bytes As Integer = reader.ReadElementContentAsBase64(buffer, 0, 1024)
                    Do While (bytes > 0)
                        mStream.Write(buffer, 0, bytes)
                        bytes = reader.ReadElementContentAsBase64(buffer, 0, 1024)
                    Loop

                    ' An empty Background element leaves the layout without a background.
                    ' The bitmap reads from the stream for its whole life, so the stream stays open
                    ' while it is in use.
                    If mStream.Length > 0 Then
                        _Background = New Bitmap(mStream)
                    Else
                        mStream.Close()
                    End If
                End If

                If reader.IsStartElement("Items") Then
                    ' The subtree reader stops ReadToFollowing from running on into the Item
                    ' elements nested inside Sections. Closing it leaves the main reader at the
                    ' end of Items.
                    Dim itemReader As XmlReader = reader.ReadSubtree
                    Do While itemReader.ReadToFollowing("Item")
                        layoutItem = NodeToItem(itemReader)
                        _layoutItems.Add(layoutItem)
                    Loop
                    itemReader.Close()
                End If

                ' ReadToFollowing finds Sections anywhere after the current position, unlike the
                ' strict order that Background and Items need.
                If reader.ReadToFollowing("Sections") Then
                    Dim treader As XmlReader = reader.ReadSubtree
                    Do While treader.ReadToFollowing("Section")
                        sub1 = NodeToSection(treader)
                        _subSections.Add(sub1)
                    Loop
                    treader.Close()
                End If

                returnValue = True
            End If
            Finally
            reader.Close()
            End Try

            Return returnValue
        End Function

        ''' <summary>
        ''' Expects the reader on a Section start tag, so the attributes are read before
        ''' ReadSubtree. Every Item below the section, including those inside its Items wrapper,
        ''' goes into the section.
        ''' </summary>
        Private Function NodeToSection(ByVal node As XmlReader) As CustomLayoutSubSection
            Dim returnValue As New CustomLayoutSubSection
            returnValue.Name = node.GetAttribute("Name")
            returnValue.Top = CType(node.GetAttribute("Top"), Integer)
            Dim treader As XmlReader = node.ReadSubtree
            Do While treader.ReadToFollowing("Item")
                Dim li As CustomLayoutItem = NodeToItem(treader)
                returnValue.Items.Add(li)
            Loop
            treader.Close()
            Return returnValue
        End Function

        ''' <summary>
        ''' Builds an item from the attributes of the current Item element. FontSize is converted to
        ''' Integer. The style flags use Convert.ToBoolean, where a missing attribute reads as
        ''' False. An HAlignment other than Left, Center or Right leaves the default Left.
        ''' </summary>
        Private Function NodeToItem(ByVal node As XmlReader) As CustomLayoutItem
            Dim returnValue As New CustomLayoutItem
            Dim font As New CustomLayoutFont
            returnValue.Location = New Point( _
                CType(node.GetAttribute("X"), Integer), _
                CType(node.GetAttribute("Y"), Integer))
            returnValue.Size = New Size( _
                CType(node.GetAttribute("Width"), Integer), _
                CType(node.GetAttribute("Height"), Integer))
            returnValue.Text = node.GetAttribute("Text")

            font.FontName = node.GetAttribute("FontName")
            font.Size = CType(node.GetAttribute("FontSize"), Integer)
            font.Bold = Convert.ToBoolean(node.GetAttribute("Bold"))
            font.Italic = Convert.ToBoolean(node.GetAttribute("Italic"))
            font.Underline = Convert.ToBoolean(node.GetAttribute("Underline"))
            font.Strikeout = Convert.ToBoolean(node.GetAttribute("Strikeout"))

            returnValue.Font = font.ToFont
            Select Case node.GetAttribute("HAlignment")
                Case "Left"
                    returnValue.HAlignment = HorizontalAlignment.Left
                Case "Center"
                    returnValue.HAlignment = HorizontalAlignment.Center
                Case "Right"
                    returnValue.HAlignment = HorizontalAlignment.Right
            End Select
            Return returnValue
        End Function

        ''' <summary>
        ''' Writes the same attribute names that NodeToItem and NodeToSection read back. The item
        ''' block appears twice, once for top-level items and once for section items, and both
        ''' copies must stay in step with NodeToItem. Returns True whenever it finishes; on failure
        ''' the writer is closed and the exception propagates.
        ''' </summary>
        Public Function Save(ByVal filename As String) As Boolean
            Dim settings As New XmlWriterSettings
            settings.Indent = True
            settings.NewLineOnAttributes = True
            Dim writer As XmlWriter = XmlWriter.Create(filename, settings)
            Try
            writer.WriteStartDocument()
            writer.WriteStartElement("Layout")
            ' Version is written, but Open does not read it.
            writer.WriteAttributeString("Version", 2)
            writer.WriteAttributeString("Name", _DisplayName)
            writer.WriteAttributeString("Width", _Width)
            writer.WriteAttributeString("Height", _Height)
            writer.WriteAttributeString("LeftMargin", _LeftMargin)
            writer.WriteAttributeString("TopMargin", _TopMargin)

            If Not _Background Is Nothing Then
                Dim mStream As New MemoryStream
                ' The background is re-encoded as PNG, whatever format it was loaded from.
                _Background.Save(mStream, Imaging.ImageFormat.Png)
                Dim bgBuffer() As Byte = mStream.ToArray
                writer.WriteStartElement("Background")
                writer.WriteBase64(bgBuffer, 0, bgBuffer.Length)
                writer.WriteEndElement()
            End If

            writer.WriteStartElement("Items")
            For Each li As CustomLayoutItem In _layoutItems
                writer.WriteStartElement("Item")
                writer.WriteAttributeString("X", li.Location.X)
                writer.WriteAttributeString("Y", li.Location.Y)
                writer.WriteAttributeString("Width", li.Size.Width)
                writer.WriteAttributeString("Height", li.Size.Height)
                writer.WriteAttributeString("Text", li.Text)
                writer.WriteAttributeString("HAlignment", li.HAlignment.ToString)
                writer.WriteAttributeString("FontName", li.Font.FontFamily.Name)
                writer.WriteAttributeString("FontSize", li.Font.SizeInPoints)
                writer.WriteAttributeString("Bold", li.Font.Bold)
                writer.WriteAttributeString("Italic", li.Font.Italic)
                writer.WriteAttributeString("Underline", li.Font.Underline)
                writer.WriteAttributeString("Strikeout", li.Font.Strikeout)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement("Sections")
            For Each section As CustomLayoutSubSection In _subSections
                writer.WriteStartElement("Section")
                writer.WriteAttributeString("Name", section.Name)
                writer.WriteAttributeString("Top", section.Top)
                writer.WriteStartElement("Items")
                For Each li As CustomLayoutItem In section.Items
                    writer.WriteStartElement("Item")
                    writer.WriteAttributeString("X", li.Location.X)
                    writer.WriteAttributeString("Y", li.Location.Y)
                    writer.WriteAttributeString("Width", li.Size.Width)
                    writer.WriteAttributeString("Height", li.Size.Height)
                    writer.WriteAttributeString("Text", li.Text)
                    writer.WriteAttributeString("HAlignment", li.HAlignment.ToString)
                    writer.WriteAttributeString("FontName", li.Font.FontFamily.Name)
                    writer.WriteAttributeString("FontSize", li.Font.SizeInPoints)
                    writer.WriteAttributeString("Bold", li.Font.Bold)
                    writer.WriteAttributeString("Italic", li.Font.Italic)
                    writer.WriteAttributeString("Underline", li.Font.Underline)
                    writer.WriteAttributeString("Strikeout", li.Font.Strikeout)
                    writer.WriteEndElement()
                Next
                ' Closes the section's Items wrapper, then the Section itself.
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next
            ' Closes Sections, then Layout.
            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndDocument()
            Finally
            writer.Close()
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Sets up one custom page of Width by Height hundredths of an inch with zero margins;
        ''' Render applies the layout margins itself. With preview set, the dialog opens without
        ''' blocking and prints through the same handlers. Otherwise the document goes straight to
        ''' printerName.
        ''' </summary>
        Public Overridable Sub Print(ByVal docName As String, ByVal preview As Boolean, ByVal printerName As String)
            Dim pd As New PrintDocument
            pd.DocumentName = docName
            pd.DefaultPageSettings.PaperSize = New PaperSize("Custom", _Width, _Height)
            pd.DefaultPageSettings.PrinterSettings.PrinterName = printerName
            pd.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            pd.OriginAtMargins = True
            AddHandler pd.BeginPrint, AddressOf PDBeginPrint
            AddHandler pd.PrintPage, AddressOf PDPrintPage
            AddHandler pd.EndPrint, AddressOf PDEndPrint
            If preview Then
                Dim ppv As New PrintPreviewDialog
                ppv.FindForm.Text = "Print Preview"
                ppv.Document = pd
                Try
                    ' Attaches the preview to an open form named frmMain when that succeeds. Any
                    ' failure leaves it as a free-standing window.
                    ppv.MdiParent = Application.OpenForms("frmMain")
                Catch ex As Exception
                    'Do nothing. Continue.
                End Try
                ppv.Show()
            Else
                pd.Print()
            End If
        End Sub
        Private Sub PDBeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            'Nothing to do
        End Sub

        Private Sub PDEndPrint(ByVal sender As Object, ByVal e As PrintEventArgs)
            'Nothing to do
        End Sub

        Private Sub PDPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            ' Pixel units make the DPI-based results of ToPointX and ToPointY land in device
            ' pixels.
            e.Graphics.PageUnit = Drawing.GraphicsUnit.Pixel
            Render(e)
            ' Everything is drawn on this one page; no further pages are requested.
            e.HasMorePages = False
        End Sub

        ''' <summary>
        ''' Sections are drawn first because their computed Height values feed
        ''' GetOffsetFromSubSections for the top-level items.
        ''' </summary>
        Private Sub Render(ByVal e As PrintPageEventArgs)
            ' Alignment is changed for every item. Under Mono this format object is one for the whole
            ' program, and a painted date picker changes its flags (dropping NoClip blanks every item),
            ' so they are set back to the typographic ones.
            Dim sPs As StringFormat = StringFormat.GenericTypographic
            sPs.FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip
            Dim ty, th, tx, tw As Integer
            Dim item As CustomLayoutItem
            Dim subs As New List(Of CustomLayoutSubSection)
            Dim g As Graphics
            Dim lprow As LayoutDataRow
            Dim top As Integer = 0

            g = e.Graphics
            ' Layout margins in hundredths of an inch become pixels. The printable area's left and
            ' top offsets, which PageSettings also reports in hundredths of an inch, are then
            ' subtracted from them.
            Dim lMarg As Integer = ToPointX(_LeftMargin, g)
            Dim tMarg As Integer = ToPointY(TopMargin, g)
            lMarg -= ToPointX(e.PageSettings.PrintableArea.Left, g)
            tMarg -= ToPointY(e.PageSettings.PrintableArea.Top, g)

            If Not _Background Is Nothing Then
                g.DrawImage(_Background, lMarg, tMarg)
            End If

            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            ' Sorting by Top lets top accumulate, so each section is drawn lower by the total
            ' height of the sections above it. Example: sections at Top 100 (two rows of 30,
            ' height 60) and Top 300 draw the second one from 360.
            _subSections = SortSubsectionList(_subSections)
            ' Section rows are placed relative to the same margin origin as the top-level items.
            g.TranslateTransform(lMarg, tMarg)
            For Each ss As CustomLayoutSubSection In _subSections
                ss.Height = RenderSubSection(ss, g, top)
                top = top + ss.Height
                subs.Add(ss)
            Next
            g.TranslateTransform(-lMarg, -tMarg)

            Dim data As LayoutDataTable
            ' Top-level items take their tags from the first row only. The table must hold at
            ' least one row, because First is taken from it.
            RaiseEvent DataBinding("", data)
            lprow = data.First
            For Each item In _layoutItems
                Select Case item.HAlignment
                    Case HorizontalAlignment.Center
                        sPs.Alignment = StringAlignment.Center
                    Case HorizontalAlignment.Left
                        sPs.Alignment = StringAlignment.Near
                    Case HorizontalAlignment.Right
                        sPs.Alignment = StringAlignment.Far
                End Select

                'Calculate subsection offset
                Dim offset As Integer = GetOffsetFromSubSections(subs, item)
                ' The offset is in hundredths of an inch, so it is added before conversion; the
                ' margins are already pixels and are added after.
                tx = ToPointX(item.Location.X, g) + lMarg
                ty = ToPointY(item.Location.Y + offset, g) + tMarg
                tw = ToPointX(item.Size.Width, g)
                th = ToPointY(item.Size.Height, g)
                ' ReplaceTags writes the substituted text to item.Value, which DrawString uses;
                ' Text stays as the template.
                ReplaceTags(item, lprow)

                ' A fresh point-sized font is built from the item's font for each draw and
                ' disposed right afterwards.
                Dim fnt As New Font(item.Font.Name, item.Font.Size, item.Font.Style, GraphicsUnit.Point)
                g.DrawString(item.Value, fnt, Brushes.Black, New Drawing.Rectangle(tx, ty, tw, th), sPs)
                fnt.Dispose()
            Next

        End Sub

        ''' <summary>
        ''' Applies every pair in row order with String.Replace, so a later key can also match text
        ''' inserted by an earlier value. Example: Text "Total: {sum}" with the pair ("{sum}", "42")
        ''' gives Value "Total: 42". An empty row leaves Value equal to Text.
        ''' </summary>
        Public Sub ReplaceTags(ByRef layoutItem As CustomLayoutItem, ByVal row As LayoutDataRow)
            Dim itext As String = layoutItem.Text
            For Each pair As KeyValuePair(Of String, String) In row
                itext = itext.Replace(pair.Key, pair.Value)
            Next
            layoutItem.Value = itext
        End Sub

        ''' <summary>
        ''' Adds that section's rendered Height less 20 for every section whose Top is strictly less
        ''' than the item's Y, all in hundredths of an inch. Example: sections at Top 100/Height 60
        ''' and Top 300/Height 45 push an item at Y 200 down by 40 and one at Y 350 down by 65.
        ''' Heights only hold meaningful values after RenderSubSection has set them.
        ''' </summary>
        Public Function GetOffsetFromSubSections(ByVal subsections As List(Of CustomLayoutSubSection), ByVal layoutItem As CustomLayoutItem)
            Dim offset As Integer = 0
            For Each section In subsections
                If layoutItem.Location.Y > section.Top Then
                    offset = offset + section.Height
                    'Modified to compensate top section.
                    offset = offset - 20
                End If
            Next

            Return offset


        End Function

        ''' <summary>
        ''' Returns a new list ordered by Top and leaves the input unchanged. The ordering is
        ''' stable, so sections with equal Top keep their original order.
        ''' </summary>
        Public Function SortSubsectionList(ByVal subsections As List(Of CustomLayoutSubSection)) As List(Of CustomLayoutSubSection)
            Dim returnValue As New List(Of CustomLayoutSubSection)
            Dim query = From s In subsections Order By s.Top Ascending
            For Each section In query
                returnValue.Add(section)
            Next
            Return returnValue
        End Function

        ''' <summary>
        ''' Draws the section's items once for each row that the handler returns for the section's
        ''' name, stacking copies one row height apart, and returns the total height drawn. Item
        ''' coordinates are relative to the row. The graphics are already translated by the margins,
        ''' so no margin is added here.
        ''' </summary>
        Private Function RenderSubSection(ByVal section As CustomLayoutSubSection, ByVal g As Graphics, ByVal sectionOffset As Integer) As Integer
            Dim sPs As StringFormat = StringFormat.GenericTypographic
            ' Same flag reset as in Render, applied to this method's own alignment changes.
            sPs.FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.LineLimit Or StringFormatFlags.NoClip
            Dim ty, th, tx, tw As Integer
            Dim item As CustomLayoutItem

            ' Row height is the lowest item bottom (Y plus Height), measured from the section top.
            ' Example: items ending at 20 and 35 give 35, so three rows take 105.
            Dim rowHeight As Integer = 0
            For Each layItem As CustomLayoutItem In section.Items
                If layItem.Location.Y + layItem.Size.Height > rowHeight Then
                    rowHeight = layItem.Location.Y + layItem.Size.Height
                End If
            Next

            ' With no items, or all items ending at 0, each row counts as height 1.
            If rowHeight = 0 Then
                rowHeight = 1
            End If

            Dim numRows As Integer = 0
            Dim data As LayoutDataTable
            RaiseEvent DataBinding(section.Name, data)
            For Each row As LayoutDataRow In data
                numRows = numRows + 1
                For Each item In section.Items
                    Select Case item.HAlignment
                        Case HorizontalAlignment.Center
                            sPs.Alignment = StringAlignment.Center
                        Case HorizontalAlignment.Left
                            sPs.Alignment = StringAlignment.Near
                        Case HorizontalAlignment.Right
                            sPs.Alignment = StringAlignment.Far
                    End Select

                    ' Row n sits (n-1) row heights below the section's Top plus the heights of
                    ' earlier sections. Example: row 2 of a section at Top 100 with rowHeight 35
                    ' and offset 0 starts at 135.
                    Dim rOffset As Integer = (numRows - 1) * rowHeight
                    rOffset += (section.Top + sectionOffset)

                    tx = ToPointX(item.Location.X, g)
                    ty = ToPointY(item.Location.Y + rOffset, g)
                    tw = ToPointX(item.Size.Width, g)
                    th = ToPointY(item.Size.Height, g)
                    ReplaceTags(item, row)

                    Dim fnt As New Font(item.Font.Name, item.Font.Size, item.Font.Style, GraphicsUnit.Point)
                    g.DrawString(item.Value, fnt, Brushes.Black, New Drawing.Rectangle(tx, ty, tw, th), sPs)
                    fnt.Dispose()
                Next
            Next
            ' Zero rows give height 0, so the section adds no space.
            Return (rowHeight * numRows)
        End Function

        ''' <summary>
        ''' Converts hundredths of an inch to device units using the graphics DPI, rounded to
        ''' Integer: 150 at 96 DPI gives 144.
        ''' </summary>
        Friend Function ToPointX(ByVal HundredthInch As Integer, ByVal g As Graphics) As Integer
            Return CType(((HundredthInch / 100) * g.DpiX), Integer)
        End Function

        Friend Function ToPointY(ByVal HundredthInch As Integer, ByVal g As Graphics) As Integer
            Return CType(((HundredthInch / 100) * g.DpiY), Integer)
        End Function

    End Class
End Namespace
