' Maps the dbo.Legals, dbo.Parties and dbo.PartyAddresses tables to LINQ to SQL entity classes
' using Table, Column and Association attributes. Each mapped setter follows one order: compare
' with the stored value, raise PropertyChanging, write the field, then raise PropertyChanged with
' the property's name. That order lets a tracking DataContext copy the old state before it
' changes. Foreign-key ID setters refuse a new value once the matching EntityRef holds an entity.
' Association setters keep the entity, its key field and the other side's collection in step, and
' PartyAddress's EntitySet callbacks point each added or removed Party back at it.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

Namespace BrateNo
''' <summary>
''' One row of dbo.Legals: scalar columns plus three foreign-key references (City, Subdivision,
''' Document), each stored as an ID field paired with an EntityRef that the association setters keep
''' consistent.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Legals")>  _
Public Class Legal
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared by every instance because the changing event carries no property name; listeners only
    ''' learn that some property of this object is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _LegalID As Integer

    Private _DocID As System.Nullable(Of Integer)

    Private _CityID As System.Nullable(Of Integer)

    Private _SubdivisionID As System.Nullable(Of Integer)

    Private _Block As String

    Private _Lot As String

    Private _Twp As String

    Private _Rge As String

    Private _Sec As String

    ''' <summary>
    ''' Backs the property named nh, not a property called Legal; the column mapping finds it
    ''' through Storage:="_Legal".
    ''' </summary>
    Private _Legal As String

    Private _LegalCompare As System.Nullable(Of Integer)

    Private _Notes As String

    Private _Custom1 As String

    Private _Custom2 As String

    Private _Custom3 As String

    Private _Page As System.Nullable(Of Integer)

    Private _Sort As System.Nullable(Of Integer)

    Private _AbstractNumber As System.Nullable(Of Integer)

    Private _SurveyName As String

    ''' <summary>
    ''' Default EntityRef values start with no entity and HasLoadedOrAssignedValue False, which the
    ''' ID setters and association setters both test.
    ''' </summary>
    Private _City As EntityRef(Of City)

    Private _Subdivision As EntityRef(Of Subdivision)

    Private _Document As EntityRef(Of Document)

    ''' <summary>
    ''' Resets the three references to their default, unassigned state, so a fresh Legal has no
    ''' City, Subdivision or Document and its ID fields may still be set freely.
    ''' </summary>
    Public Sub New()
        MyBase.New
        Me._City = CType(Nothing,EntityRef(Of City))
        Me._Subdivision = CType(Nothing,EntityRef(Of Subdivision))
        Me._Document = CType(Nothing,EntityRef(Of Document))
    End Sub

	''' <summary>
	''' Identity primary key; with IsDbGenerated and AutoSync.OnInsert the database supplies the
	''' value on insert and it is read back into _LegalID, so callers normally leave it at 0.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LegalID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property LegalID() As Integer
		Get
			Return Me._LegalID
		End Get
		Set
			' Setting the same value again raises no events, so the object is not marked as
			' modified.
			If ((Me._LegalID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._LegalID = value
				Me.SendPropertyChanged("LegalID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocID", DbType:="Int")>  _
	Public Property DocID() As System.Nullable(Of Integer)
		Get
			Return Me._DocID
		End Get
		Set
			' Nullable.Equals treats two empty values as equal, so assigning Nothing over Nothing
			' is a no-op.
			If (Me._DocID.Equals(value) = false) Then
				' Once a Document entity is loaded or assigned, the key must change through the
				' Document property instead; otherwise _DocID and the referenced entity would
				' disagree, so this throws before any event fires.
				If (Me._Document.HasLoadedOrAssignedValue) Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._DocID = value
				Me.SendPropertyChanged("DocID")
			End If
		End Set
	End Property

	''' <summary>
	''' Same rule as DocID: while a City entity is loaded or assigned, CityID cannot be set
	''' directly.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CityID", DbType:="Int")>  _
	Public Property CityID() As System.Nullable(Of Integer)
		Get
			Return Me._CityID
		End Get
		Set
			If (Me._CityID.Equals(value) = false) Then
				If (Me._City.HasLoadedOrAssignedValue) Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._CityID = value
				Me.SendPropertyChanged("CityID")
			End If
		End Set
	End Property

	''' <summary>
	''' Same rule as DocID, guarded by the Subdivision reference.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubdivisionID", DbType:="Int")>  _
	Public Property SubdivisionID() As System.Nullable(Of Integer)
		Get
			Return Me._SubdivisionID
		End Get
		Set
			If (Me._SubdivisionID.Equals(value) = false) Then
				If (Me._Subdivision.HasLoadedOrAssignedValue) Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._SubdivisionID = value
				Me.SendPropertyChanged("SubdivisionID")
			End If
		End Set
	End Property

	''' <summary>
	''' String.Equals (shared) compares safely when either side is Nothing; the setter does not
	''' enforce the VarChar(3) length.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Block", DbType:="VarChar(3)")>  _
	Public Property Block() As String
		Get
			Return Me._Block
		End Get
		Set
			If (String.Equals(Me._Block, value) = false) Then
				Me.SendPropertyChanging
				Me._Block = value
				Me.SendPropertyChanged("Block")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lot", DbType:="VarChar(5)")>  _
	Public Property Lot() As String
		Get
			Return Me._Lot
		End Get
		Set
			If (String.Equals(Me._Lot, value) = false) Then
				Me.SendPropertyChanging
				Me._Lot = value
				Me.SendPropertyChanged("Lot")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Twp", DbType:="VarChar(5)")>  _
	Public Property Twp() As String
		Get
			Return Me._Twp
		End Get
		Set
			If (String.Equals(Me._Twp, value) = false) Then
				Me.SendPropertyChanging
				Me._Twp = value
				Me.SendPropertyChanged("Twp")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rge", DbType:="VarChar(4)")>  _
	Public Property Rge() As String
		Get
			Return Me._Rge
		End Get
		Set
			If (String.Equals(Me._Rge, value) = false) Then
				Me.SendPropertyChanging
				Me._Rge = value
				Me.SendPropertyChanged("Rge")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sec", DbType:="VarChar(2)")>  _
	Public Property Sec() As String
		Get
			Return Me._Sec
		End Get
		Set
			If (String.Equals(Me._Sec, value) = false) Then
				Me.SendPropertyChanging
				Me._Sec = value
				Me.SendPropertyChanged("Sec")
			End If
		End Set
	End Property

	''' <summary>
	''' Reads and writes the _Legal column, and the changed event reports the name "nh", which is
	''' the name bindings must use.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Legal", DbType:="VarChar(80)")>  _
	Public Property nh() As String
		Get
			Return Me._Legal
		End Get
		Set
			If (String.Equals(Me._Legal, value) = false) Then
				Me.SendPropertyChanging
				Me._Legal = value
				Me.SendPropertyChanged("nh")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LegalCompare", DbType:="Int")>  _
	Public Property LegalCompare() As System.Nullable(Of Integer)
		Get
			Return Me._LegalCompare
		End Get
		Set
			If (Me._LegalCompare.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._LegalCompare = value
				Me.SendPropertyChanged("LegalCompare")
			End If
		End Set
	End Property

	''' <summary>
	''' VarChar(MAX) column, so unlike the other text columns it has no fixed width.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Notes", DbType:="VarChar(MAX)")>  _
	Public Property Notes() As String
		Get
			Return Me._Notes
		End Get
		Set
			If (String.Equals(Me._Notes, value) = false) Then
				Me.SendPropertyChanging
				Me._Notes = value
				Me.SendPropertyChanged("Notes")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Custom1", DbType:="VarChar(20)")>  _
	Public Property Custom1() As String
		Get
			Return Me._Custom1
		End Get
		Set
			If (String.Equals(Me._Custom1, value) = false) Then
				Me.SendPropertyChanging
				Me._Custom1 = value
				Me.SendPropertyChanged("Custom1")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Custom2", DbType:="VarChar(20)")>  _
	Public Property Custom2() As String
		Get
			Return Me._Custom2
		End Get
		Set
			If (String.Equals(Me._Custom2, value) = false) Then
				Me.SendPropertyChanging
				Me._Custom2 = value
				Me.SendPropertyChanged("Custom2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Custom3", DbType:="VarChar(20)")>  _
	Public Property Custom3() As String
		Get
			Return Me._Custom3
		End Get
		Set
			If (String.Equals(Me._Custom3, value) = false) Then
				Me.SendPropertyChanging
				Me._Custom3 = value
				Me.SendPropertyChanged("Custom3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Page", DbType:="Int")>  _
	Public Property Page() As System.Nullable(Of Integer)
		Get
			Return Me._Page
		End Get
		Set
			If (Me._Page.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Page = value
				Me.SendPropertyChanged("Page")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sort", DbType:="Int")>  _
	Public Property Sort() As System.Nullable(Of Integer)
		Get
			Return Me._Sort
		End Get
		Set
			If (Me._Sort.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Sort = value
				Me.SendPropertyChanged("Sort")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AbstractNumber", DbType:="Int")>  _
	Public Property AbstractNumber() As System.Nullable(Of Integer)
		Get
			Return Me._AbstractNumber
		End Get
		Set
			If (Me._AbstractNumber.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AbstractNumber = value
				Me.SendPropertyChanged("AbstractNumber")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyName", DbType:="VarChar(256)")>  _
	Public Property SurveyName() As String
		Get
			Return Me._SurveyName
		End Get
		Set
			If (String.Equals(Me._SurveyName, value) = false) Then
				Me.SendPropertyChanging
				Me._SurveyName = value
				Me.SendPropertyChanged("SurveyName")
			End If
		End Set
	End Property

	''' <summary>
	''' Foreign-key side of City_Legal: CityID on this row matches CityID on the City, and assigning
	''' a City rewrites _CityID to follow it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="City_Legal", Storage:="_City", ThisKey:="CityID", OtherKey:="CityID", IsForeignKey:=true)>  _
	Public Property City() As City
		Get
			Return Me._City.Entity
		End Get
		Set
			Dim previousValue As City = Me._City.Entity
			' Proceeds when the entity really differs, or when nothing was ever loaded or
			' assigned; the second case makes the first assignment of Nothing still count and mark
			' the reference as assigned.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._City.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				' The old City is detached before its Legals collection is told, so a reverse
				' callback that clears this reference finds it already empty and returns without
				' recursing.
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._City.Entity = Nothing
					previousValue.Legals.Remove(Me)
				End If
				' The new entity is stored before Add, so a reverse callback that sets City to
				' this same value sees no change and does nothing.
				Me._City.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Legals.Add(Me)
					' Writes the field directly rather than through CityID, because that setter
					' would throw now that _City has an assigned value.
					Me._CityID = value.CityID
				Else
					' Clearing the City also clears the key, leaving CityID empty so the row saves
					' with a null foreign key.
					Me._CityID = CType(Nothing,Nullable(Of Integer))
				End If
				Me.SendPropertyChanged("City")
			End If
		End Set
	End Property

	''' <summary>
	''' Same pattern as City, for Subdivision_Legal, keeping _SubdivisionID and the Subdivision's
	''' Legals collection in step.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Subdivision_Legal", Storage:="_Subdivision", ThisKey:="SubdivisionID", OtherKey:="SubdivisionID", IsForeignKey:=true)>  _
	Public Property Subdivision() As Subdivision
		Get
			Return Me._Subdivision.Entity
		End Get
		Set
			Dim previousValue As Subdivision = Me._Subdivision.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Subdivision.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Subdivision.Entity = Nothing
					previousValue.Legals.Remove(Me)
				End If
				Me._Subdivision.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Legals.Add(Me)
					Me._SubdivisionID = value.SubdivisionID
				Else
					Me._SubdivisionID = CType(Nothing,Nullable(Of Integer))
				End If
				Me.SendPropertyChanged("Subdivision")
			End If
		End Set
	End Property

	''' <summary>
	''' Same pattern as City, for Document_Legal, keeping _DocID and the Document's Legals
	''' collection in step.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Document_Legal", Storage:="_Document", ThisKey:="DocID", OtherKey:="DocID", IsForeignKey:=true)>  _
	Public Property Document() As Document
		Get
			Return Me._Document.Entity
		End Get
		Set
			Dim previousValue As Document = Me._Document.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Document.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Document.Entity = Nothing
					previousValue.Legals.Remove(Me)
				End If
				Me._Document.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Legals.Add(Me)
					Me._DocID = value.DocID
				Else
					Me._DocID = CType(Nothing,Nullable(Of Integer))
				End If
				Me.SendPropertyChanged("Document")
			End If
		End Set
	End Property

	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Called before a field is written; does nothing when no handler is attached.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing) _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
		
	End Sub
	
	''' <summary>
	''' Raised after the field is written, with the name the caller passes; with no handler attached
	''' it does nothing.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		Dim handler = PropertyChangedEvent
		If (Not (handler) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
		
	End Sub
End Class

''' <summary>
''' One row of dbo.Parties: a name, type and sort order tied to a Document by DocID and to a
''' PartyAddress by PartyID.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Parties")>  _
Public Class Party
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _PartyID As Integer
	
	Private _DocID As System.Nullable(Of Integer)
	
	Private _PartyName As String
	
	Private _PartyType As System.Nullable(Of Integer)
	
	Private _SortOrder As System.Nullable(Of Integer)
	
	Private _PartyAddress As EntityRef(Of PartyAddress)
	
	Private _Document As EntityRef(Of Document)
	
	Public Sub New()
		MyBase.New
		Me._PartyAddress = CType(Nothing,EntityRef(Of PartyAddress))
		Me._Document = CType(Nothing,EntityRef(Of Document))
	End Sub
	
	''' <summary>
	''' The identity key is also the foreign key to PartyAddress (both sides use PartyID), so
	''' besides the database-generated value, assigning a PartyAddress also rewrites it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PartyID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property PartyID() As Integer
		Get
			Return Me._PartyID
		End Get
		Set
			If ((Me._PartyID = value)  _
						= false) Then
				' Because PartyID doubles as the foreign key, it cannot be set directly once a
				' PartyAddress entity is loaded or assigned.
				If (Me._PartyAddress.HasLoadedOrAssignedValue) Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._PartyID = value
				Me.SendPropertyChanged("PartyID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same rule as in Legal: while a Document entity is loaded or assigned, DocID cannot be set
	''' directly.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DocID", DbType:="Int")>  _
	Public Property DocID() As System.Nullable(Of Integer)
		Get
			Return Me._DocID
		End Get
		Set
			If (Me._DocID.Equals(value) = false) Then
				If (Me._Document.HasLoadedOrAssignedValue) Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._DocID = value
				Me.SendPropertyChanged("DocID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PartyName", DbType:="VarChar(70)")>  _
	Public Property PartyName() As String
		Get
			Return Me._PartyName
		End Get
		Set
			If (String.Equals(Me._PartyName, value) = false) Then
				Me.SendPropertyChanging
				Me._PartyName = value
				Me.SendPropertyChanged("PartyName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PartyType", DbType:="Int")>  _
	Public Property PartyType() As System.Nullable(Of Integer)
		Get
			Return Me._PartyType
		End Get
		Set
			If (Me._PartyType.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._PartyType = value
				Me.SendPropertyChanged("PartyType")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SortOrder", DbType:="Int")>  _
	Public Property SortOrder() As System.Nullable(Of Integer)
		Get
			Return Me._SortOrder
		End Get
		Set
			If (Me._SortOrder.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._SortOrder = value
				Me.SendPropertyChanged("SortOrder")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Foreign-key side of PartyAddress_Party; the PartyAddress's own PartyID becomes this Party's
	''' PartyID.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PartyAddress_Party", Storage:="_PartyAddress", ThisKey:="PartyID", OtherKey:="PartyID", IsForeignKey:=true)>  _
	Public Property PartyAddress() As PartyAddress
		Get
			Return Me._PartyAddress.Entity
		End Get
		Set
			Dim previousValue As PartyAddress = Me._PartyAddress.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._PartyAddress.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				' Traced with a prior address A: the reference is cleared, then
				' A.Parties.Remove(Me) runs detach_Parties, which sets PartyAddress = Nothing;
				' here previous and new are both Nothing and the reference counts as assigned, so
				' that inner call does nothing.
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._PartyAddress.Entity = Nothing
					previousValue.Parties.Remove(Me)
				End If
				' Stored before Add: attach_Parties then sets PartyAddress to this same value,
				' which the equality test turns into a no-op.
				Me._PartyAddress.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Parties.Add(Me)
					Me._PartyID = value.PartyID
				Else
					' Assigning Nothing to an Integer field stores 0, since PartyID is not
					' nullable.
					Me._PartyID =  Nothing
				End If
				Me.SendPropertyChanged("PartyAddress")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same pattern as Legal.Document, but the Document's Parties collection is updated.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Document_Party", Storage:="_Document", ThisKey:="DocID", OtherKey:="DocID", IsForeignKey:=true)>  _
	Public Property Document() As Document
		Get
			Return Me._Document.Entity
		End Get
		Set
			Dim previousValue As Document = Me._Document.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Document.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Document.Entity = Nothing
					previousValue.Parties.Remove(Me)
				End If
				Me._Document.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Parties.Add(Me)
					Me._DocID = value.DocID
				Else
					Me._DocID = CType(Nothing,Nullable(Of Integer))
				End If
				Me.SendPropertyChanged("Document")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Implements INotifyPropertyChanging; raised by SendPropertyChanging with the shared nameless
	''' arguments.
	''' </summary>
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing) _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		Dim handler = PropertyChangedEvent
		If (Not (handler) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
End Class

''' <summary>
''' One row of dbo.PartyAddresses, keyed by PartyID and the one side of PartyAddress_Party, holding
''' the Party entities that point at it.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.PartyAddresses")>  _
Public Class PartyAddress
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _PartyID As Integer
	
	Private _Address1 As String
	
	Private _Address2 As String
	
	Private _City As String
	
	Private _State As String
	
	Private _Zip As String
	
	''' <summary>
	''' Owns the reverse collection; every change to it goes through attach_Parties or
	''' detach_Parties.
	''' </summary>
	Private _Parties As EntitySet(Of Party)
	
	Public Sub New()
		MyBase.New
		' Wires the callbacks, so Add and Remove on Parties also update each Party's PartyAddress
		' reference.
		Me._Parties = New EntitySet(Of Party)(AddressOf Me.attach_Parties, AddressOf Me.detach_Parties)
	End Sub
	
	''' <summary>
	''' A plain primary key, not generated by the database, so the caller must assign it before
	''' insert.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PartyID", DbType:="Int NOT NULL", IsPrimaryKey:=true)>  _
	Public Property PartyID() As Integer
		Get
			Return Me._PartyID
		End Get
		Set
			If ((Me._PartyID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._PartyID = value
				Me.SendPropertyChanged("PartyID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="VarChar(50)")>  _
	Public Property Address1() As String
		Get
			Return Me._Address1
		End Get
		Set
			If (String.Equals(Me._Address1, value) = false) Then
				Me.SendPropertyChanging
				Me._Address1 = value
				Me.SendPropertyChanged("Address1")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address2", DbType:="VarChar(50)")>  _
	Public Property Address2() As String
		Get
			Return Me._Address2
		End Get
		Set
			If (String.Equals(Me._Address2, value) = false) Then
				Me.SendPropertyChanging
				Me._Address2 = value
				Me.SendPropertyChanged("Address2")
			End If
		End Set
	End Property
	
	''' <summary>
	''' A text column of this address; it has no link to the City entity that Legal references.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_City", DbType:="VarChar(50)")>  _
	Public Property City() As String
		Get
			Return Me._City
		End Get
		Set
			If (String.Equals(Me._City, value) = false) Then
				Me.SendPropertyChanging
				Me._City = value
				Me.SendPropertyChanged("City")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="VarChar(2)")>  _
	Public Property State() As String
		Get
			Return Me._State
		End Get
		Set
			If (String.Equals(Me._State, value) = false) Then
				Me.SendPropertyChanging
				Me._State = value
				Me.SendPropertyChanged("State")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zip", DbType:="VarChar(10)")>  _
	Public Property Zip() As String
		Get
			Return Me._Zip
		End Get
		Set
			If (String.Equals(Me._Zip, value) = false) Then
				Me.SendPropertyChanging
				Me._Zip = value
				Me.SendPropertyChanged("Zip")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Primary-key side of the association: Parties holds those Party rows whose PartyID equals
	''' this PartyID.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="PartyAddress_Party", Storage:="_Parties", ThisKey:="PartyID", OtherKey:="PartyID")>  _
	Public Property Parties() As EntitySet(Of Party)
		Get
			Return Me._Parties
		End Get
		Set
			' Assign replaces the collection's contents with the given items; each removal and
			' addition runs the detach and attach callbacks.
			Me._Parties.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Not (Me.PropertyChangingEvent) Is Nothing) _
					= true) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		Dim handler = PropertyChangedEvent
		If (Not (handler) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Marks this address as changing, then points the Party here; the Party setter sees the new
	''' value and copies this PartyID into it.
	''' </summary>
	Private Sub attach_Parties(ByVal entity As Party)
		Me.SendPropertyChanging
		entity.PartyAddress = Me
	End Sub
	
	''' <summary>
	''' Marks this address as changing, then clears the Party's reference, which resets that Party's
	''' PartyID to 0.
	''' </summary>
	Private Sub detach_Parties(ByVal entity As Party)
		Me.SendPropertyChanging
		entity.PartyAddress = Nothing
	End Sub
	
End Class
End Namespace
