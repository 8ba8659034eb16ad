' These are LINQ to SQL entity classes that map report sub-definitions, cash drawers, instrument
' groups and the link rows that join instruments to groups. Each class keeps its column values in
' private fields and exposes them through properties. A setter does nothing when the value is
' unchanged. Otherwise it calls a partial hook, raises PropertyChanging, writes the field, then
' raises PropertyChanged and calls a second hook, which lets a DataContext track the edit.
' Foreign-key links are held in EntityRef and EntitySet fields, and their setters keep both ends
' and the key column in step. After a reference has been loaded or assigned, the raw key property
' refuses direct changes.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace BrateNo
<Table(Name:="dbo.ReportSubDefinitions")> _
Partial Public Class ReportSubDefinition
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared by every instance and reused on each PropertyChanging raise, so no object is
    ''' allocated per change. Its property name is empty, so listeners learn only that something on
    ''' this row is about to change, not which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Primary key generated by the database identity column; AutoSync.OnInsert copies the
    ''' generated number back into this field after the insert is submitted.
    ''' </summary>
    Private _ReportSubDefinitionID As Integer

    Private _ReportDefinitionID As Integer

    Private _Name As String

    Private _LayoutData As String

    ''' <summary>
    ''' Holds the parent ReportDefinition object, while _ReportDefinitionID holds its key. The
    ''' association setter keeps the two in agreement, and the ReportDefinitionID setter refuses
    ''' changes once this reference is set.
    ''' </summary>
    Private _ReportDefinition As EntityRef(Of ReportDefinition)

#Region "Extensibility Method Definitions"

    Partial Private Sub OnLoaded()

    End Sub

    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)

    End Sub


    Partial Private Sub OnCreated()

    End Sub

    Partial Private Sub OnReportSubDefinitionIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnReportSubDefinitionIDChanged()

    End Sub

    Partial Private Sub OnReportDefinitionIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnReportDefinitionIDChanged()

    End Sub

    Partial Private Sub OnNameChanging(ByVal value As String)

    End Sub

    Partial Private Sub OnNameChanged()

    End Sub

    Partial Private Sub OnLayoutDataChanging(ByVal value As String)

    End Sub

    Partial Private Sub OnLayoutDataChanged()

    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        ' Created here because the ReportDefinition getter and setter, and the ReportDefinitionID
        ' setter, dereference this field without a null check.
        Me._ReportDefinition = New EntityRef(Of ReportDefinition)()
        ' Runs after the fields are set up, so a partial implementation of OnCreated sees a usable
        ' EntityRef.
        Me.OnCreated()
    End Sub

    <Column(Storage:="_ReportSubDefinitionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, _
        IsDbGenerated:=True)> _
    Public Property ReportSubDefinitionID() As Integer
        Get
            Return Me._ReportSubDefinitionID
        End Get
        Set(ByVal value As Integer)
            ' Assigning the same number returns at once, so no events fire and a change tracker
            ' never sees the row as modified.
            If ((Me._ReportSubDefinitionID = value) _
            = False) Then
                Me.OnReportSubDefinitionIDChanging(value)
                ' Raised before the field is written so that listeners such as the DataContext
                ' change tracker can record the original state first.
                Me.SendPropertyChanging()
                Me._ReportSubDefinitionID = value
                Me.SendPropertyChanged("ReportSubDefinitionID")
                Me.OnReportSubDefinitionIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_ReportDefinitionID", DbType:="Int NOT NULL")> _
    Public Property ReportDefinitionID() As Integer
        Get
            Return Me._ReportDefinitionID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ReportDefinitionID = value) _
            = False) Then
                ' When the ReportDefinition reference has been loaded or assigned, changing the
                ' key directly would leave the key and the object pointing at different rows, so
                ' this throws ForeignKeyReferenceAlreadyHasValueException. Change the parent
                ' through the ReportDefinition property instead.
                If Me._ReportDefinition.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnReportDefinitionIDChanging(value)
                Me.SendPropertyChanging()
                Me._ReportDefinitionID = value
                Me.SendPropertyChanged("ReportDefinitionID")
                Me.OnReportDefinitionIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_Name", DbType:="VarChar(50)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side: Nothing to Nothing counts
            ' as no change, while Nothing to an empty string counts as a change and raises events.
            If (String.Equals(Me._Name, value) = False) Then
                Me.OnNameChanging(value)
                Me.SendPropertyChanging()
                Me._Name = value
                Me.SendPropertyChanged("Name")
                Me.OnNameChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_LayoutData", DbType:="VarChar(MAX)")> _
    Public Property LayoutData() As String
        Get
            Return Me._LayoutData
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._LayoutData, value) = False) Then
                Me.OnLayoutDataChanging(value)
                Me.SendPropertyChanging()
                Me._LayoutData = value
                Me.SendPropertyChanged("LayoutData")
                Me.OnLayoutDataChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' ThisKey and OtherKey pair this row's ReportDefinitionID with the parent's
    ''' ReportDefinitionID; IsForeignKey marks this class as the child side.
    ''' </summary>
    <Association(Name:="ReportDefinition_ReportSubDefinition", Storage:="_ReportDefinition", ThisKey:="ReportDefinitionID", OtherKey:="ReportDefinitionID", IsForeignKey:=True)> _
    Public Property ReportDefinition() As ReportDefinition
        Get
            Return Me._ReportDefinition.Entity
        End Get
        Set(ByVal value As ReportDefinition)
            Dim previousValue As ReportDefinition = Me._ReportDefinition.Entity
            ' Proceeds when a different object is given, or when the reference has never been
            ' loaded or assigned. In that second case, even assigning Nothing to a new entity
            ' passes, and the write below marks the reference as assigned, which locks the
            ' ReportDefinitionID setter from then on.
            If ((Object.Equals(previousValue, value) = False) _
            OrElse (Me._ReportDefinition.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                = False) Then
                    ' The reference is cleared before the old parent's collection is touched. If
                    ' that collection's remove handler sets this property back to Nothing, the
                    ' comparison above finds Nothing equal to Nothing and the nested call does
                    ' nothing.
                    Me._ReportDefinition.Entity = Nothing
                    previousValue.ReportSubDefinitions.Remove(Me)
                End If
                Me._ReportDefinition.Entity = value
                If ((value Is Nothing) _
                = False) Then
                    ' Joins the new parent's collection, then copies its key straight into the
                    ' field. For example, assigning a definition whose ReportDefinitionID is 7
                    ' sets _ReportDefinitionID to 7 without going through the ReportDefinitionID
                    ' setter, which would throw here. No separate ReportDefinitionID change event
                    ' is raised.
                    value.ReportSubDefinitions.Add(Me)
                    Me._ReportDefinitionID = value.ReportDefinitionID
                Else
                    ' CType(Nothing, Integer) is 0, so detaching the parent leaves the key at 0
                    ' rather than a null.
                    Me._ReportDefinitionID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("ReportDefinition")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field that VB creates behind the event. It is
        ' Nothing while no handler is attached, and in that case no event is raised.
        If ((Me.PropertyChangingEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) _
        = False) Then
            ' A new args object is made for each raise because each one carries the name of the
            ' property that changed.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
End Namespace

Namespace BrateNo
<Table(Name:="dbo.CashDrawers")> _
Partial Public Class CashDrawer
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Serves the same role as in the other classes: an empty-name args object reused for every
    ''' PropertyChanging raise on this type.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CashDrawerID As Integer

    Private _Name As String

    Private _Workstation As String

    ''' <summary>
    ''' Maps a nullable Bit column; Nothing stands for a database NULL, separate from True and
    ''' False.
    ''' </summary>
    Private _Active As System.Nullable(Of Boolean)

#Region "Extensibility Method Definitions"

    Partial Private Sub OnLoaded()

    End Sub

    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)

    End Sub


    Partial Private Sub OnCreated()

    End Sub

    Partial Private Sub OnCashDrawerIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnCashDrawerIDChanged()

    End Sub

    Partial Private Sub OnNameChanging(ByVal value As String)

    End Sub

    Partial Private Sub OnNameChanged()

    End Sub

    Partial Private Sub OnWorkstationChanging(ByVal value As String)

    End Sub

    Partial Private Sub OnWorkstationChanged()

    End Sub

    Partial Private Sub OnActiveChanging(ByVal value As System.Nullable(Of Boolean))

    End Sub

    Partial Private Sub OnActiveChanged()

    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        ' This class has no associations, so the constructor has no references to create and only
        ' calls the hook.
        Me.OnCreated()
    End Sub

    ''' <summary>
    ''' Database-generated identity key, refreshed from the database after insert in the same way as
    ''' the other identity columns here.
    ''' </summary>
    <Column(Storage:="_CashDrawerID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, _
        IsDbGenerated:=True)> _
    Public Property CashDrawerID() As Integer
        Get
            Return Me._CashDrawerID
        End Get
        Set(ByVal value As Integer)
            If ((Me._CashDrawerID = value) _
            = False) Then
                Me.OnCashDrawerIDChanging(value)
                Me.SendPropertyChanging()
                Me._CashDrawerID = value
                Me.SendPropertyChanged("CashDrawerID")
                Me.OnCashDrawerIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_Name", DbType:="VarChar(50)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Name, value) = False) Then
                Me.OnNameChanging(value)
                Me.SendPropertyChanging()
                Me._Name = value
                Me.SendPropertyChanged("Name")
                Me.OnNameChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_Workstation", DbType:="VarChar(50)")> _
    Public Property Workstation() As String
        Get
            Return Me._Workstation
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Workstation, value) = False) Then
                Me.OnWorkstationChanging(value)
                Me.SendPropertyChanging()
                Me._Workstation = value
                Me.SendPropertyChanged("Workstation")
                Me.OnWorkstationChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_Active", DbType:="Bit")> _
    Public Property Active() As System.Nullable(Of Boolean)
        Get
            Return Me._Active
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' Nullable Equals treats two Nothing values as equal and Nothing as unequal to any
            ' value. So changing from NULL to False is a real change and raises both events.
            If (Me._Active.Equals(value) = False) Then
                Me.OnActiveChanging(value)
                Me.SendPropertyChanging()
                Me._Active = value
                Me.SendPropertyChanged("Active")
                Me.OnActiveChanged()
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable, so a derived class can replace how the pre-change notice is sent. Every
    ''' property setter and association setter in the class goes through this method.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
End Namespace

Namespace BrateNo
<Table(Name:="dbo.InstrumentGroupInstruments")> _
Partial Public Class InstrumentGroupInstrument
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Reused empty-name args object for this type's PropertyChanging raises.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Surrogate identity key for the link row itself, separate from the two foreign keys below.
    ''' </summary>
    Private _ID As Integer

    Private _InstrumentGroupID As Integer

    Private _InstrumentID As Integer

    ''' <summary>
    ''' Each of the two references locks its own key column independently. Assigning Instrument
    ''' blocks later direct writes to InstrumentID, but not to InstrumentGroupID.
    ''' </summary>
    Private _Instrument As EntityRef(Of Instrument)

    Private _InstrumentGroup As EntityRef(Of InstrumentGroup)

#Region "Extensibility Method Definitions"

    Partial Private Sub OnLoaded()

    End Sub

    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)

    End Sub


    Partial Private Sub OnCreated()

    End Sub

    Partial Private Sub OnIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnIDChanged()

    End Sub

    Partial Private Sub OnInstrumentGroupIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnInstrumentGroupIDChanged()

    End Sub

    Partial Private Sub OnInstrumentIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnInstrumentIDChanged()

    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        ' Both references are created up front because the association setters and the key setters
        ' read them without null checks.
        Me._Instrument = New EntityRef(Of Instrument)()
        Me._InstrumentGroup = New EntityRef(Of InstrumentGroup)()
        Me.OnCreated()
    End Sub

    <Column(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, _
        IsDbGenerated:=True)> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ID = value) _
            = False) Then
                Me.OnIDChanging(value)
                Me.SendPropertyChanging()
                Me._ID = value
                Me.SendPropertyChanged("ID")
                Me.OnIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_InstrumentGroupID", DbType:="Int NOT NULL")> _
    Public Property InstrumentGroupID() As Integer
        Get
            Return Me._InstrumentGroupID
        End Get
        Set(ByVal value As Integer)
            If ((Me._InstrumentGroupID = value) _
            = False) Then
                ' Same lock as the instrument key: once InstrumentGroup is loaded or assigned, set
                ' the group through that property, not through this key.
                If Me._InstrumentGroup.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnInstrumentGroupIDChanging(value)
                Me.SendPropertyChanging()
                Me._InstrumentGroupID = value
                Me.SendPropertyChanged("InstrumentGroupID")
                Me.OnInstrumentGroupIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_InstrumentID", DbType:="Int NOT NULL")> _
    Public Property InstrumentID() As Integer
        Get
            Return Me._InstrumentID
        End Get
        Set(ByVal value As Integer)
            If ((Me._InstrumentID = value) _
            = False) Then
                If Me._Instrument.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.OnInstrumentIDChanging(value)
                Me.SendPropertyChanging()
                Me._InstrumentID = value
                Me.SendPropertyChanged("InstrumentID")
                Me.OnInstrumentIDChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Here the key column has the same name, InstrumentID, on both sides, while the group
    ''' association below pairs InstrumentGroupID with the group's ID.
    ''' </summary>
    <Association(Name:="Instrument_InstrumentGroupInstrument", Storage:="_Instrument", ThisKey:="InstrumentID", OtherKey:="InstrumentID", IsForeignKey:=True)> _
    Public Property Instrument() As Instrument
        Get
            Return Me._Instrument.Entity
        End Get
        Set(ByVal value As Instrument)
            Dim previousValue As Instrument = Me._Instrument.Entity
            If ((Object.Equals(previousValue, value) = False) _
            OrElse (Me._Instrument.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                = False) Then
                    ' Clears the reference before leaving the old instrument's collection, so a
                    ' handler that sets this property back to Nothing meets the equality check and
                    ' ends the round trip.
                    Me._Instrument.Entity = Nothing
                    previousValue.InstrumentGroupInstruments.Remove(Me)
                End If
                Me._Instrument.Entity = value
                If ((value Is Nothing) _
                = False) Then
                    value.InstrumentGroupInstruments.Add(Me)
                    ' Copies the instrument's key into the field directly. This avoids the
                    ' InstrumentID setter, which would throw now that the reference is assigned.
                    Me._InstrumentID = value.InstrumentID
                Else
                    Me._InstrumentID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("Instrument")
            End If
        End Set
    End Property

    ''' <summary>
    ''' OtherKey is ID, so the key copied into InstrumentGroupID below comes from the group's ID
    ''' property.
    ''' </summary>
    <Association(Name:="InstrumentGroup_InstrumentGroupInstrument", Storage:="_InstrumentGroup", ThisKey:="InstrumentGroupID", OtherKey:="ID", IsForeignKey:=True)> _
    Public Property InstrumentGroup() As InstrumentGroup
        Get
            Return Me._InstrumentGroup.Entity
        End Get
        Set(ByVal value As InstrumentGroup)
            Dim previousValue As InstrumentGroup = Me._InstrumentGroup.Entity
            If ((Object.Equals(previousValue, value) = False) _
            OrElse (Me._InstrumentGroup.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) _
                = False) Then
                    ' Remove on the old group's EntitySet runs that group's
                    ' detach_InstrumentGroupInstruments, which sets this property to Nothing.
                    ' Because the reference is already Nothing and counts as assigned, that nested
                    ' set finds nothing to change and returns, so the loop stops.
                    Me._InstrumentGroup.Entity = Nothing
                    previousValue.InstrumentGroupInstruments.Remove(Me)
                End If
                Me._InstrumentGroup.Entity = value
                If ((value Is Nothing) _
                = False) Then
                    ' Add runs the new group's attach_InstrumentGroupInstruments, which assigns
                    ' this same group back. That nested set sees an equal, already assigned value
                    ' and does nothing. The key is then copied: for a group whose ID is 3,
                    ' _InstrumentGroupID becomes 3.
                    value.InstrumentGroupInstruments.Add(Me)
                    Me._InstrumentGroupID = value.ID
                Else
                    ' With no group, the key falls back to 0, the default value of Integer.
                    Me._InstrumentGroupID = CType(Nothing, Integer)
                End If
                Me.SendPropertyChanged("InstrumentGroup")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
End Namespace

Namespace BrateNo
<Table(Name:="dbo.InstrumentGroups")> _
Partial Public Class InstrumentGroup
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Empty-name args object reused for PropertyChanging on instrument groups.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _ID As Integer

    Private _Name As String

    Private _Description As String

    ''' <summary>
    ''' Holds the link rows that point at this group, the parent end of the association kept by
    ''' InstrumentGroupInstrument.InstrumentGroup.
    ''' </summary>
    Private _InstrumentGroupInstruments As EntitySet(Of InstrumentGroupInstrument)

#Region "Extensibility Method Definitions"

    Partial Private Sub OnLoaded()

    End Sub

    Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)

    End Sub


    Partial Private Sub OnCreated()

    End Sub

    Partial Private Sub OnIDChanging(ByVal value As Integer)

    End Sub

    Partial Private Sub OnIDChanged()

    End Sub

    Partial Private Sub OnNameChanging(ByVal value As String)

    End Sub

    Partial Private Sub OnNameChanged()

    End Sub

    Partial Private Sub OnDescriptionChanging(ByVal value As String)

    End Sub

    Partial Private Sub OnDescriptionChanged()

    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        ' The two callbacks run whenever a link row is added to or removed from this set. They
        ' update the row's back-reference, so adding to the collection alone is enough to set the
        ' row's InstrumentGroupID.
        Me._InstrumentGroupInstruments = New EntitySet(Of InstrumentGroupInstrument)(AddressOf Me.attach_InstrumentGroupInstruments, AddressOf Me.detach_InstrumentGroupInstruments)
        Me.OnCreated()
    End Sub

    ''' <summary>
    ''' Identity key generated by the database. Link rows copy it into their InstrumentGroupID when
    ''' they are attached to this group.
    ''' </summary>
    <Column(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, _
        IsDbGenerated:=True)> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ID = value) _
            = False) Then
                Me.OnIDChanging(value)
                Me.SendPropertyChanging()
                Me._ID = value
                Me.SendPropertyChanged("ID")
                Me.OnIDChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_Name", DbType:="VarChar(150)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Name, value) = False) Then
                Me.OnNameChanging(value)
                Me.SendPropertyChanging()
                Me._Name = value
                Me.SendPropertyChanged("Name")
                Me.OnNameChanged()
            End If
        End Set
    End Property

    <Column(Storage:="_Description", DbType:="VarChar(250)")> _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Description, value) = False) Then
                Me.OnDescriptionChanging(value)
                Me.SendPropertyChanging()
                Me._Description = value
                Me.SendPropertyChanged("Description")
                Me.OnDescriptionChanged()
            End If
        End Set
    End Property

    ''' <summary>
    ''' One-to-many side: this group's ID is matched against each child's InstrumentGroupID.
    ''' IsForeignKey is absent because the key column lives on the child rows.
    ''' </summary>
    <Association(Name:="InstrumentGroup_InstrumentGroupInstrument", Storage:="_InstrumentGroupInstruments", ThisKey:="ID", OtherKey:="InstrumentGroupID")> _
    Public Property InstrumentGroupInstruments() As EntitySet(Of InstrumentGroupInstrument)
        Get
            Return Me._InstrumentGroupInstruments
        End Get
        Set(ByVal value As EntitySet(Of InstrumentGroupInstrument))
            ' Assign copies the contents of the given set into the existing EntitySet instead of
            ' replacing the field. The field therefore stays the instance that was built with the
            ' attach and detach callbacks.
            Me._InstrumentGroupInstruments.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) _
        = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_InstrumentGroupInstruments(ByVal entity As InstrumentGroupInstrument)
        ' Signals a pending change on the group itself before the link row is rewired, so
        ' listeners on the group hear about the membership change.
        Me.SendPropertyChanging()
        ' Goes through the link row's InstrumentGroup setter, which records the reference and
        ' copies this group's ID into the row's InstrumentGroupID.
        entity.InstrumentGroup = Me
    End Sub

    Private Sub detach_InstrumentGroupInstruments(ByVal entity As InstrumentGroupInstrument)
        Me.SendPropertyChanging()
        ' Setting the back-reference to Nothing makes the link row's setter reset its
        ' InstrumentGroupID to 0.
        entity.InstrumentGroup = Nothing
    End Sub

End Class
End Namespace
