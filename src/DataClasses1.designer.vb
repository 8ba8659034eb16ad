Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.WorkflowSchemaFields")> _
Public Class WorkflowSchemaField
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _SchemaFieldID As Integer

    Private _SchemaID As System.Nullable(Of Integer)

    Private _FieldID As System.Nullable(Of Integer)

    Private _Required As System.Nullable(Of Boolean)

    Private _ReKey As System.Nullable(Of Boolean)

    Private _Warning As System.Nullable(Of Boolean)

    Private _WorkflowField As EntityRef(Of WorkflowField)

    Private _WorkflowSchema As EntityRef(Of WorkflowSchema)

    Public Sub New()
        MyBase.New
        Me._WorkflowField = New EntityRef(Of WorkflowField)()
        Me._WorkflowSchema = New EntityRef(Of WorkflowSchema)()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchemaFieldID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property SchemaFieldID() As Integer
        Get
            Return Me._SchemaFieldID
        End Get
        Set
            If ((Me._SchemaFieldID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._SchemaFieldID = value
                Me.SendPropertyChanged("SchemaFieldID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchemaID", DbType:="Int")> _
    Public Property SchemaID() As System.Nullable(Of Integer)
        Get
            Return Me._SchemaID
        End Get
        Set
            If (Me._SchemaID.Equals(value) = false) Then
                If Me._WorkflowSchema.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._SchemaID = value
                Me.SendPropertyChanged("SchemaID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FieldID", DbType:="Int")> _
    Public Property FieldID() As System.Nullable(Of Integer)
        Get
            Return Me._FieldID
        End Get
        Set
            If (Me._FieldID.Equals(value) = false) Then
                If Me._WorkflowField.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._FieldID = value
                Me.SendPropertyChanged("FieldID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Required", DbType:="Bit")> _
    Public Property Required() As System.Nullable(Of Boolean)
        Get
            Return Me._Required
        End Get
        Set
            If ((Me._Required.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._Required = value
                Me.SendPropertyChanged("Required")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReKey", DbType:="Bit")> _
    Public Property ReKey() As System.Nullable(Of Boolean)
        Get
            Return Me._ReKey
        End Get
        Set
            If ((Me._ReKey.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._ReKey = value
                Me.SendPropertyChanged("ReKey")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Warning", DbType:="Bit")> _
    Public Property Warning() As System.Nullable(Of Boolean)
        Get
            Return Me._Warning
        End Get
        Set
            If ((Me._Warning.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._Warning = value
                Me.SendPropertyChanged("Warning")
            End If

        End Set
    End Property

    ''' <summary>
    ''' A schema field is removed by deleting its row, so a loaded field is never deleted.
    ''' </summary>
    Public ReadOnly Property Deleted() As Boolean
        Get
            Return False
        End Get
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowField_WorkflowSchemaField", Storage:="_WorkflowField", ThisKey:="FieldID", OtherKey:="FieldID", IsForeignKey:=true)> _
    Public Property WorkflowField() As WorkflowField
        Get
            Return Me._WorkflowField.Entity
        End Get
        Set
            Dim previousValue As WorkflowField = Me._WorkflowField.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._WorkflowField.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._WorkflowField.Entity = Nothing
                    previousValue.WorkflowSchemaFields.Remove(Me)
                End If

                Me._WorkflowField.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.WorkflowSchemaFields.Add(Me)
                    Me._FieldID = value.FieldID
                Else
                    Me._FieldID = Nothing
                End If

                Me.SendPropertyChanged("WorkflowField")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="WorkflowSchema_WorkflowSchemaField", Storage:="_WorkflowSchema", ThisKey:="SchemaID", OtherKey:="SchemaID", IsForeignKey:=true)> _
    Public Property WorkflowSchema() As WorkflowSchema
        Get
            Return Me._WorkflowSchema.Entity
        End Get
        Set
            Dim previousValue As WorkflowSchema = Me._WorkflowSchema.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._WorkflowSchema.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._WorkflowSchema.Entity = Nothing
                    previousValue.WorkflowSchemaFields.Remove(Me)
                End If

                Me._WorkflowSchema.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.WorkflowSchemaFields.Add(Me)
                    Me._SchemaID = value.SchemaID
                Else
                    Me._SchemaID = Nothing
                End If

                Me.SendPropertyChanged("WorkflowSchema")
            End If

        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Holidays")> _
Public Class Holiday
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _HolidayID As Integer

    Private _Name As String

    Private _Month As System.Nullable(Of Integer)

    Private _Day As System.Nullable(Of Integer)

    Private _Week As System.Nullable(Of Integer)

    Private _DayOfWeek As System.Nullable(Of Integer)

    Public Sub New()
        MyBase.New
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HolidayID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property HolidayID() As Integer
        Get
            Return Me._HolidayID
        End Get
        Set
            If ((Me._HolidayID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._HolidayID = value
                Me.SendPropertyChanged("HolidayID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="VarChar(30)")> _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set
            If (String.Equals(Me._Name, value) = false) Then
                Me.SendPropertyChanging
                Me._Name = value
                Me.SendPropertyChanged("Name")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Month", DbType:="Int")> _
    Public Property Month() As System.Nullable(Of Integer)
        Get
            Return Me._Month
        End Get
        Set
            If ((Me._Month.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._Month = value
                Me.SendPropertyChanged("Month")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Day", DbType:="Int")> _
    Public Property Day() As System.Nullable(Of Integer)
        Get
            Return Me._Day
        End Get
        Set
            If ((Me._Day.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._Day = value
                Me.SendPropertyChanged("Day")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Week", DbType:="Int")> _
    Public Property Week() As System.Nullable(Of Integer)
        Get
            Return Me._Week
        End Get
        Set
            If ((Me._Week.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._Week = value
                Me.SendPropertyChanged("Week")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DayOfWeek", DbType:="Int")> _
    Public Property DayOfWeek() As System.Nullable(Of Integer)
        Get
            Return Me._DayOfWeek
        End Get
        Set
            If ((Me._DayOfWeek.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._DayOfWeek = value
                Me.SendPropertyChanged("DayOfWeek")
            End If

        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.DocInstruments")> _
Public Class DocInstrument
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _DocInstrumentID As Integer

    Private _DocID As System.Nullable(Of Integer)

    Private _InstrumentID As System.Nullable(Of Integer)

    Private _Book As String

    Private _Page As String

    Private _IsPrimary As System.Nullable(Of Boolean)

    Private _Document As EntityRef(Of Document)

    Private _Instrument As EntityRef(Of Instrument)

    Public Sub New()
        MyBase.New
        Me._Document = New EntityRef(Of Document)()
        Me._Instrument = New EntityRef(Of Instrument)()
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocInstrumentID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property DocInstrumentID() As Integer
        Get
            Return Me._DocInstrumentID
        End Get
        Set
            If ((Me._DocInstrumentID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DocInstrumentID = value
                Me.SendPropertyChanged("DocInstrumentID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocID", DbType:="Int")> _
    Public Property DocID() As System.Nullable(Of Integer)
        Get
            Return Me._DocID
        End Get
        Set
            If (Me._DocID.Equals(value) = false) Then
                If Me._Document.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InstrumentID", DbType:="Int")> _
    Public Property InstrumentID() As System.Nullable(Of Integer)
        Get
            Return Me._InstrumentID
        End Get
        Set
            If (Me._InstrumentID.Equals(value) = false) Then
                If Me._Instrument.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._InstrumentID = value
                Me.SendPropertyChanged("InstrumentID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Book", DbType:="VarChar(30)")> _
    Public Property Book() As String
        Get
            Return Me._Book
        End Get
        Set
            If (String.Equals(Me._Book, value) = false) Then
                Me.SendPropertyChanging
                Me._Book = value
                Me.SendPropertyChanged("Book")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Page", DbType:="VarChar(10)")> _
    Public Property Page() As String
        Get
            Return Me._Page
        End Get
        Set
            If (String.Equals(Me._Page, value) = false) Then
                Me.SendPropertyChanging
                Me._Page = value
                Me.SendPropertyChanged("Page")
            End If

        End Set
    End Property


    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsPrimary", DbType:="Bit")> _
    Public Property IsPrimary() As System.Nullable(Of Boolean)
        Get
            Return Me._IsPrimary
        End Get
        Set
            If ((Me._IsPrimary.Equals(value) = false)  _
                        = true) Then
                Me.SendPropertyChanging
                Me._IsPrimary = value
                Me.SendPropertyChanged("IsPrimary")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Document_DocInstrument", Storage:="_Document", ThisKey:="DocID", OtherKey:="DocID", IsForeignKey:=true)> _
    Public Property Document() As Document
        Get
            Return Me._Document.Entity
        End Get
        Set
            Dim previousValue As Document = Me._Document.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._Document.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._Document.Entity = Nothing
                    previousValue.DocInstruments.Remove(Me)
                End If

                Me._Document.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.DocInstruments.Add(Me)
                    Me._DocID = value.DocID
                Else
                    Me._DocID = Nothing
                End If

                Me.SendPropertyChanged("Document")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Instrument_DocInstrument", Storage:="_Instrument", ThisKey:="InstrumentID", OtherKey:="InstrumentID", IsForeignKey:=true)> _
    Public Property Instrument() As Instrument
        Get
            Return Me._Instrument.Entity
        End Get
        Set
            Dim previousValue As Instrument = Me._Instrument.Entity
            If ((Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._Instrument.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._Instrument.Entity = Nothing
                    previousValue.DocInstruments.Remove(Me)
                End If

                Me._Instrument.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.DocInstruments.Add(Me)
                    Me._InstrumentID = value.InstrumentID
                Else
                    Me._InstrumentID = Nothing
                End If

                Me.SendPropertyChanged("Instrument")
            End If

        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Cities")> _
Public Class City
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _CityID As Integer

    Private _CityName As String

    Private _Legals As EntitySet(Of Legal)

    Public Sub New()
        MyBase.New
        Me._Legals = New EntitySet(Of Legal)(AddressOf Me.attach_Legals, AddressOf Me.detach_Legals)
    End Sub

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CityID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)> _
    Public Property CityID() As Integer
        Get
            Return Me._CityID
        End Get
        Set
            If ((Me._CityID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CityID = value
                Me.SendPropertyChanged("CityID")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CityName", DbType:="VarChar(50)")> _
    Public Property CityName() As String
        Get
            Return Me._CityName
        End Get
        Set
            If (String.Equals(Me._CityName, value) = false) Then
                Me.SendPropertyChanging
                Me._CityName = value
                Me.SendPropertyChanged("CityName")
            End If

        End Set
    End Property

    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="City_Legal", Storage:="_Legals", ThisKey:="CityID", OtherKey:="CityID")> _
    Public Property Legals() As EntitySet(Of Legal)
        Get
            Return Me._Legals
        End Get
        Set
            Me._Legals.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    Private Sub attach_Legals(ByVal entity As Legal)
        Me.SendPropertyChanging
        entity.City = Me
    End Sub

    Private Sub detach_Legals(ByVal entity As Legal)
        Me.SendPropertyChanging
        entity.City = Nothing
    End Sub
End Class

End Namespace
