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
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.DeptInstruments")>  _
Public Class DeptInstrument
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _DeptInstrumentID As Integer
	
	Private _DeptID As System.Nullable(Of Integer)
	
	Private _InstrumentID As System.Nullable(Of Integer)
	
	Private _Department As EntityRef(Of Department)
	
	Private _Instrument As EntityRef(Of Instrument)
	
    Public Sub New()
		MyBase.New
		Me._Department = New EntityRef(Of Department)
		Me._Instrument = New EntityRef(Of Instrument)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptInstrumentID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property DeptInstrumentID() As Integer
		Get
			Return Me._DeptInstrumentID
		End Get
		Set
			If ((Me._DeptInstrumentID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._DeptInstrumentID = value
				Me.SendPropertyChanged("DeptInstrumentID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DeptID", DbType:="Int")>  _
	Public Property DeptID() As System.Nullable(Of Integer)
		Get
			Return Me._DeptID
		End Get
		Set
			If (Me._DeptID.Equals(value) = false) Then
				If Me._Department.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._DeptID = value
				Me.SendPropertyChanged("DeptID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InstrumentID", DbType:="Int")>  _
	Public Property InstrumentID() As System.Nullable(Of Integer)
		Get
			Return Me._InstrumentID
		End Get
		Set
			If (Me._InstrumentID.Equals(value) = false) Then
				If Me._Instrument.HasLoadedOrAssignedValue Then
					Throw New ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.SendPropertyChanging
				Me._InstrumentID = value
				Me.SendPropertyChanged("InstrumentID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Department_DeptInstrument", Storage:="_Department", ThisKey:="DeptID", OtherKey:="DeptID", IsForeignKey:=true)>  _
	Public Property Department() As Department
		Get
			Return Me._Department.Entity
		End Get
		Set
			Dim previousValue As Department = Me._Department.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Department.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Department.Entity = Nothing
					previousValue.DeptInstruments.Remove(Me)
				End If
				Me._Department.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.DeptInstruments.Add(Me)
					Me._DeptID = value.DeptID
				Else
					Me._DeptID = CType(Nothing,Nullable(Of Integer))
				End If
				Me.SendPropertyChanged("Department")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Instrument_DeptInstrument", Storage:="_Instrument", ThisKey:="InstrumentID", OtherKey:="InstrumentID", IsForeignKey:=true)>  _
	Public Property Instrument() As Instrument
		Get
			Return Me._Instrument.Entity
		End Get
		Set
			Dim previousValue As Instrument = Me._Instrument.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Instrument.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Instrument.Entity = Nothing
					previousValue.DeptInstruments.Remove(Me)
				End If
				Me._Instrument.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.DeptInstruments.Add(Me)
					Me._InstrumentID = value.InstrumentID
				Else
					Me._InstrumentID = CType(Nothing,Nullable(Of Integer))
				End If
				Me.SendPropertyChanged("Instrument")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
					= true) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
End Class

End Namespace
