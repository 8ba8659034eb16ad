Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.ImageTypes")>  _
Public Class ImageType
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _ImageTypeID As Integer
	
	Private _Name As String
	
	Private _Private As Boolean
	
	Private _Images As EntitySet(Of Image)
	
    Public Sub New()
		MyBase.New
		Me._Images = New EntitySet(Of Image)(AddressOf Me.attach_Images, AddressOf Me.detach_Images)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ImageTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property ImageTypeID() As Integer
		Get
			Return Me._ImageTypeID
		End Get
		Set
			If ((Me._ImageTypeID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ImageTypeID = value
				Me.SendPropertyChanged("ImageTypeID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="VarChar(30)")>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="Private", Storage:="_Private", DbType:="Bit NOT NULL")>  _
	Public Property [Private]() As Boolean
		Get
			Return Me._Private
		End Get
		Set
			If ((Me._Private = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._Private = value
				Me.SendPropertyChanged("Private")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ImageType_Image", Storage:="_Images", ThisKey:="ImageTypeID", OtherKey:="ImageTypeID")>  _
	Public Property Images() As EntitySet(Of Image)
		Get
			Return Me._Images
		End Get
		Set
			Me._Images.Assign(value)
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
	
	Private Sub attach_Images(ByVal entity As Image)
		Me.SendPropertyChanging
		entity.ImageType = Me
	End Sub
	
	Private Sub detach_Images(ByVal entity As Image)
		Me.SendPropertyChanging
		entity.ImageType = Nothing
	End Sub
	
End Class

End Namespace
