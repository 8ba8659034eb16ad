Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.BookTypes")>  _
Public Class BookType
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _BookTypeID As Integer
	
	Private _TypeName As String
	
	Private _AutoNumberFormat As String
	
	Private _AutoNumberLength As System.Nullable(Of Integer)
	
	Private _CurrentBookID As System.Nullable(Of Integer)
	
	Private _CurrentBookNumber As System.Nullable(Of Integer)
	
	Private _MaxPagesPerBook As System.Nullable(Of Integer)
	
	Private _NextAvailPage As System.Nullable(Of Integer)
	
	Private _CurrentBookName As String
	
	Private _IncrementBy As System.Nullable(Of Integer)
	
	Private _AutoBookEnabled As System.Nullable(Of Boolean)
	
	Private _Instruments As EntitySet(Of Instrument)
	
    Public Sub New()
		MyBase.New
		Me._Instruments = New EntitySet(Of Instrument)(AddressOf Me.attach_Instruments, AddressOf Me.detach_Instruments)
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BookTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property BookTypeID() As Integer
		Get
			Return Me._BookTypeID
		End Get
		Set
			If ((Me._BookTypeID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._BookTypeID = value
				Me.SendPropertyChanged("BookTypeID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TypeName", DbType:="VarChar(30)")>  _
	Public Property TypeName() As String
		Get
			Return Me._TypeName
		End Get
		Set
			If (String.Equals(Me._TypeName, value) = false) Then
				Me.SendPropertyChanging
				Me._TypeName = value
				Me.SendPropertyChanged("TypeName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoNumberFormat", DbType:="VarChar(20)")>  _
	Public Property AutoNumberFormat() As String
		Get
			Return Me._AutoNumberFormat
		End Get
		Set
			If (String.Equals(Me._AutoNumberFormat, value) = false) Then
				Me.SendPropertyChanging
				Me._AutoNumberFormat = value
				Me.SendPropertyChanged("AutoNumberFormat")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoNumberLength", DbType:="Int")>  _
	Public Property AutoNumberLength() As System.Nullable(Of Integer)
		Get
			Return Me._AutoNumberLength
		End Get
		Set
			If (Me._AutoNumberLength.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AutoNumberLength = value
				Me.SendPropertyChanged("AutoNumberLength")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentBookID", DbType:="Int")>  _
	Public Property CurrentBookID() As System.Nullable(Of Integer)
		Get
			Return Me._CurrentBookID
		End Get
		Set
			If (Me._CurrentBookID.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CurrentBookID = value
				Me.SendPropertyChanged("CurrentBookID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentBookNumber", DbType:="Int")>  _
	Public Property CurrentBookNumber() As System.Nullable(Of Integer)
		Get
			Return Me._CurrentBookNumber
		End Get
		Set
			If (Me._CurrentBookNumber.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._CurrentBookNumber = value
				Me.SendPropertyChanged("CurrentBookNumber")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MaxPagesPerBook", DbType:="Int")>  _
	Public Property MaxPagesPerBook() As System.Nullable(Of Integer)
		Get
			Return Me._MaxPagesPerBook
		End Get
		Set
			If (Me._MaxPagesPerBook.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._MaxPagesPerBook = value
				Me.SendPropertyChanged("MaxPagesPerBook")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NextAvailPage", DbType:="Int")>  _
	Public Property NextAvailPage() As System.Nullable(Of Integer)
		Get
			Return Me._NextAvailPage
		End Get
		Set
			If (Me._NextAvailPage.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._NextAvailPage = value
				Me.SendPropertyChanged("NextAvailPage")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrentBookName", DbType:="VarChar(50)")>  _
	Public Property CurrentBookName() As String
		Get
			Return Me._CurrentBookName
		End Get
		Set
			If (String.Equals(Me._CurrentBookName, value) = false) Then
				Me.SendPropertyChanging
				Me._CurrentBookName = value
				Me.SendPropertyChanged("CurrentBookName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IncrementBy", DbType:="Int")>  _
	Public Property IncrementBy() As System.Nullable(Of Integer)
		Get
			Return Me._IncrementBy
		End Get
		Set
			If (Me._IncrementBy.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._IncrementBy = value
				Me.SendPropertyChanged("IncrementBy")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoBookEnabled", DbType:="Bit")>  _
	Public Property AutoBookEnabled() As System.Nullable(Of Boolean)
		Get
			Return Me._AutoBookEnabled
		End Get
		Set
			If (Me._AutoBookEnabled.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AutoBookEnabled = value
				Me.SendPropertyChanged("AutoBookEnabled")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="BookType_Instrument", Storage:="_Instruments", ThisKey:="BookTypeID", OtherKey:="BookTypeID")>  _
	Public Property Instruments() As EntitySet(Of Instrument)
		Get
			Return Me._Instruments
		End Get
		Set
			Me._Instruments.Assign(value)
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
	
	Private Sub attach_Instruments(ByVal entity As Instrument)
		Me.SendPropertyChanging
		entity.BookType = Me
	End Sub
	
	Private Sub detach_Instruments(ByVal entity As Instrument)
		Me.SendPropertyChanging
		entity.BookType = Nothing
	End Sub
	
End Class

End Namespace
