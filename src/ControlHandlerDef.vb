' Holds the data for label layouts and manages the state of WinForms controls. LabelItem describes
' one element on a label (text, barcode or box) with its position and font; it can be
' XML-serialized because its color is carried as an ARGB integer. LabelPage groups these items in
' a Hashtable. ControlHandler collects every descendant of a form. Its Execute method then applies
' a list of Handle entries, matched by control name, and resets every control that is not listed;
' FindControlsOnParentForm must run first, because Execute walks only the collected list.
' ControlStateSerialization turns the values of its registered controls into a
' "name=value|name=value" string and restores them from that string.
Namespace BrateNo

<Serializable()>
Public Class LabelItem

    'constructor
    Sub New()

    End Sub

    Public Enum FieldEnum
        DocNumber
        InstrumentType
        Pages
    End Enum

    ''' <summary>
    ''' Kind of element this item draws; it is stored in mType and exposed through ItemType.
    ''' </summary>
    Public Enum LabelItemType
        Text
        Barcode
        Box
    End Enum

    Private mName As String
    Private mType As LabelItemType
    Private mText As String


    ''' <summary>
    ''' The layout fields are Single while their properties are Double, so a value set through Top,
    ''' Left, Width or Height comes back with only Single precision; for example, 0.1 reads back as
    ''' about 0.100000001.
    ''' </summary>
    Private mTop As Single
    Private mLeft As Single
    Private mWidth As Single
    Private mHeight As Single

    Private mFontFace As String
    Private mFontSize As Single
    Private mFontBold As Boolean
    Private mFontItalic As Boolean
    Private mFontColor As System.Drawing.Color
    Private mValue As String

    <System.ComponentModel.Category("Default")> _
    <System.ComponentModel.Description("Not really used.")> _
    Property Name() As String 'ControlName
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    <System.ComponentModel.Category("Data")> _
    <System.ComponentModel.Description("The text to display in a text field.")> _
    Public Property Text() As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
        End Set
    End Property

    <System.ComponentModel.Description("The type of item.")> _
    <System.ComponentModel.Category("Data")>
        Property ItemType() As LabelItemType
        Get
            Return mType
        End Get
        Set(ByVal value As LabelItemType)
            mType = value
        End Set
    End Property


    'Layout Properties

    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Layout")>
    Property Top() As Double
        Get
            Return mTop
        End Get
        Set(ByVal value As Double)
            mTop = value
        End Set
    End Property


    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Layout")>
    Property Left() As Double
        Get
            Return mLeft
        End Get
        Set(ByVal value As Double)
            mLeft = value
        End Set
    End Property

    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Layout")>
    Property Width() As Double
        Get
            Return mWidth
        End Get
        Set(ByVal value As Double)
            mWidth = value
        End Set
    End Property

    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Layout")>
    Property Height() As Double
        Get
            Return mHeight
        End Get
        Set(ByVal value As Double)
            mHeight = value
        End Set
    End Property

    'Appearance Properties
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Appearance")>
    Property FontFace() As String
        Get
            Return mFontFace
        End Get
        Set(ByVal value As String)
            mFontFace = value
        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Appearance")>
    Property FontSize() As Single
        Get
            Return mFontSize
        End Get
        Set(ByVal value As Single)
            mFontSize = value
        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Appearance")>
    Property FontBold() As Boolean
        Get
            Return mFontBold
        End Get
        Set(ByVal value As Boolean)
            mFontBold = value
        End Set
    End Property
    <System.ComponentModel.Description("")> _
    <System.ComponentModel.Category("Appearance")>
    Property FontItalic() As Boolean
        Get
            Return mFontItalic
        End Get
        Set(ByVal value As Boolean)
            mFontItalic = value
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer skips this property; the color is written and read through ForeColorString
    ''' under the element name FontColor.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    <System.ComponentModel.Description("The foreground color of this item.")> _
    <System.ComponentModel.Category("Appearance")>
    Property FontColor() As System.Drawing.Color
        Get
            Return mFontColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mFontColor = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name this is an Integer ARGB value, and it is hidden from property grids.
    ''' Color.Red gives -65536, and FromArgb(-65536) restores opaque red but not the named color, so
    ''' the result is not Equal to Color.Red.
    ''' </summary>
    <System.Xml.Serialization.XmlElement("FontColor")> _
    <System.ComponentModel.BrowsableAttribute(False)> _
   Property ForeColorString() As Integer
        Get
            Return mFontColor.ToArgb()
        End Get
        Set(ByVal value As Integer)
            mFontColor = System.Drawing.Color.FromArgb(value)
        End Set
    End Property

    ''' <summary>
    ''' Value has no Category or Description attributes, so a PropertyGrid lists it under its
    ''' default Misc category.
    ''' </summary>
    Property Value() As String
        Get
            Return mValue
        End Get
        Set(ByVal newValue As String)
            mValue = newValue
        End Set
    End Property


End Class


<Serializable()>
Public Class LabelPage
    ''' <summary>
    ''' Creating the Hashtable here means Items is never Nothing unless a caller assigns Nothing
    ''' through the setter.
    ''' </summary>
    Sub New()
        mItems = New Hashtable
    End Sub
    'Each item in the hashtable contains Name As ControlName
    'and Value As an LabelItem
    Private mItems As Hashtable
    ''' <summary>
    ''' The setter replaces the whole table rather than merging entries into it.
    ''' </summary>
    Property Items() As Hashtable
        Get
            Return mItems
        End Get
        Set(ByVal value As Hashtable)
            mItems = value
        End Set
    End Property

End Class

#Region "Control Focus"
''' <summary>
''' GetFocus reports only the focused window that belongs to the calling thread's message queue, so
''' this must be called on the UI thread that owns the form.
''' </summary>
Public Class ControlFocus

    <System.Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True)>
    Private Shared Function GetFocus() As IntPtr
    End Function

    Public Shared Function GetFocusedControl() As Control
        ' Initialize the return value.
        Dim controlWithFocus As Control = Nothing

        ' Get a handle to the control that has the focus.
        Dim focusHandle As IntPtr = GetFocus()

        ' If a handle was returned, get the corresponding Control.
        If focusHandle <> IntPtr.Zero Then
            ' Control.FromHandle returns Nothing for a handle that is not a managed Control, so
            ' callers must still check the result.
            controlWithFocus = Control.FromHandle(focusHandle)
        End If

        ' Return the control with focus, if any.
        Return controlWithFocus
    End Function

End Class

Public Class ControlHandler

    ''' <summary>
    ''' Each call to FindControlsOnParentForm appends to this list, and nothing here clears it, so a
    ''' second call adds every control again.
    ''' </summary>
    Private _parentFormControls As New List(Of Control)

    Public ReadOnly Property ParentFormsControls() As List(Of Control)
        Get
            Return _parentFormControls
        End Get
    End Property

    ''' <summary>
    ''' The form passed in is not added itself, only its nested controls.
    ''' </summary>
    Public Sub FindControlsOnParentForm(ByVal parentForm As Control)
        iterateControls(parentForm)



    End Sub

    ''' <summary>
    ''' Walks depth-first and adds each parent before its children; Form &gt; GroupBox &gt; CheckBox
    ''' yields [GroupBox, CheckBox].
    ''' </summary>
    Private Sub iterateControls(ByVal child As Control)
        For Each cntrl As Control In child.Controls
            'add the control to the readonly Property collection
            _parentFormControls.Add(cntrl)
            iterateControls(cntrl)
        Next
    End Sub

    Public Sub Execute(ByVal controlsToDisable As List(Of Handle))
        Dim chk As CheckBox
        Dim radioBtn As RadioButton

        For Each cntrl As Control In _parentFormControls
            ' Matching is by Name, not by reference, and Find returns the first Handle with that
            ' name. Every collected control sharing that name gets the same state, and a Handle
            ' whose Item is Nothing would throw here.
            Dim item As Handle = controlsToDisable.Find(Function(ByVal control As Handle) control.Item.Name = cntrl.Name)
            If Not item Is Nothing Then
                'The returned item is within the parentFormControls.  
                'It's state could be .checked, .disabled, .enabled, .check
                Select Case item.Type
                    ' Works for any control type and leaves Checked as it was.
                    Case ControlState.Disabled
                        cntrl.Enabled = False
                    ' This and the two Checked cases affect only CheckBox and RadioButton; any
                    ' other control type is left unchanged.
                    Case ControlState.UncheckedDisabled
                        If TypeOf cntrl Is CheckBox Then
                            chk = CType(cntrl, CheckBox)
                            chk.Enabled = False
                            chk.Checked = False
                        ElseIf TypeOf cntrl Is RadioButton Then
                            radioBtn = CType(cntrl, RadioButton)
                            radioBtn.Checked = False
                            radioBtn.Enabled = False
                        End If

                    ' With AutoCheck on, checking a RadioButton clears the other radio buttons in
                    ' its container, which can undo an earlier Checked state set in the same pass.
                    Case ControlState.Checked
                        If TypeOf cntrl Is CheckBox Then
                            chk = CType(cntrl, CheckBox)
                            chk.Enabled = True
                            chk.Checked = True
                        ElseIf TypeOf cntrl Is RadioButton Then
                            radioBtn = CType(cntrl, RadioButton)
                            radioBtn.Checked = True
                            radioBtn.Enabled = True
                        End If

                    Case ControlState.CheckedDisabled
                        If TypeOf cntrl Is CheckBox Then
                            chk = CType(cntrl, CheckBox)
                            chk.Enabled = False
                            chk.Checked = True
                        ElseIf TypeOf cntrl Is RadioButton Then
                            radioBtn = CType(cntrl, RadioButton)
                            radioBtn.Checked = True
                            radioBtn.Enabled = False
                        End If
                    ' Any other ControlState value throws, so a new state needs its own Case here.
                    Case Else
                        Throw New ApplicationException("A control was found but it was not identified correctly in the ControlHandler")
                End Select

            Else
                'The returned item was Nothing.  
                cntrl.Enabled = True
                ' Controls that are not listed are re-enabled and CheckBoxes are unchecked, but
                ' RadioButtons keep their checked state. Each Execute call therefore resets
                ' everything that was not named.
                If TypeOf cntrl Is CheckBox Then
                    chk = CType(cntrl, CheckBox)
                    chk.Checked = False
                End If

            End If
        Next

    End Sub


End Class
Public Class Handle
    Public Item As Control
    Public Type As ControlState
    ''' <summary>
    ''' This constructor makes a CheckBox unchecked and disabled; any other control, including a
    ''' RadioButton, is only disabled, with its check state unchanged.
    ''' </summary>
    Public Sub New(ByVal cntrl As Control)
        Item = cntrl
        If TypeOf cntrl Is CheckBox Then
            Type = ControlState.UncheckedDisabled
        Else
            Type = ControlState.Disabled
        End If
    End Sub
    Public Sub New(ByVal cntrl As Control, ByVal type As ControlState)
        Item = cntrl
        Me.Type = type
    End Sub
End Class

Friend Class ControlStateSerialization
    ''' <summary>
    ''' Keeps controls in the order they were added; AddControl does not reject the same control
    ''' twice.
    ''' </summary>
    Private col As New Microsoft.VisualBasic.Collection()
    Friend Sub AddControl(ByRef c As Control)
        col.Add(c)
    End Sub
    Friend Function GetState() As String

        'name = value | name = value
        Dim states As String = ""
        For Each c As Control In col
            If states <> "" Then
                states &= "|"
            End If
            ' TypeName gives the runtime class name, so a subclass of CheckBox or TextBox matches
            ' no Case and is skipped. Its "|" separator has already been added, which leaves an
            ' empty segment that SetState ignores.
            Select Case TypeName(c)
                Case "CheckBox"
                    Dim cb As CheckBox = CType(c, CheckBox)
                    ' Boolean.ToString writes "True" or "False", which Convert.ToBoolean in
                    ' SetState reads back.
                    states &= c.Name & "=" & cb.Checked.ToString
                Case "RadioButton"
                    Dim rb As RadioButton = CType(c, RadioButton)
                    states &= c.Name & "=" & rb.Checked.ToString
                Case "ComboBox"
                    Dim cb As ComboBox = CType(c, ComboBox)
                    states &= c.Name & "=" & cb.Text
                Case "TextBox"
                    Dim tb As TextBox = CType(c, TextBox)
                    ' Text is not escaped: a TextBox named tbNote holding "a|b" is saved as
                    ' "tbNote=a|b" and restored as "a", because the segment "b" has no "=" and is
                    ' skipped.
                    states &= c.Name & "=" & tb.Text
                Case "NumericUpDown"
                    Dim nud As NumericUpDown = CType(c, NumericUpDown)
                    ' The invariant culture always writes a dot decimal, as in "1.5", which
                    ' matches how Val parses it in SetState.
                    states &= c.Name & "=" & nud.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
            End Select

        Next
        Return states
    End Function
    Public Sub SetState(ByVal SerializedText As String)
        ' In VB, Nothing also equals "", so a Nothing argument returns here too.
        If SerializedText = "" Then
            Exit Sub
        End If
        Dim controlArray() As String = SerializedText.Split(CChar("|"))
        For Each controlInfo As String In controlArray
            If controlInfo.IndexOf("=") < 0 Then Continue For
            ' Splits at the first "=", so "txtName=a=b" gives the name txtName and the value
            ' "a=b".
            Dim controlName As String = controlInfo.Substring(0, controlInfo.IndexOf("="))
            Dim value As String = controlInfo.Substring(controlInfo.IndexOf("=") + 1)
            ' Every registered control with that name receives the value, so restoring costs
            ' entries × controls comparisons.
            For Each c As Control In col
                If c.Name = controlName Then
                    Select Case TypeName(c)
                        Case "CheckBox"
                            Dim cb As CheckBox = CType(c, CheckBox)
                            ' Convert.ToBoolean accepts only "True" or "False" in any letter case
                            ' and throws FormatException for other text.
                            cb.Checked = Convert.ToBoolean(value)
                        Case "RadioButton"
                            Dim rb As RadioButton = CType(c, RadioButton)

                            rb.Checked = Convert.ToBoolean(value)
                        Case "ComboBox"
                            Dim cb As ComboBox = CType(c, ComboBox)
                            'setting the text property is being saved to the serialized statea
                            cb.Text = value
                            ' FindStringExact ignores letter case. A match sets SelectedIndex so
                            ' the selection follows the saved text; with no match (-1), only the
                            ' Text set above remains.
                            Dim index As Integer = cb.FindStringExact(value)
                            If index >= 0 Then cb.SelectedIndex = index
                        Case "TextBox"
                            Dim tb As TextBox = CType(c, TextBox)
                            tb.Text = value
                        Case "NumericUpDown"
                            Dim nud As NumericUpDown = CType(c, NumericUpDown)
                            ' Val reads the leading number and ignores what follows, so "12.5kg"
                            ' gives 12.5 and "abc" gives 0. A result outside Minimum and Maximum
                            ' makes NumericUpDown throw ArgumentOutOfRangeException.
                            nud.Value() = CDec(Val(value))
                    End Select
                End If
            Next
        Next
    End Sub
End Class
#End Region
End Namespace
