' Hosts an ActiveReports designer for editing a report definition whose main report and
' per-section subreports are built from a data source. The data source is inspected by reflection:
' scalar properties of its element type become fields, and collection properties become sections,
' each with its own tab and blank subreport. The list of fields and sections feeds drag and drop
' onto the designer, which creates bound text boxes or subreport controls. Switching tabs moves
' the single designer control between tabs and swaps which report it edits. Menu and toolbar
' handlers create, open, save, preview and export or import the whole definition as one XML layout
' file.
Imports BrateNo.ReportDesigner
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Design
Imports DataDynamics.ActiveReports.Design.Toolbox
Imports System.IO
Imports System.Reflection
Imports System.Xml


Namespace BrateNo
Public Class frmReportDesigner

    ''' <summary>
    ''' The definition being edited; NewDefinition and ImportLayout replace it outright, while
    ''' OpenDefinition and the dialogs change it in place.
    ''' </summary>
    Private _Definition As ReportDesigner.ReportDefinition

    ''' <summary>
    ''' LoadFields writes into MyDesigner.Report.Fields, so LoadDataSource must run first, because
    ''' it assigns the designer's report.
    ''' </summary>
    Public Sub LoadDefinition(ByVal definition As ReportDesigner.ReportDefinition)

        _Definition = definition
        LoadDataSource()
        LoadFields()
        LoadSections()

    End Sub

    Private Sub frmReportDesigner_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The panel's controls are copied into an array and the panel is cleared before disposal,
        ' so disposing does not change the collection being looped over.
        Dim strips(ToolStripContainer.TopToolStripPanel.Controls.Count - 1) As Control
        ToolStripContainer.TopToolStripPanel.Controls.CopyTo(strips, 0)
        ToolStripContainer.TopToolStripPanel.Controls.Clear()
        For Each strip As Control In strips
            strip.Dispose()
        Next

    End Sub

    Private Sub frmReportDesigner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first tab is renamed "Main" here because TabControl1_SelectedIndexChanged tells the
        ' main report apart from sections by that exact text.
        LoadToolbars()
        LoadToolboxItems()
        TabControl1.TabPages(0).Text = "Main"

    End Sub

    ''' <summary>
    ''' Creates the designer's standard tool strips, taking the first strip of each kind, and joins
    ''' them with the form's own MainMenu and MainTools into three rows of the top panel.
    ''' </summary>
    Public Sub LoadToolbars()

        Dim MenuTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Menu)(0)
        Dim UndoTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Undo)(0)
        Dim LayoutTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Layout)(0)
        Dim ReportTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Report)(0)
        Dim EditTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Edit)(0)
        Dim ZoomTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Zoom)(0)
        Dim FormatTools As ToolStrip = MyDesigner.CreateToolStrips(DesignerToolStrips.Format)(0)

        ' The second argument of Join is the row, so row 0 holds the menu, row 1 holds layout,
        ' zoom, undo and main tools, and row 2 holds format and report tools.
        ToolStripContainer.TopToolStripPanel.Join(MainMenu, 0)
        ToolStripContainer.TopToolStripPanel.Join(LayoutTools, 1)
        ToolStripContainer.TopToolStripPanel.Join(ZoomTools, 1)
        ToolStripContainer.TopToolStripPanel.Join(UndoTools, 1)
        ToolStripContainer.TopToolStripPanel.Join(MainTools, 1)
        ToolStripContainer.TopToolStripPanel.Join(FormatTools, 2)
        ToolStripContainer.TopToolStripPanel.Join(ReportTools, 2)

    End Sub

    ''' <summary>
    ''' Rebuilds the section tabs and adds one blank subreport definition per section of the data
    ''' source, then shows the main report in the designer.
    ''' </summary>
    Public Sub LoadDataSource()

        ' Initialize designer pane with the section list.
        ' For the sections use a collection obtained from the data.

        ' Make sure there is only 1 tab page
        If TabControl1.TabPages.Count > 1 Then
            ' Counts down so removals do not shift the tabs still to be removed; with 4 tabs it
            ' removes indices 3, 2 and 1, leaving only index 0.
            For Index As Integer = TabControl1.TabPages.Count To 2 Step -1
                TabControl1.TabPages.RemoveAt(Index - 1)
            Next
        End If

        ' Add subreports for sections
        For Each SubReport As String In GetDSSections(_Definition.DataSource)
            ' Create subreport definition
            Dim SubDefinition As ReportDesigner.ReportSubDefinition = GetBlankSubDefinition(SubReport)
            ' Add subreport defintion to our definition
            _Definition.SubReports.Add(SubDefinition)
            ' Add tabpage for section
            TabControl1.TabPages.Add(SubReport)
        Next

        MyDesigner.Report = _Definition.Report

    End Sub

    ''' <summary>
    ''' Returns a subreport definition whose report has the section's name and a single Detail
    ''' section, ready for controls dropped from that section's field list.
    ''' </summary>
    Private Function GetBlankSubDefinition(ByVal sectionName As String) As ReportDesigner.ReportSubDefinition

        GetBlankSubDefinition = New ReportDesigner.ReportSubDefinition

        GetBlankSubDefinition.Name = sectionName
        GetBlankSubDefinition.Report = New DataDynamics.ActiveReports.ActiveReport
        GetBlankSubDefinition.Report.Name = sectionName
        GetBlankSubDefinition.Report.Sections.Add(SectionType.Detail, "Detail")

    End Function

    ''' <summary>
    ''' Returns the names of scalar properties of the collection's element type; a source that is
    ''' not an ICollection gives an empty list.
    ''' </summary>
    Public Function GetDSFields(ByVal source As Object) As List(Of String)

        GetDSFields = New List(Of String)

        If GetType(ICollection).IsAssignableFrom(source.GetType) Then

            ' The element type comes from AsQueryable, so the properties of the declared element
            ' type are read and no item needs to be present.
            For Each Prop As PropertyInfo In CType(source, ICollection).AsQueryable.ElementType.GetProperties
                ' A property counts as a field only if it is not a collection and its type is
                ' sealed; String, Integer and DateTime pass, while a List property or a non-sealed
                ' class type is skipped.
                If Not GetType(ICollection).IsAssignableFrom(Prop.PropertyType) AndAlso Prop.PropertyType.IsSealed Then
                    If Prop.Name <> "FieldNames" AndAlso Prop.Name <> "ChildReports" Then
                        GetDSFields.Add(Prop.Name)
                    End If
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Returns the names of the element type's collection-typed properties; these are the sections
    ''' that get tabs and subreports, the complement of GetDSFields apart from non-sealed types.
    ''' </summary>
    Public Function GetDSSections(ByVal source As Object) As List(Of String)

        GetDSSections = New List(Of String)

        If GetType(ICollection).IsAssignableFrom(source.GetType) Then

            For Each Prop As PropertyInfo In CType(source, ICollection).AsQueryable.ElementType.GetProperties
                If GetType(ICollection).IsAssignableFrom(Prop.PropertyType) Then
                    If Prop.Name <> "FieldNames" AndAlso Prop.Name <> "ChildReports" Then
                        GetDSSections.Add(Prop.Name)
                    End If
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Returns the field names for one section, read either from the first item's child reports or
    ''' from the element type of the property's collection type.
    ''' </summary>
    Public Function GetDSSectionFields(ByVal source As Object, ByVal section As String) As List(Of String)
        GetDSSectionFields = New List(Of String)
        Dim list As IList = CType(source, IList)

        ' Get a sample object to evaluate
        Dim SampleObject As Type = CType(source, IList).AsQueryable.ElementType

        For Each Prop As PropertyInfo In SampleObject.GetProperties
            If Prop.Name = section Then
                ' An interface-typed section property has no concrete type to reflect on, so its
                ' fields are taken from the first item's ChildReports entry whose key equals the
                ' property name.
                If Prop.PropertyType.IsInterface Then
                    Dim SampleReport As IReportable = CType(list.Item(0), IReportable)
                    For Each child As KeyValuePair(Of String, IReportable) In SampleReport.ChildReports
                        If child.Key = Prop.Name Then
                            For Each field As String In child.Value.Fieldnames
                                If field <> "FieldNames" AndAlso field <> "ChildReports" Then
                                    GetDSSectionFields.Add(field)
                                End If
                            Next
                        End If
                    Next
                Else
                    ' The property is a collection of objects that represent our SUBREPORT
                    Dim SampleCollection As Object = Activator.CreateInstance(Prop.PropertyType)
                    ' Get the element type of the collection
                    Dim CollectionElementType As Type = CType(SampleCollection, IList).AsQueryable.ElementType
                    ' Here every public property of the element type is listed, with no sealed or
                    ' name filtering, unlike the other branch and GetDSFields.
                    For Each SubProp As PropertyInfo In CollectionElementType.GetProperties
                        ' Add the subproperty name
                        GetDSSectionFields.Add(SubProp.Name)
                    Next
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' The ListViewItem itself is the drag payload, so MyDesigner_DragDrop can read its text and
    ''' its image key.
    ''' </summary>
    Private Sub lvwFields_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvwFields.ItemDrag

        Dim lvItem As ListViewItem = CType(e.Item, ListViewItem)

        lvwFields.DoDragDrop(lvItem, DragDropEffects.Move)

    End Sub

    Private Sub MyDesigner_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyDesigner.DragOver

        e.Effect = DragDropEffects.All

    End Sub

    ''' <summary>
    ''' Places a control where a list item is dropped: "field" items become a TextBox bound to the
    ''' field, and "section" items become a SubReport named after the section.
    ''' </summary>
    Private Sub MyDesigner_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyDesigner.DragDrop

        Dim lvItem As ListViewItem = CType(e.Data.GetData(GetType(ListViewItem)), ListViewItem)

        If lvItem Is Nothing Then
            Debug.WriteLine("Nothing found, exiting")
            Return
        End If

        ' pt is relative to the designer, and PointToSection then turns it into a point inside the
        ' section found under the mouse.
        Dim pt As Point = MyDesigner.PointToClient(Control.MousePosition)
        Dim Section As DataDynamics.ActiveReports.Section = MyDesigner.SectionAt(Control.MousePosition)
        ' A drop outside every section adds nothing.
        If Section Is Nothing Then
            Return
        End If
        Dim sectionPoint As Point = MyDesigner.PointToSection(Section, pt)
        Using gfx As Graphics = MyDesigner.CreateGraphics

        If lvItem.ImageKey = "field" Then
            Dim ctl As New DataDynamics.ActiveReports.TextBox
            ctl.DataField = lvItem.Text
            ' Text is set to the field name so the bound box shows which field it holds;
            ' ResetTextFields restores this same text after a preview.
            ctl.Text = lvItem.Text
            ' Pixels divided by the graphics DPI give the position in inches; a drop 192 pixels
            ' from the section's left edge at 96 DPI gives Left = 2.
            ctl.Left = sectionPoint.X / gfx.DpiX
            ctl.Top = sectionPoint.Y / gfx.DpiY
            Section.Controls.Add(ctl)
        ElseIf lvItem.ImageKey = "section" Then
            Dim ctl As New DataDynamics.ActiveReports.SubReport
            ctl.ReportName = lvItem.Text
            ctl.DataField = lvItem.Text
            ctl.Left = sectionPoint.X / gfx.DpiX
            ctl.Top = sectionPoint.Y / gfx.DpiY
            Section.Controls.Add(ctl)
        End If

        End Using

    End Sub

    ''' <summary>
    ''' Attaches the form's toolbox to the designer and removes OleObject and SubReport by display
    ''' name, so dragging a section entry from the list is the way shown here to add a subreport.
    ''' </summary>
    Public Sub LoadToolboxItems()

        MyDesigner.Toolbox = MyToolbox

        ' Remove unwanted controls
        Dim ToolboxItemsRemove As New List(Of String)
        ToolboxItemsRemove.Add("OleObject")
        ToolboxItemsRemove.Add("SubReport")
        Dim item As Drawing.Design.ToolboxItem
        For Each item In MyToolbox.GetToolboxItems
            If ToolboxItemsRemove.Contains(item.DisplayName) Then
                MyToolbox.RemoveToolboxItem(CType(item, System.Drawing.Design.ToolboxItem))
            End If
        Next item

    End Sub

    ''' <summary>
    ''' List items get the "section" image key, which MyDesigner_DragDrop reads to decide to create
    ''' a SubReport.
    ''' </summary>
    Public Sub LoadSections()

        For Each section As String In GetDSSections(_Definition.DataSource)
            lvwFields.Items.Add(section, "section")
        Next

    End Sub

    ''' <summary>
    ''' With no section, lists the data source's scalar fields; with a section, lists that section's
    ''' fields. Each name is also added to the Fields collection of whichever report the designer
    ''' shows at that moment.
    ''' </summary>
    Public Sub LoadFields(Optional ByVal section As String = "")

        If section = "" Then
            ' No section selected, load just the data objects
            For Each field As String In GetDSFields(_Definition.DataSource)
                lvwFields.Items.Add(field, "field")
                MyDesigner.Report.Fields.Add(field)
            Next
        Else
            ' A section is selected.  Load the sample subreport and fields
            For Each field As String In GetDSSectionFields(_Definition.DataSource, section)
                lvwFields.Items.Add(field, "field")
                MyDesigner.Report.Fields.Add(field)
            Next
        End If

    End Sub

    ''' <summary>
    ''' A single designer control is shared by all tabs, so changing the tab moves it to the new tab
    ''' and swaps in the report that belongs to it.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        ' SenderSection defines what section/tab is selected
        Dim SenderSection As String = TabControl1.SelectedTab.Text
        Dim SectionFound As Boolean = False

        ' Move the designer pane to the new active tab
        MyDesigner.Parent = TabControl1.SelectedTab

        ' The list is cleared so that it shows only the fields, and for Main the sections, of the
        ' report now selected.
        lvwFields.Items.Clear()

        ' Goal here is to populate the report to be used in the designer
        Select Case SenderSection

            Case Is = "Main"

                ' Load fields and report
                MyDesigner.Report = _Definition.Report
                LoadFields()
                LoadSections()

            ' Finds the subreport definition by tab text; if none matches, for example after
            ' NewDefinition, a blank one is created and stored so later visits reuse it.
            Case Else

                ' Load the report for the selected section
                ' Look for the section in the current defintion
                For Each SubDef As ReportDesigner.ReportSubDefinition In _Definition.SubReports
                    If SubDef.Name = SenderSection Then
                        ' Load Report
                        MyDesigner.Report = SubDef.Report
                        SectionFound = True
                        Exit For
                    End If
                Next

                ' If the section is not there, go ahead and add it
                If Not SectionFound Then

                    Dim SubReportDefinition As ReportDesigner.ReportSubDefinition = GetBlankSubDefinition(SenderSection)
                    _Definition.SubReports.Add(SubReportDefinition)
                    ' Load Report
                    MyDesigner.Report = SubReportDefinition.Report
                End If

                ' Load the fields
                LoadFields(SenderSection)

        End Select

    End Sub

    Private Sub miNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNew.Click

        NewDefinition()

    End Sub

    Private Sub miOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miOpen.Click

        OpenDefinition()

    End Sub

    Private Sub miSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSave.Click

        SaveDefinition()

    End Sub

    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click

        Me.Close()

    End Sub

    Private Sub miUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miUndo.Click

        MyDesigner.ExecuteAction(DesignerAction.Undo)

    End Sub

    Private Sub miRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRedo.Click

        MyDesigner.ExecuteAction(DesignerAction.Redo)

    End Sub

    Private Sub miCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCut.Click

        MyDesigner.ExecuteAction(DesignerAction.Cut)

    End Sub

    Private Sub miCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopy.Click

        MyDesigner.ExecuteAction(DesignerAction.Copy)

    End Sub

    Private Sub miPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPaste.Click

        MyDesigner.ExecuteAction(DesignerAction.Paste)

    End Sub

    Private Sub miDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDelete.Click

        MyDesigner.ExecuteAction(DesignerAction.Delete)

    End Sub

    ''' <summary>
    ''' Second argument True is passed for every control so each one joins the designer's selection.
    ''' </summary>
    Private Sub miSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelectAll.Click

        ' This selects controls of the report shown in the designer.
        For Each s As Section In MyDesigner.Report.Sections
            For Each c As Object In s.Controls
                MyDesigner.Selection.Select(c, True)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Refreshes each edit item's enabled state from the designer every time the menu opens, so the
    ''' state matches the current selection and undo history.
    ''' </summary>
    Private Sub miEdit_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEdit.DropDownOpening

        miUndo.Enabled = MyDesigner.QueryActionEnabled(DesignerAction.Undo)
        miRedo.Enabled = MyDesigner.QueryActionEnabled(DesignerAction.Redo)
        miCut.Enabled = MyDesigner.QueryActionEnabled(DesignerAction.Cut)
        miCopy.Enabled = MyDesigner.QueryActionEnabled(DesignerAction.Copy)
        miPaste.Enabled = MyDesigner.QueryActionEnabled(DesignerAction.Paste)
        miDelete.Enabled = MyDesigner.QueryActionEnabled(DesignerAction.Delete)

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        NewDefinition()

    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click

        OpenDefinition()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        SaveDefinition()

    End Sub

    ''' <summary>
    ''' Keeps only the data source and report type of the current definition; everything else,
    ''' including subreports, starts fresh.
    ''' </summary>
    Public Sub NewDefinition()

        Dim newDef As New ReportDesigner.ReportDefinition
        newDef.DataSource = _Definition.DataSource
        newDef.ReportType = _Definition.ReportType
        _Definition = newDef

        ' Select the "main" tab
        TabControl1.SelectedIndex = 0

        MyDesigner.Report = _Definition.Report

    End Sub

    ''' <summary>
    ''' Shows the list of saved reports of the current type and, on OK, loads the chosen one into
    ''' the existing definition object, then returns to the Main tab.
    ''' </summary>
    Public Sub OpenDefinition()

        ' Get a list of available reports
        Using frm As New frmReportList
        frm.LoadList(_Definition.ReportType)

        ' Show dialog
        If frm.ShowDialog() = DialogResult.OK Then

            ' Load the definition
            _Definition.Open(frm.SelectedReport, _Definition.ReportType)

            ' Select the "main" tab
            TabControl1.SelectedIndex = 0

            ' Load the report
            MyDesigner.Report = _Definition.Report

        End If
        End Using

    End Sub

    ''' <summary>
    ''' Asks for a name and description when the definition is new or has a blank name; cancelling
    ''' that dialog returns without saving. Any exception while saving is shown as a message.
    ''' </summary>
    Public Sub SaveDefinition()

        Try

            If _Definition.Name.Trim = "" Or _Definition.IsNew Then
                ' Display Details
                Using frm As New frmReportDetails
                frm.txtName.Text = _Definition.Name
                frm.txtDescription.Text = _Definition.Description
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    _Definition.Name = frm.txtName.Text
                    _Definition.Description = frm.txtDescription.Text
                Else
                    Exit Sub
                End If
                End Using
            End If

            _Definition.Save()

        Catch ex As Exception
            MessageBox.Show("Unable to save report definition. " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user edit the name and description without saving; Cancel leaves both unchanged.
    ''' </summary>
    Public Sub ReportProperties()

        ' Display Details
        Using frm As New frmReportDetails
        frm.txtName.Text = _Definition.Name
        frm.txtDescription.Text = _Definition.Description
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            _Definition.Name = frm.txtName.Text
            _Definition.Description = frm.txtDescription.Text
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Exceptions from ResetFields are ignored so a failed reset does not interrupt the user after
    ''' the preview.
    ''' </summary>
    Private Sub miPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPreview.Click

        _Definition.Preview()
        Try
            ResetFields()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Applies ResetTextFields to the main report and to every subreport.
    ''' </summary>
    Private Sub ResetFields()
        ResetTextFields(_Definition.Report)
        For Each subdef As ReportDesigner.ReportSubDefinition In _Definition.SubReports
            ResetTextFields(subdef.Report)
        Next

    End Sub

    ''' <summary>
    ''' Sets the text of each bound TextBox, RichTextBox or Label back to its DataField name;
    ''' unbound controls and other control types are left unchanged.
    ''' </summary>
    Private Sub ResetTextFields(ByVal report As DataDynamics.ActiveReports.ActiveReport)

        ' Resets any text fields that are found
        For Each section As Section In report.Sections
            For Each Control As DataDynamics.ActiveReports.ARControl In section.Controls
                If Control.DataField <> "" Then
                    If TypeOf Control Is DataDynamics.ActiveReports.TextBox Then
                        CType(Control, DataDynamics.ActiveReports.TextBox).Text = Control.DataField
                    ElseIf TypeOf Control Is DataDynamics.ActiveReports.RichTextBox Then
                        CType(Control, DataDynamics.ActiveReports.RichTextBox).Text = Control.DataField
                    ElseIf TypeOf Control Is DataDynamics.ActiveReports.Label Then
                        CType(Control, DataDynamics.ActiveReports.Label).Text = Control.DataField
                    End If
                End If
            Next
        Next

    End Sub

    Private Sub miReportProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReportProperties.Click

        ReportProperties()

    End Sub

    ' Export Layout
    Private Sub ExportLayout(ByVal filename As String)

        Dim doc As New XmlDocument
        Dim xmlAttribute As XmlAttribute

        ' An XML declaration may not appear inside an element, so it is removed from each layout
        ' before that layout becomes InnerXml; only this exact utf-16 declaration text is matched.
        Dim strStart As String = "<?xml version=""1.0"" encoding=""utf-16""?>"
        Dim SectionReportNode As XmlNode
        Dim SectionNode As XmlNode

        SectionReportNode = doc.CreateElement("layout")
        xmlAttribute = doc.CreateAttribute("type")
        xmlAttribute.Value = _Definition.ReportType.ToString
        SectionReportNode.Attributes.Append(xmlAttribute)
        xmlAttribute = doc.CreateAttribute("name")
        xmlAttribute.Value = _Definition.Name
        SectionReportNode.Attributes.Append(xmlAttribute)

        ' Add the parent report node
        SectionNode = doc.CreateElement("section")
        xmlAttribute = doc.CreateAttribute("type")
        xmlAttribute.Value = "primary"
        SectionNode.Attributes.Append(xmlAttribute)
        SectionNode.InnerXml = _Definition.LayoutData.Replace(strStart, "")
        SectionReportNode.AppendChild(SectionNode)

        ' Save the subreports
        For Each subdef As ReportDesigner.ReportSubDefinition In _Definition.SubReports
            SectionNode = doc.CreateElement("section")
            xmlAttribute = doc.CreateAttribute("type")
            xmlAttribute.Value = "secondary"
            SectionNode.Attributes.Append(xmlAttribute)
            xmlAttribute = doc.CreateAttribute("name")
            xmlAttribute.Value = subdef.Name
            SectionNode.Attributes.Append(xmlAttribute)
            SectionNode.InnerXml = subdef.LayoutData.Replace(strStart, "")
            SectionReportNode.AppendChild(SectionNode)
        Next

        ' FINISH DOCUMENT
        doc.AppendChild(SectionReportNode)
        doc.Save(filename)

    End Sub

    ''' <summary>
    ''' Rebuilds a definition from a file written by ExportLayout; a missing file does nothing, and
    ''' a file of another report type only shows a warning.
    ''' </summary>
    Public Sub ImportLayout(ByVal filename)

        Dim doc As New XmlDocument
        ' With no resolver, loading does not fetch external DTDs or entities that the file refers
        ' to.
        doc.XmlResolver = Nothing
        Dim getLayout As New ReportDesigner.ReportDefinition

        ' Load our definition if the file exists
        If System.IO.File.Exists(filename) Then

            doc.Load(filename)

            If doc.DocumentElement.Attributes("type").Value = _Definition.ReportType.ToString Then
                getLayout.Name = doc.DocumentElement.Attributes("name").Value
                ' get the report
                For Each SectionNode As XmlNode In doc.DocumentElement.ChildNodes
                    ' Add nodes to the definition
                    If SectionNode.Attributes("type").Value = "primary" Then
                        'Add Primary report definition
                        getLayout.LayoutData = SectionNode.InnerXml
                        ' ToReport turns the stored layout XML into a report object for the
                        ' designer.
                        getLayout.Report = getLayout.ToReport
                    Else
                        Dim subdef As New ReportDesigner.ReportSubDefinition
                        subdef.Name = SectionNode.Attributes("name").Value
                        subdef.LayoutData = SectionNode.InnerXml
                        subdef.Report = subdef.ToReport
                        getLayout.SubReports.Add(subdef)

                    End If

                Next
                ' Set datasource for getLayout
                getLayout.DataSource = _Definition.DataSource
                getLayout.ReportType = _Definition.ReportType
                _Definition = getLayout

                ' Select the "main" tab
                TabControl1.SelectedIndex = 0

                ' Load the report
                MyDesigner.Report = _Definition.Report

            Else
                'Information is not compatible
                MessageBox.Show("The layout file you selected is not the correct type.", "Unable to Import", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If

    End Sub

    Private Sub miExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExport.Click


        Dim xdlg As New SaveFileDialog

        ' The filter limits the dialog to *.dplayout files; any error while writing is reported in
        ' a message box.
        xdlg.Filter = "Layout Files|*.dplayout"

        If xdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                ExportLayout(xdlg.FileName)
            Catch ex As Exception
                MessageBox.Show("Unable to export layout.  " & ex.Message, "Error Exporting Layout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub miImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miImport.Click


        Dim xdlg As New OpenFileDialog

        xdlg.Filter = "Layout Files|*.dplayout"

        If xdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter does not
            ' discard the current layout.
            If MessageBox.Show("If you continue importing, you will lose any unsaved changes to your current layout." & System.Environment.NewLine & System.Environment.NewLine & "Would you like to continue?", _
                               "Overwrite current layout?", _
                               MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Warning, _
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Try
                    ImportLayout(xdlg.FileName)
                Catch ex As Exception
                    MessageBox.Show("Unable to import layout.  " & ex.Message, "Error Importing Layout", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If

    End Sub

End Class
End Namespace
