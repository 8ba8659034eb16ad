' Maps customer rows of the dbo.Customers table onto objects for LINQ to SQL and reports every
' property change to listeners. Each column property is backed by a private field named in its
' Storage setting, so LINQ to SQL can read and write the field directly without going through the
' setter. Each public setter follows the same order: compare the new value with the field, and if
' they differ, raise PropertyChanging, assign the field, then raise PropertyChanged with the
' property's name. A change tracker subscribed to PropertyChanging can therefore capture the old
' values before the field is overwritten.
Option Strict On
Option Explicit On


Namespace BrateNo
''' <summary>
''' The Name here ties the class to the dbo.Customers table; the column mappings on each property
''' below must match that table's columns.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Customers")>  _
Public Class Customer
    Implements System.ComponentModel.INotifyPropertyChanging
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' A single Shared instance with an empty property name is reused for every PropertyChanging
    ''' notification on every Customer, which avoids a new allocation per set. Listeners therefore
    ''' cannot tell from these arguments which property is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Stays 0 on a new object until an insert fills it with the database-generated identity value.
    ''' </summary>
    Private _CustomerID As Integer
    
    Private _Name As String
    
    Private _Address1 As String
    
    Private _Address2 As String
    
    Private _City As String
    
    Private _State As String
    
    Private _Zip As String
    
    Private _Phone As String
    
    Private _Fax As String
    
    Private _EMail As String
    
    ''' <summary>
    ''' The Nullable fields map to columns that allow NULL, and having no value stands for SQL NULL.
    ''' Every field starts empty, because the constructor sets nothing.
    ''' </summary>
    Private _Credit As System.Nullable(Of Boolean)
    
    Private _Debit As System.Nullable(Of Boolean)
    
    Private _Limit As System.Nullable(Of Integer)
    
    Private _Active As System.Nullable(Of Boolean)
    
    Private _AccountType As System.Nullable(Of Integer)
    
    Private _PrintReturnLabels As System.Nullable(Of Boolean)
    
    Private _ExternalID As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' IsDbGenerated means the database supplies this key on insert, and AutoSync.OnInsert makes
    ''' LINQ to SQL copy the generated value back into _CustomerID after the insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CustomerID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property CustomerID() As Integer
        Get
            Return Me._CustomerID
        End Get
        Set
            ' When the value is unchanged, no event fires, so assigning the same ID twice does not
            ' mark the entity as modified.
            If ((Me._CustomerID = value)  _
                        = false) Then
                ' This notification must come before the field changes, so a listener still reads
                ' the old value; moving it after the assignment would hide the original value.
                Me.SendPropertyChanging
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name", DbType:="VarChar(50)")>  _
    Public Property Name() As String
        Get
            Return Me._Name
        End Get
        Set
            ' The Shared String.Equals compares ordinally, so the case matters, and it accepts
            ' Nothing on either side. For example, setting "" over Nothing counts as a change and
            ' raises both events, and so does changing "abc" to "ABC".
            If (String.Equals(Me._Name, value) = false) Then
                Me.SendPropertyChanging
                Me._Name = value
                Me.SendPropertyChanged("Name")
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
    
    ''' <summary>
    ''' The VarChar(2) length lives only in the mapping; the setter accepts a string of any length
    ''' without checking it.
    ''' </summary>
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
    
    ''' <summary>
    ''' The setter keeps the value exactly as given, with no format or length check; VarChar(10) is
    ''' only the declared column type.
    ''' </summary>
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Phone", DbType:="VarChar(50)")>  _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            If (String.Equals(Me._Phone, value) = false) Then
                Me.SendPropertyChanging
                Me._Phone = value
                Me.SendPropertyChanged("Phone")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="VarChar(50)")>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            If (String.Equals(Me._Fax, value) = false) Then
                Me.SendPropertyChanging
                Me._Fax = value
                Me.SendPropertyChanged("Fax")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EMail", DbType:="VarChar(50)")>  _
    Public Property EMail() As String
        Get
            Return Me._EMail
        End Get
        Set
            If (String.Equals(Me._EMail, value) = false) Then
                Me.SendPropertyChanging
                Me._EMail = value
                Me.SendPropertyChanged("EMail")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Credit", DbType:="Bit")>  _
    Public Property Credit() As System.Nullable(Of Boolean)
        Get
            Return Me._Credit
        End Get
        Set
            ' Nullable.Equals treats two empty values as equal but an empty value and False as
            ' different. For example, if _Credit has no value and False is assigned, Equals
            ' returns False, so the events fire and the field becomes False.
            If (Me._Credit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Credit = value
                Me.SendPropertyChanged("Credit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Debit", DbType:="Bit")>  _
    Public Property Debit() As System.Nullable(Of Boolean)
        Get
            Return Me._Debit
        End Get
        Set
            If (Me._Debit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Debit = value
                Me.SendPropertyChanged("Debit")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Limit", DbType:="Int")>  _
    Public Property Limit() As System.Nullable(Of Integer)
        Get
            Return Me._Limit
        End Get
        Set
            ' Compares by value, so setting Limit from 500 to 500 raises nothing, while setting it
            ' from 500 to Nothing raises both events.
            If (Me._Limit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Limit = value
                Me.SendPropertyChanged("Limit")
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountType", DbType:="Int")>  _
    Public Property AccountType() As System.Nullable(Of Integer)
        Get
            Return Me._AccountType
        End Get
        Set
            ' The setter stores any Integer or Nothing; no range of allowed account types is
            ' checked here.
            If (Me._AccountType.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountType = value
                Me.SendPropertyChanged("AccountType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PrintReturnLabels", DbType:="Bit")>  _
    Public Property PrintReturnLabels() As System.Nullable(Of Boolean)
        Get
            Return Me._PrintReturnLabels
        End Get
        Set
            If (Me._PrintReturnLabels.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrintReturnLabels = value
                Me.SendPropertyChanged("PrintReturnLabels")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExternalID", DbType:="VarChar(20)")>  _
    Public Property ExternalID() As String
        Get
            Return Me._ExternalID
        End Get
        Set
            ' ExternalID follows the same rules as the other string columns, using an ordinal
            ' comparison in which Nothing and "" differ.
            If (String.Equals(Me._ExternalID, value) = false) Then
                Me.SendPropertyChanging
                Me._ExternalID = value
                Me.SendPropertyChanged("ExternalID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raised before a mapped field changes, always with the shared empty-name arguments.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Raised after a mapped field changes, carrying the name of the property that changed.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' Checking the backing delegate skips the raise when nobody has subscribed; RaiseEvent
        ' would also do nothing in that case.
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Overridable, so a subclass can change how notifications are sent. Each call builds new
    ''' arguments from the name passed in, so that name must match the property's real name for
    ''' bindings that look it up.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
End Namespace
