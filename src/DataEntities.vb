' Maps two SQL Server tables, dbo.SectionTemplates and dbo.Departments, onto LINQ to SQL entity
' classes. Column attributes bind each property to a column, and Association attributes bind the
' child collections to rows in other tables. Every scalar setter runs the same sequence: compare
' old and new values, raise PropertyChanging, write the backing field, then raise PropertyChanged
' with the property name. A change tracker that subscribes to these events is therefore told
' before any state moves. Child collections are EntitySet instances created in each constructor
' with attach and detach callbacks, which point the child's back-reference at the parent or clear
' it. The Storage names in the attributes must match the private fields exactly, because LINQ to
' SQL reads and writes those fields directly and bypasses the setters.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel
Namespace BrateNo
<Table(Name:="dbo.SectionTemplates")> _
Public Partial Class SectionTemplate
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared args object with an empty property name serves every PropertyChanging raise in
    ''' this class, so no allocation happens per assignment. Because the name is empty, handlers
    ''' cannot tell from the args which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Holds the identity key. On a newly constructed instance it stays at the Integer default of 0
    ''' until an insert is submitted and AutoSync copies the generated value back.
    ''' </summary>
    Private _SectionTemplateID As Integer

    Private _Name As String

    ''' <summary>
    ''' The 32 fields _NW1 through _SE8 form four groups of eight, one group per prefix, and each is
    ''' mapped to its own VarChar(4) column below. A field left as Nothing is stored as a database
    ''' NULL, not as an empty string.
    ''' </summary>
    Private _NW1 As String

    Private _NW2 As String

    Private _NW3 As String

    Private _NW4 As String

    Private _NW5 As String

    Private _NW6 As String

    Private _NW7 As String

    Private _NW8 As String

    Private _NE1 As String

    Private _NE2 As String

    Private _NE3 As String

    Private _NE4 As String

    Private _NE5 As String

    Private _NE6 As String

    Private _NE7 As String

    Private _NE8 As String

    Private _SW1 As String

    Private _SW2 As String

    Private _SW3 As String

    Private _SW4 As String

    Private _SW5 As String

    Private _SW6 As String

    Private _SW7 As String

    Private _SW8 As String

    Private _SE1 As String

    Private _SE2 As String

    Private _SE3 As String

    Private _SE4 As String

    Private _SE5 As String

    Private _SE6 As String

    Private _SE7 As String

    Private _SE8 As String

    ''' <summary>
    ''' Holds the TRS rows that reference this template. It is created once in New and the field is
    ''' never reassigned afterwards; the TRS setter copies into it instead.
    ''' </summary>
    Private _TRS As EntitySet(Of TRS)

    Public Sub New()
        ' Wires the callbacks into the set, so adding a TRS to this collection runs attach_TRS and
        ' removing one runs detach_TRS. This keeps both ends of the association in step without
        ' callers setting the back-reference themselves.
        Me._TRS = New EntitySet(Of TRS)(AddressOf Me.attach_TRS, AddressOf Me.detach_TRS)
    End Sub

    ''' <summary>
    ''' Because IsDbGenerated is set, the database supplies this key and a value assigned in code is
    ''' not sent with the INSERT. AutoSync.OnInsert then writes the generated key back into
    ''' _SectionTemplateID once SubmitChanges has inserted the row.
    ''' </summary>
    <Column(Storage:="_SectionTemplateID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property SectionTemplateID() As Integer
        Get
            Return Me._SectionTemplateID
        End Get
        Set(ByVal value As Integer)
            ' Integer comparison. Assigning the number already held raises no events, so a
            ' listener sees nothing for a no-op assignment.
            If ((Me._SectionTemplateID = value) _
                        = False) Then
                ' PropertyChanging must fire before the field is written, so that a listener can
                ' still read the old value. Swapping this line with the assignment would show the
                ' listener the new value instead.
                Me.SendPropertyChanging()
                Me._SectionTemplateID = value
                ' Unlike the changing event, PropertyChanged carries the property name, so bound
                ' listeners can refresh just this property.
                Me.SendPropertyChanged("SectionTemplateID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column type limits Name to 40 characters, but the setter does not check length; only the
    ''' database applies that limit when the row is submitted.
    ''' </summary>
    <Column(Storage:="_Name", DbType:="VarChar(40)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            ' Shared String.Equals treats two Nothing values as equal but Nothing and an empty
            ' string as different, so changing Nothing to "" raises both events. The comparison is
            ' ordinal and case-sensitive, so changing "ab" to "AB" also counts as a change.
            If (String.Equals(Me._Name, value) = False) Then
                Me.SendPropertyChanging()
                Me._Name = value
                Me.SendPropertyChanged("Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' First of the 32 four-character columns. Every property from NW1 to SE8 repeats this getter
    ''' and setter shape, differing only in the field and in the name passed to SendPropertyChanged.
    ''' </summary>
    <Column(Storage:="_NW1", DbType:="VarChar(4)")> _
    Public Property NW1() As String
        Get
            Return Me._NW1
        End Get
        Set(ByVal value As String)
            ' As with Name, no length check is made here, so a value longer than four characters
            ' reaches the database unchanged.
            If (String.Equals(Me._NW1, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW1 = value
                ' The string passed here must match the property name exactly, including case, or
                ' data-bound listeners will not refresh this property; copying a setter without
                ' editing it would notify under the wrong name.
                Me.SendPropertyChanged("NW1")
            End If
        End Set
    End Property

    <Column(Storage:="_NW2", DbType:="VarChar(4)")> _
    Public Property NW2() As String
        Get
            Return Me._NW2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW2, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW2 = value
                Me.SendPropertyChanged("NW2")
            End If
        End Set
    End Property

    <Column(Storage:="_NW3", DbType:="VarChar(4)")> _
    Public Property NW3() As String
        Get
            Return Me._NW3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW3, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW3 = value
                Me.SendPropertyChanged("NW3")
            End If
        End Set
    End Property

    <Column(Storage:="_NW4", DbType:="VarChar(4)")> _
    Public Property NW4() As String
        Get
            Return Me._NW4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW4, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW4 = value
                Me.SendPropertyChanged("NW4")
            End If
        End Set
    End Property

    <Column(Storage:="_NW5", DbType:="VarChar(4)")> _
    Public Property NW5() As String
        Get
            Return Me._NW5
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW5, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW5 = value
                Me.SendPropertyChanged("NW5")
            End If
        End Set
    End Property

    <Column(Storage:="_NW6", DbType:="VarChar(4)")> _
    Public Property NW6() As String
        Get
            Return Me._NW6
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW6, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW6 = value
                Me.SendPropertyChanged("NW6")
            End If
        End Set
    End Property

    <Column(Storage:="_NW7", DbType:="VarChar(4)")> _
    Public Property NW7() As String
        Get
            Return Me._NW7
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW7, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW7 = value
                Me.SendPropertyChanged("NW7")
            End If
        End Set
    End Property

    <Column(Storage:="_NW8", DbType:="VarChar(4)")> _
    Public Property NW8() As String
        Get
            Return Me._NW8
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NW8, value) = False) Then
                Me.SendPropertyChanging()
                Me._NW8 = value
                Me.SendPropertyChanged("NW8")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The NE group starts here and follows the NW pattern; its fields are separate storage, so
    ''' setting NE1 never touches NW1.
    ''' </summary>
    <Column(Storage:="_NE1", DbType:="VarChar(4)")> _
    Public Property NE1() As String
        Get
            Return Me._NE1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE1, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE1 = value
                Me.SendPropertyChanged("NE1")
            End If
        End Set
    End Property

    <Column(Storage:="_NE2", DbType:="VarChar(4)")> _
    Public Property NE2() As String
        Get
            Return Me._NE2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE2, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE2 = value
                Me.SendPropertyChanged("NE2")
            End If
        End Set
    End Property

    <Column(Storage:="_NE3", DbType:="VarChar(4)")> _
    Public Property NE3() As String
        Get
            Return Me._NE3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE3, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE3 = value
                Me.SendPropertyChanged("NE3")
            End If
        End Set
    End Property

    <Column(Storage:="_NE4", DbType:="VarChar(4)")> _
    Public Property NE4() As String
        Get
            Return Me._NE4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE4, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE4 = value
                Me.SendPropertyChanged("NE4")
            End If
        End Set
    End Property

    <Column(Storage:="_NE5", DbType:="VarChar(4)")> _
    Public Property NE5() As String
        Get
            Return Me._NE5
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE5, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE5 = value
                Me.SendPropertyChanged("NE5")
            End If
        End Set
    End Property

    <Column(Storage:="_NE6", DbType:="VarChar(4)")> _
    Public Property NE6() As String
        Get
            Return Me._NE6
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE6, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE6 = value
                Me.SendPropertyChanged("NE6")
            End If
        End Set
    End Property

    <Column(Storage:="_NE7", DbType:="VarChar(4)")> _
    Public Property NE7() As String
        Get
            Return Me._NE7
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE7, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE7 = value
                Me.SendPropertyChanged("NE7")
            End If
        End Set
    End Property

    <Column(Storage:="_NE8", DbType:="VarChar(4)")> _
    Public Property NE8() As String
        Get
            Return Me._NE8
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._NE8, value) = False) Then
                Me.SendPropertyChanging()
                Me._NE8 = value
                Me.SendPropertyChanged("NE8")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The SW group follows the same compare, notify, write, notify sequence as the groups above
    ''' it.
    ''' </summary>
    <Column(Storage:="_SW1", DbType:="VarChar(4)")> _
    Public Property SW1() As String
        Get
            Return Me._SW1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW1, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW1 = value
                Me.SendPropertyChanged("SW1")
            End If
        End Set
    End Property

    <Column(Storage:="_SW2", DbType:="VarChar(4)")> _
    Public Property SW2() As String
        Get
            Return Me._SW2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW2, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW2 = value
                Me.SendPropertyChanged("SW2")
            End If
        End Set
    End Property

    <Column(Storage:="_SW3", DbType:="VarChar(4)")> _
    Public Property SW3() As String
        Get
            Return Me._SW3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW3, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW3 = value
                Me.SendPropertyChanged("SW3")
            End If
        End Set
    End Property

    <Column(Storage:="_SW4", DbType:="VarChar(4)")> _
    Public Property SW4() As String
        Get
            Return Me._SW4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW4, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW4 = value
                Me.SendPropertyChanged("SW4")
            End If
        End Set
    End Property

    <Column(Storage:="_SW5", DbType:="VarChar(4)")> _
    Public Property SW5() As String
        Get
            Return Me._SW5
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW5, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW5 = value
                Me.SendPropertyChanged("SW5")
            End If
        End Set
    End Property

    <Column(Storage:="_SW6", DbType:="VarChar(4)")> _
    Public Property SW6() As String
        Get
            Return Me._SW6
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW6, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW6 = value
                Me.SendPropertyChanged("SW6")
            End If
        End Set
    End Property

    <Column(Storage:="_SW7", DbType:="VarChar(4)")> _
    Public Property SW7() As String
        Get
            Return Me._SW7
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW7, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW7 = value
                Me.SendPropertyChanged("SW7")
            End If
        End Set
    End Property

    <Column(Storage:="_SW8", DbType:="VarChar(4)")> _
    Public Property SW8() As String
        Get
            Return Me._SW8
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SW8, value) = False) Then
                Me.SendPropertyChanging()
                Me._SW8 = value
                Me.SendPropertyChanged("SW8")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The SE group closes the set of 32 columns; a new column in this block needs a field, a
    ''' Column attribute whose Storage names that field, and a matching notification name.
    ''' </summary>
    <Column(Storage:="_SE1", DbType:="VarChar(4)")> _
    Public Property SE1() As String
        Get
            Return Me._SE1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE1, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE1 = value
                Me.SendPropertyChanged("SE1")
            End If
        End Set
    End Property

    <Column(Storage:="_SE2", DbType:="VarChar(4)")> _
    Public Property SE2() As String
        Get
            Return Me._SE2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE2, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE2 = value
                Me.SendPropertyChanged("SE2")
            End If
        End Set
    End Property

    <Column(Storage:="_SE3", DbType:="VarChar(4)")> _
    Public Property SE3() As String
        Get
            Return Me._SE3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE3, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE3 = value
                Me.SendPropertyChanged("SE3")
            End If
        End Set
    End Property

    <Column(Storage:="_SE4", DbType:="VarChar(4)")> _
    Public Property SE4() As String
        Get
            Return Me._SE4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE4, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE4 = value
                Me.SendPropertyChanged("SE4")
            End If
        End Set
    End Property

    <Column(Storage:="_SE5", DbType:="VarChar(4)")> _
    Public Property SE5() As String
        Get
            Return Me._SE5
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE5, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE5 = value
                Me.SendPropertyChanged("SE5")
            End If
        End Set
    End Property

    <Column(Storage:="_SE6", DbType:="VarChar(4)")> _
    Public Property SE6() As String
        Get
            Return Me._SE6
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE6, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE6 = value
                Me.SendPropertyChanged("SE6")
            End If
        End Set
    End Property

    <Column(Storage:="_SE7", DbType:="VarChar(4)")> _
    Public Property SE7() As String
        Get
            Return Me._SE7
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE7, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE7 = value
                Me.SendPropertyChanged("SE7")
            End If
        End Set
    End Property

    <Column(Storage:="_SE8", DbType:="VarChar(4)")> _
    Public Property SE8() As String
        Get
            Return Me._SE8
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SE8, value) = False) Then
                Me.SendPropertyChanging()
                Me._SE8 = value
                Me.SendPropertyChanged("SE8")
            End If
        End Set
    End Property

    ''' <summary>
    ''' One-to-many link: the set holds TRS rows whose SectionTemplateID equals this template's
    ''' SectionTemplateID. The association name ties this end to the matching end declared on TRS.
    ''' </summary>
    <Association(Name:="SectionTemplate_TRS", Storage:="_TRS", ThisKey:="SectionTemplateID", OtherKey:="SectionTemplateID")> _
    Public Property TRS() As EntitySet(Of TRS)
        Get
            Return Me._TRS
        End Get
        Set(ByVal value As EntitySet(Of TRS))
            ' Assign copies the given items into the existing set rather than swapping the field.
            ' As a result, the attach and detach callbacks wired in New stay in force, and the
            ' items that enter or leave the set pass through them.
            Me._TRS.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Raised by SendPropertyChanging before any field or association on this entity is modified.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises PropertyChanging only when at least one handler is attached; PropertyChangingEvent is
    ''' the hidden backing delegate that Visual Basic creates for the event. The method is
    ''' Overridable, so a subclass can add work around every notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Builds new args on each call, because each raise carries a specific property name, unlike
    ''' the shared changing args.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Not (Me.PropertyChangedEvent) Is Nothing) _
                    = True) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Called by the EntitySet when a TRS is added. It first announces a change on this template,
    ''' then sets the child's SectionTemplate so the child side of the association points back here.
    ''' </summary>
    Private Sub attach_TRS(ByVal entity As TRS)
        Me.SendPropertyChanging()
        entity.SectionTemplate = Me
    End Sub

    ''' <summary>
    ''' Called when a TRS leaves the set. It raises changing on this template, then clears the
    ''' child's SectionTemplate so the child no longer refers to this template.
    ''' </summary>
    Private Sub detach_TRS(ByVal entity As TRS)
        Me.SendPropertyChanging()
        entity.SectionTemplate = Nothing
    End Sub
End Class

<Table(Name:="dbo.Departments")> _
Partial Public Class Department
    Implements INotifyPropertyChanging
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Uses the same shared-args scheme as SectionTemplate; the field is Shared per class, so each
    ''' entity class keeps its own single instance.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    ''' <summary>
    ''' Identity primary key. It is also ThisKey for all three child associations below, so children
    ''' are linked to a department only through this value.
    ''' </summary>
    Private _DeptID As Integer
    Private _DeptName As String
    ''' <summary>
    ''' Nullable Booleans map to nullable Bit columns, so each flag has three states: True, False,
    ''' and Nothing for a NULL column. Code reading these flags must decide how Nothing is treated.
    ''' </summary>
    Private _UseAutoNumber As Nullable(Of Boolean)
    Private _DocNumberPrefix As String
    ''' <summary>
    ''' Nullable integers map to Int columns; Nothing stands for NULL and is distinct from 0.
    ''' </summary>
    Private _DocNumberLength As Nullable(Of Integer)
    Private _NextAvailNumber As Nullable(Of Integer)
    Private _Active As Nullable(Of Boolean)
    Private _ExportToNDRIN As Nullable(Of Boolean)
    Private _DocNumberFormat As String
    Private _DocNumberMask As String
    Private _DeptCode As String
    Private _OfficeName As String
    Private _ExportToiDoc As Nullable(Of Boolean)
    Private _UseAutoNumberDirectIndex As Nullable(Of Boolean)
    Private _ShowValidatedDate As Nullable(Of Boolean)
    ''' <summary>
    ''' Three child collections, each built in New with its own attach and detach pair.
    ''' </summary>
    Private _Documents As EntitySet(Of Document)
    Private _UserDepts As EntitySet(Of UserDept)
    Private _DeptInstruments As EntitySet(Of DeptInstrument)
    Public Sub New()
        ' Each set must receive the callbacks for its own child type, because each callback
        ' assigns that child's Department reference.
        Me._Documents = New EntitySet(Of Document)(AddressOf Me.attach_Documents, AddressOf Me.detach_Documents)
        Me._UserDepts = New EntitySet(Of UserDept)(AddressOf Me.attach_UserDepts, AddressOf Me.detach_UserDepts)
        Me._DeptInstruments = New EntitySet(Of DeptInstrument)(AddressOf Me.attach_DeptInstruments, AddressOf Me.detach_DeptInstruments)
    End Sub
    ''' <summary>
    ''' Follows the same identity pattern as SectionTemplateID: the value is 0 on a new object until
    ''' the insert returns the database value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property DeptID() As Integer
        Get
            Return Me._DeptID
        End Get
        Set(ByVal value As Integer)
            If ((Me._DeptID = value) = False) Then
                Me.SendPropertyChanging()
                Me._DeptID = value
                Me.SendPropertyChanged("DeptID")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptName", DbType:="VarChar(30)")> _
    Public Property DeptName() As String
        Get
            Return Me._DeptName
        End Get
        Set(ByVal value As String)
            ' Like the other String setters, this one uses ordinal String.Equals, so Nothing and
            ' "" are different values and each switch between them raises both events.
            If (String.Equals(Me._DeptName, value) = False) Then
                Me.SendPropertyChanging()
                Me._DeptName = value
                Me.SendPropertyChanged("DeptName")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseAutoNumber", DbType:="Bit")> _
    Public Property UseAutoNumber() As Nullable(Of Boolean)
        Get
            Return Me._UseAutoNumber
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            ' Nullable(Of Boolean).Equals boxes the argument. Nothing against Nothing counts as
            ' equal and raises no events. Nothing against False, or True against False, counts as
            ' a change and raises both events.
            If (Me._UseAutoNumber.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._UseAutoNumber = value
                Me.SendPropertyChanged("UseAutoNumber")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocNumberPrefix", DbType:="VarChar(8)")> _
    Public Property DocNumberPrefix() As String
        Get
            Return Me._DocNumberPrefix
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DocNumberPrefix, value) = False) Then
                Me.SendPropertyChanging()
                Me._DocNumberPrefix = value
                Me.SendPropertyChanged("DocNumberPrefix")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocNumberLength", DbType:="Int")> _
    Public Property DocNumberLength() As Nullable(Of Integer)
        Get
            Return Me._DocNumberLength
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Worked case: with _DocNumberLength holding 6, setting 6 again is skipped. Setting
            ' Nothing then counts as a change and raises both events, and setting Nothing a second
            ' time is skipped.
            If (Me._DocNumberLength.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DocNumberLength = value
                Me.SendPropertyChanged("DocNumberLength")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NextAvailNumber", DbType:="Int")> _
    Public Property NextAvailNumber() As Nullable(Of Integer)
        Get
            Return Me._NextAvailNumber
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Uses the same nullable comparison as DocNumberLength; the setter stores any integer,
            ' including negatives, without checking its range.
            If (Me._NextAvailNumber.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._NextAvailNumber = value
                Me.SendPropertyChanged("NextAvailNumber")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Active", DbType:="Bit")> _
    Public Property Active() As Nullable(Of Boolean)
        Get
            Return Me._Active
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Active.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Active = value
                Me.SendPropertyChanged("Active")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExportToNDRIN", DbType:="Bit")> _
    Public Property ExportToNDRIN() As Nullable(Of Boolean)
        Get
            Return Me._ExportToNDRIN
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._ExportToNDRIN.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ExportToNDRIN = value
                Me.SendPropertyChanged("ExportToNDRIN")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocNumberFormat", DbType:="VarChar(40)")> _
    Public Property DocNumberFormat() As String
        Get
            Return Me._DocNumberFormat
        End Get
        Set(ByVal value As String)
            ' The setter stores whatever text it is given, up to what the VarChar(40) column
            ' accepts, without checking its content.
            If (String.Equals(Me._DocNumberFormat, value) = False) Then
                Me.SendPropertyChanging()
                Me._DocNumberFormat = value
                Me.SendPropertyChanged("DocNumberFormat")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocNumberMask", DbType:="VarChar(40)")> _
    Public Property DocNumberMask() As String
        Get
            Return Me._DocNumberMask
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DocNumberMask, value) = False) Then
                Me.SendPropertyChanging()
                Me._DocNumberMask = value
                Me.SendPropertyChanged("DocNumberMask")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DeptCode is capped at 10 characters by the column type only; nothing in the setter trims or
    ''' validates it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptCode", DbType:="VarChar(10)")> _
    Public Property DeptCode() As String
        Get
            Return Me._DeptCode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DeptCode, value) = False) Then
                Me.SendPropertyChanging()
                Me._DeptCode = value
                Me.SendPropertyChanged("DeptCode")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OfficeName", DbType:="VarChar(50)")> _
    Public Property OfficeName() As String
        Get
            Return Me._OfficeName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OfficeName, value) = False) Then
                Me.SendPropertyChanging()
                Me._OfficeName = value
                Me.SendPropertyChanged("OfficeName")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExportToiDoc", DbType:="Bit")> _
    Public Property ExportToiDoc() As Nullable(Of Boolean)
        Get
            Return Me._ExportToiDoc
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._ExportToiDoc.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ExportToiDoc = value
                Me.SendPropertyChanged("ExportToiDoc")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseAutoNumberDirectIndex", DbType:="Bit")> _
    Public Property UseAutoNumberDirectIndex() As Nullable(Of Boolean)
        Get
            Return Me._UseAutoNumberDirectIndex
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._UseAutoNumberDirectIndex.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._UseAutoNumberDirectIndex = value
                Me.SendPropertyChanged("UseAutoNumberDirectIndex")
            End If
        End Set
    End Property
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ShowValidatedDate", DbType:="Bit")> _
    Public Property ShowValidatedDate() As Nullable(Of Boolean)
        Get
            Return Me._ShowValidatedDate
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._ShowValidatedDate.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ShowValidatedDate = value
                Me.SendPropertyChanged("ShowValidatedDate")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Documents join this class's DeptID to DepartmentID on the Document side. The key names
    ''' differ, so renaming either property means updating this attribute.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Department_Document", Storage:="_Documents", ThisKey:="DeptID", OtherKey:="DepartmentID")> _
    Public Property Documents() As EntitySet(Of Document)
        Get
            Return Me._Documents
        End Get
        Set(ByVal value As EntitySet(Of Document))
            ' As with TRS, Assign refills the existing set so that attach_Documents and
            ' detach_Documents keep running for each item.
            Me._Documents.Assign(value)
        End Set
    End Property
    ''' <summary>
    ''' UserDept rows join on a column named DeptID on both sides of the association.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Department_UserDept", Storage:="_UserDepts", ThisKey:="DeptID", OtherKey:="DeptID")> _
    Public Property UserDepts() As EntitySet(Of UserDept)
        Get
            Return Me._UserDepts
        End Get
        Set(ByVal value As EntitySet(Of UserDept))
            Me._UserDepts.Assign(value)
        End Set
    End Property
    ''' <summary>
    ''' DeptInstrument rows also join on DeptID on both sides; the association name must match the
    ''' one declared on DeptInstrument for the two ends to pair up.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Department_DeptInstrument", Storage:="_DeptInstruments", ThisKey:="DeptID", OtherKey:="DeptID")> _
    Public Property DeptInstruments() As EntitySet(Of DeptInstrument)
        Get
            Return Me._DeptInstruments
        End Get
        Set(ByVal value As EntitySet(Of DeptInstrument))
            Me._DeptInstruments.Assign(value)
        End Set
    End Property
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Protected Overridable Sub SendPropertyChanging()
        ' Raises only when a handler is attached, as in SectionTemplate; the event's hidden
        ' backing field is Nothing when no handler is attached.
        If ((Not (Me.PropertyChangingEvent) Is Nothing) = True) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' A new args object per raise carries the property name to PropertyChanged listeners.
        If ((Not (Me.PropertyChangedEvent) Is Nothing) = True) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    ''' <summary>
    ''' Runs when a Document is added to Documents. It raises changing on the department first, then
    ''' points the document's Department reference here.
    ''' </summary>
    Private Sub attach_Documents(ByVal entity As Document)
        Me.SendPropertyChanging()
        entity.Department = Me
    End Sub
    ''' <summary>
    ''' Runs when a Document is removed from Documents. It raises changing, then sets the document's
    ''' Department to Nothing.
    ''' </summary>
    Private Sub detach_Documents(ByVal entity As Document)
        Me.SendPropertyChanging()
        entity.Department = Nothing
    End Sub
    ''' <summary>
    ''' Same attach sequence for UserDept: it announces the change, then sets the child's Department
    ''' to this department.
    ''' </summary>
    Private Sub attach_UserDepts(ByVal entity As UserDept)
        Me.SendPropertyChanging()
        entity.Department = Me
    End Sub
    ''' <summary>
    ''' Clears a removed UserDept's Department after announcing the change.
    ''' </summary>
    Private Sub detach_UserDepts(ByVal entity As UserDept)
        Me.SendPropertyChanging()
        entity.Department = Nothing
    End Sub
    ''' <summary>
    ''' A DeptInstrument added to the set is pointed back at this department after the changing
    ''' event.
    ''' </summary>
    Private Sub attach_DeptInstruments(ByVal entity As DeptInstrument)
        Me.SendPropertyChanging()
        entity.Department = Me
    End Sub
    ''' <summary>
    ''' A DeptInstrument removed from the set has its Department cleared, so it no longer references
    ''' this department.
    ''' </summary>
    Private Sub detach_DeptInstruments(ByVal entity As DeptInstrument)
        Me.SendPropertyChanging()
        entity.Department = Nothing
    End Sub
End Class
End Namespace
