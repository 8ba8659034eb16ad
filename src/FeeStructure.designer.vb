Option Strict On
Option Explicit On


Namespace BrateNo
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.FeeStructures")>  _
Public Class FeeStructure
    Implements System.ComponentModel.INotifyPropertyChanging
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _FeeStructureID As Integer
    
    Private _Name As String
    
    Private _Active As System.Nullable(Of Boolean)
    
    Private _Instruments As System.Data.Linq.EntitySet(Of Instrument)
    
    Private _FeeItems As System.Data.Linq.EntitySet(Of FeeItem)
    
    Public Sub New()
        MyBase.New
        Me._Instruments = New System.Data.Linq.EntitySet(Of Instrument)(AddressOf Me.attach_Instruments, AddressOf Me.detach_Instruments)
        Me._FeeItems = New System.Data.Linq.EntitySet(Of FeeItem)(AddressOf Me.attach_FeeItems, AddressOf Me.detach_FeeItems)
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FeeStructureID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property FeeStructureID() As Integer
        Get
            Return Me._FeeStructureID
        End Get
        Set
            If ((Me._FeeStructureID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FeeStructureID = value
                Me.SendPropertyChanged("FeeStructureID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="VarChar(50)")>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Active", DbType:="Bit")>  _
    Public Property Active() As System.Nullable(Of Boolean)
        Get
            Return Me._Active
        End Get
        Set
            If (Me._Active.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Active = value
                Me.SendPropertyChanged("Active")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="FeeStructure_Instrument", Storage:="_Instruments", ThisKey:="FeeStructureID", OtherKey:="FeeStructureID")>  _
    Public Property Instruments() As System.Data.Linq.EntitySet(Of Instrument)
        Get
            Return Me._Instruments
        End Get
        Set
            Me._Instruments.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="FeeStructure_FeeItem", Storage:="_FeeItems", ThisKey:="FeeStructureID", OtherKey:="FeeStructureID")>  _
    Public Property FeeItems() As System.Data.Linq.EntitySet(Of FeeItem)
        Get
            Return Me._FeeItems
        End Get
        Set
            Me._FeeItems.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_Instruments(ByVal entity As Instrument)
        Me.SendPropertyChanging
        entity.FeeStructure = Me
    End Sub
    
    Private Sub detach_Instruments(ByVal entity As Instrument)
        Me.SendPropertyChanging
        entity.FeeStructure = Nothing
    End Sub
    
    Private Sub attach_FeeItems(ByVal entity As FeeItem)
        Me.SendPropertyChanging
        entity.FeeStructure = Me
    End Sub
    
    Private Sub detach_FeeItems(ByVal entity As FeeItem)
        Me.SendPropertyChanging
        entity.FeeStructure = Nothing
    End Sub
End Class
End Namespace
