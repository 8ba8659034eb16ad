' Maps the dbo.Receipts and dbo.ReceiptItems tables to LINQ to SQL entity classes, so a
' DataContext can query, track and save receipts and their line items. Each mapped setter compares
' the new value with the stored one. Only when they differ does it raise PropertyChanging before
' the write and PropertyChanged after it, which is how a change tracker learns an entity is dirty.
' A Receipt owns an EntitySet of ReceiptItem rows, and each ReceiptItem keeps an EntityRef back to
' its Receipt. The set's attach and detach callbacks and the ReceiptItem.Receipt setter call into
' each other, so both ends of the link and the ReceiptID key stay in step.
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Namespace BrateNo
''' <summary>
''' Receipt header row; its ReceiptItems set is the parent side of the Receipt_ReceiptItem
''' association declared again on ReceiptItem.Receipt.
''' </summary>
<Table(Name:="dbo.Receipts")>
Public Class Receipt
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance is reused for every PropertyChanging raise, so no per-call allocation is
    ''' needed. Its empty property name tells listeners the entity is about to change without saying
    ''' which member, which is enough to capture original values before the write.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Identity key. A new Receipt holds 0 here until it is inserted and AutoSync reads the
    ''' database value back.
    ''' </summary>
    Private _ReceiptID As Integer
    ''' <summary>
    ''' Nullable fields map to nullable Int, DateTime and Bit columns, and a value of Nothing stands
    ''' for SQL NULL.
    ''' </summary>
    Private _CashDrawerID As Nullable(Of Integer)
    Private _UserID As Nullable(Of Integer)
    ''' <summary>
    ''' The setters never check the VarChar lengths declared on the columns, so an overlong string
    ''' is only met when the row reaches the database.
    ''' </summary>
    Private _ReceiptNumber As String
    Private _Type As String
    Private _ReceiptDateTime As Nullable(Of Date)
    Private _CustomerID As Nullable(Of Integer)
    Private _CustomerName As String
    Private _CustomerAdd1 As String
    Private _CustomerAdd2 As String
    Private _CustomerCity As String
    Private _CustomerState As String
    Private _CustomerZip As String
    Private _Memo As String
    Private _ReturnName As String
    Private _ReturnAdd1 As String
    Private _ReturnAdd2 As String
    Private _ReturnCity As String
    Private _ReturnState As String
    Private _ReturnZip As String
    Private _Void As Nullable(Of Boolean)
    Private _Printed As Nullable(Of Boolean)
    Private _Changed As Nullable(Of Boolean)
    Private _CreateDateTime As Nullable(Of Date)
    Private _eRecorded As Nullable(Of Boolean)
    ''' <summary>
    ''' Child line items; the collection is created once in the constructor and never replaced, only
    ''' refilled.
    ''' </summary>
    Private _ReceiptItems As EntitySet(Of ReceiptItem)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
        ' The two callbacks run whenever an item enters or leaves the set. Without them, adding an
        ' item here would not set that item's Receipt reference or its ReceiptID.
        Me._ReceiptItems = New EntitySet(Of ReceiptItem)(AddressOf Me.attach_ReceiptItems, AddressOf Me.detach_ReceiptItems)
    End Sub

    <Column(Storage:="_ReceiptID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property ReceiptID() As Integer
        Get
            Return Me._ReceiptID
        End Get
        Set(ByVal value As Integer)
            ' Assigning the value already held raises no events, so it does not mark the entity as
            ' changed.
            If ((Me._ReceiptID = value) = False) Then
                Me.SendPropertyChanging()
                Me._ReceiptID = value
                Me.SendPropertyChanged("ReceiptID")
            End If
        End Set
    End Property

    <Column(Storage:="_CashDrawerID", DbType:="Int")>
    Public Property CashDrawerID() As Nullable(Of Integer)
        Get
            Return Me._CashDrawerID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Nullable Equals treats two Nothing values as equal and Nothing as different from 0.
            ' Clearing an already-null value therefore raises nothing, while changing Nothing to 0
            ' counts as an edit.
            If (Me._CashDrawerID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CashDrawerID = value
                Me.SendPropertyChanged("CashDrawerID")
            End If
        End Set
    End Property

    <Column(Storage:="_UserID", DbType:="Int")>
    Public Property UserID() As Nullable(Of Integer)
        Get
            Return Me._UserID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._UserID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property

    <Column(Storage:="_ReceiptNumber", DbType:="VarChar(20)")>
    Public Property ReceiptNumber() As String
        Get
            Return Me._ReceiptNumber
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side and compares ordinally with
            ' case. "abc" to "ABC" counts as a change, and so does Nothing to an empty string.
            If (String.Equals(Me._ReceiptNumber, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReceiptNumber = value
                Me.SendPropertyChanged("ReceiptNumber")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The brackets let the property use the reserved word Type as its name; the change
    ''' notification still reports it as "Type".
    ''' </summary>
    <Column(Storage:="_Type", DbType:="VarChar(20)")>
    Public Property [Type]() As String
        Get
            Return Me._Type
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Type, value) = False) Then
                Me.SendPropertyChanging()
                Me._Type = value
                Me.SendPropertyChanged("Type")
            End If
        End Set
    End Property

    <Column(Storage:="_ReceiptDateTime", DbType:="DateTime")>
    Public Property ReceiptDateTime() As Nullable(Of Date)
        Get
            Return Me._ReceiptDateTime
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Dates compare to the tick, so a value that differs only in milliseconds still raises
            ' both events.
            If (Me._ReceiptDateTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ReceiptDateTime = value
                Me.SendPropertyChanged("ReceiptDateTime")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerID", DbType:="Int")>
    Public Property CustomerID() As Nullable(Of Integer)
        Get
            Return Me._CustomerID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._CustomerID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerName", DbType:="VarChar(50)")>
    Public Property CustomerName() As String
        Get
            Return Me._CustomerName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerName, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerName = value
                Me.SendPropertyChanged("CustomerName")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerAdd1", DbType:="VarChar(50)")>
    Public Property CustomerAdd1() As String
        Get
            Return Me._CustomerAdd1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerAdd1, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerAdd1 = value
                Me.SendPropertyChanged("CustomerAdd1")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerAdd2", DbType:="VarChar(50)")>
    Public Property CustomerAdd2() As String
        Get
            Return Me._CustomerAdd2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerAdd2, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerAdd2 = value
                Me.SendPropertyChanged("CustomerAdd2")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerCity", DbType:="VarChar(50)")>
    Public Property CustomerCity() As String
        Get
            Return Me._CustomerCity
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerCity, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerCity = value
                Me.SendPropertyChanged("CustomerCity")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerState", DbType:="VarChar(2)")>
    Public Property CustomerState() As String
        Get
            Return Me._CustomerState
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerState, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerState = value
                Me.SendPropertyChanged("CustomerState")
            End If
        End Set
    End Property

    <Column(Storage:="_CustomerZip", DbType:="VarChar(10)")>
    Public Property CustomerZip() As String
        Get
            Return Me._CustomerZip
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CustomerZip, value) = False) Then
                Me.SendPropertyChanging()
                Me._CustomerZip = value
                Me.SendPropertyChanged("CustomerZip")
            End If
        End Set
    End Property

    ''' <summary>
    ''' VarChar(MAX) carries no fixed length limit on the column, unlike the other string fields.
    ''' </summary>
    <Column(Storage:="_Memo", DbType:="VarChar(MAX)")>
    Public Property Memo() As String
        Get
            Return Me._Memo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Memo, value) = False) Then
                Me.SendPropertyChanging()
                Me._Memo = value
                Me.SendPropertyChanged("Memo")
            End If
        End Set
    End Property

    <Column(Storage:="_ReturnName", DbType:="VarChar(50)")>
    Public Property ReturnName() As String
        Get
            Return Me._ReturnName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReturnName, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReturnName = value
                Me.SendPropertyChanged("ReturnName")
            End If
        End Set
    End Property

    <Column(Storage:="_ReturnAdd1", DbType:="VarChar(50)")>
    Public Property ReturnAdd1() As String
        Get
            Return Me._ReturnAdd1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReturnAdd1, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReturnAdd1 = value
                Me.SendPropertyChanged("ReturnAdd1")
            End If
        End Set
    End Property

    <Column(Storage:="_ReturnAdd2", DbType:="VarChar(50)")>
    Public Property ReturnAdd2() As String
        Get
            Return Me._ReturnAdd2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReturnAdd2, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReturnAdd2 = value
                Me.SendPropertyChanged("ReturnAdd2")
            End If
        End Set
    End Property

    <Column(Storage:="_ReturnCity", DbType:="VarChar(50)")>
    Public Property ReturnCity() As String
        Get
            Return Me._ReturnCity
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReturnCity, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReturnCity = value
                Me.SendPropertyChanged("ReturnCity")
            End If
        End Set
    End Property

    <Column(Storage:="_ReturnState", DbType:="VarChar(2)")>
    Public Property ReturnState() As String
        Get
            Return Me._ReturnState
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReturnState, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReturnState = value
                Me.SendPropertyChanged("ReturnState")
            End If
        End Set
    End Property

    <Column(Storage:="_ReturnZip", DbType:="VarChar(10)")>
    Public Property ReturnZip() As String
        Get
            Return Me._ReturnZip
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ReturnZip, value) = False) Then
                Me.SendPropertyChanging()
                Me._ReturnZip = value
                Me.SendPropertyChanged("ReturnZip")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A Bit column mapped to Nullable(Of Boolean) has three states. Nothing, False and True are
    ''' all distinct to the setter's comparison, so moving from Nothing to False is a change.
    ''' </summary>
    <Column(Storage:="_Void", DbType:="Bit")>
    Public Property Void() As Nullable(Of Boolean)
        Get
            Return Me._Void
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Void.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Void = value
                Me.SendPropertyChanged("Void")
            End If
        End Set
    End Property

    <Column(Storage:="_Printed", DbType:="Bit")>
    Public Property Printed() As Nullable(Of Boolean)
        Get
            Return Me._Printed
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Printed.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Printed = value
                Me.SendPropertyChanged("Printed")
            End If
        End Set
    End Property

    <Column(Storage:="_Changed", DbType:="Bit")>
    Public Property Changed() As Nullable(Of Boolean)
        Get
            Return Me._Changed
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Changed.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Changed = value
                Me.SendPropertyChanged("Changed")
            End If
        End Set
    End Property

    <Column(Storage:="_CreateDateTime", DbType:="DateTime")>
    Public Property CreateDateTime() As Nullable(Of Date)
        Get
            Return Me._CreateDateTime
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._CreateDateTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._CreateDateTime = value
                Me.SendPropertyChanged("CreateDateTime")
            End If
        End Set
    End Property

    <Column(Storage:="_eRecorded", DbType:="Bit")>
    Public Property eRecorded() As Nullable(Of Boolean)
        Get
            Return Me._eRecorded
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._eRecorded.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._eRecorded = value
                Me.SendPropertyChanged("eRecorded")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Parent side of the one-to-many link: both ends match on ReceiptID, and without IsForeignKey
    ''' this class does not hold the key.
    ''' </summary>
    <Association(Name:="Receipt_ReceiptItem", Storage:="_ReceiptItems", ThisKey:="ReceiptID", OtherKey:="ReceiptID")>
    Public Property ReceiptItems() As EntitySet(Of ReceiptItem)
        Get
            Return Me._ReceiptItems
        End Get
        Set(ByVal value As EntitySet(Of ReceiptItem))
            ' Assign refills the existing set instead of swapping in the given instance. The
            ' attach and detach callbacks therefore stay wired and fire for each item that enters
            ' or leaves.
            Me._ReceiptItems.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Runs before a field is written. PropertyChangingEvent is the event's backing delegate and is
    ''' Nothing while no handler is subscribed, in which case nothing is raised.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the changing event, each raise gets fresh arguments carrying the member name, so
    ''' listeners can tell which property moved.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' EntitySet callback for an added item. Assigning entity.Receipt re-enters the
    ''' ReceiptItem.Receipt setter, which copies this receipt's ReceiptID into the item. Its own Add
    ''' call back into this set is skipped because the reference already matches.
    ''' </summary>
    Private Sub attach_ReceiptItems(ByVal entity As ReceiptItem)
        Me.SendPropertyChanging()
        entity.Receipt = Me
    End Sub

    ''' <summary>
    ''' EntitySet callback for a removed item. Setting its Receipt to Nothing also resets the item's
    ''' ReceiptID to Nothing.
    ''' </summary>
    Private Sub detach_ReceiptItems(ByVal entity As ReceiptItem)
        Me.SendPropertyChanging()
        entity.Receipt = Nothing
    End Sub
End Class

''' <summary>
''' Line-item row. It is both a child of Receipt, through ReceiptID, and a parent of ReceiptInput
''' rows, through ReceiptItemID.
''' </summary>
<Table(Name:="dbo.ReceiptItems")>
Public Class ReceiptItem
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Same reusable empty-name argument as in Receipt, for the same reason.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Identity key filled from the database on insert; ReceiptInput rows link to it.
    ''' </summary>
    Private _ReceiptItemID As Integer
    ''' <summary>
    ''' Raw foreign key to the parent receipt. It is kept in sync with _Receipt by the Receipt
    ''' setter below.
    ''' </summary>
    Private _ReceiptID As Nullable(Of Integer)
    Private _DocID As Nullable(Of Integer)
    Private _InstrumentID As Nullable(Of Integer)
    Private _Description As String
    Private _ChargeTotal As Nullable(Of Decimal)
    Private _SortOrder As Nullable(Of Integer)
    Private _DepartmentID As Nullable(Of Integer)
    ''' <summary>
    ''' Child inputs; like Receipt.ReceiptItems, this set is built once and only refilled.
    ''' </summary>
    Private _ReceiptInputs As EntitySet(Of ReceiptInput)
    ''' <summary>
    ''' Object-side link to the parent. It is a structure, so its empty default state means nothing
    ''' is loaded or assigned yet.
    ''' </summary>
    Private _Receipt As EntityRef(Of Receipt)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
        Me._ReceiptInputs = New EntitySet(Of ReceiptInput)(AddressOf Me.attach_ReceiptInputs, AddressOf Me.detach_ReceiptInputs)
        ' Resets the reference to its default, with no entity and HasLoadedOrAssignedValue False,
        ' so ReceiptID may still be set directly until the Receipt property is touched.
        Me._Receipt = CType(Nothing, EntityRef(Of Receipt))
    End Sub

    <Column(Storage:="_ReceiptItemID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property ReceiptItemID() As Integer
        Get
            Return Me._ReceiptItemID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ReceiptItemID = value) = False) Then
                Me.SendPropertyChanging()
                Me._ReceiptItemID = value
                Me.SendPropertyChanged("ReceiptItemID")
            End If
        End Set
    End Property

    <Column(Storage:="_ReceiptID", DbType:="Int")>
    Public Property ReceiptID() As Nullable(Of Integer)
        Get
            Return Me._ReceiptID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._ReceiptID.Equals(value) = False) Then
                ' Once the parent object has been loaded or assigned, a direct key change is
                ' refused, because the number would then disagree with the object. For example,
                ' after reading item.Receipt, setting item.ReceiptID = 5 throws; change the parent
                ' through the Receipt property instead.
                If Me._Receipt.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._ReceiptID = value
                Me.SendPropertyChanged("ReceiptID")
            End If
        End Set
    End Property

    <Column(Storage:="_DocID", DbType:="Int")>
    Public Property DocID() As Nullable(Of Integer)
        Get
            Return Me._DocID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._DocID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If
        End Set
    End Property

    <Column(Storage:="_InstrumentID", DbType:="Int")>
    Public Property InstrumentID() As Nullable(Of Integer)
        Get
            Return Me._InstrumentID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._InstrumentID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._InstrumentID = value
                Me.SendPropertyChanged("InstrumentID")
            End If
        End Set
    End Property

    <Column(Storage:="_Description", DbType:="VarChar(50)")>
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Description, value) = False) Then
                Me.SendPropertyChanging()
                Me._Description = value
                Me.SendPropertyChanged("Description")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Money column held as Decimal, which avoids the rounding a floating-point type would add to
    ''' currency amounts.
    ''' </summary>
    <Column(Storage:="_ChargeTotal", DbType:="Money")>
    Public Property ChargeTotal() As Nullable(Of Decimal)
        Get
            Return Me._ChargeTotal
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (Me._ChargeTotal.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ChargeTotal = value
                Me.SendPropertyChanged("ChargeTotal")
            End If
        End Set
    End Property

    <Column(Storage:="_SortOrder", DbType:="Int")>
    Public Property SortOrder() As Nullable(Of Integer)
        Get
            Return Me._SortOrder
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._SortOrder.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._SortOrder = value
                Me.SendPropertyChanged("SortOrder")
            End If
        End Set
    End Property

    <Column(Storage:="_DepartmentID", DbType:="Int")>
    Public Property DepartmentID() As Nullable(Of Integer)
        Get
            Return Me._DepartmentID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._DepartmentID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Parent side toward ReceiptInput: matched on ReceiptItemID, and the callbacks below keep each
    ''' input's back-reference current.
    ''' </summary>
    <Association(Name:="ReceiptItem_ReceiptInput", Storage:="_ReceiptInputs", ThisKey:="ReceiptItemID", OtherKey:="ReceiptItemID")>
    Public Property ReceiptInputs() As EntitySet(Of ReceiptInput)
        Get
            Return Me._ReceiptInputs
        End Get
        Set(ByVal value As EntitySet(Of ReceiptInput))
            Me._ReceiptInputs.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' Child side of Receipt_ReceiptItem. IsForeignKey marks this class as the holder of ReceiptID.
    ''' </summary>
    <Association(Name:="Receipt_ReceiptItem", Storage:="_Receipt", ThisKey:="ReceiptID", OtherKey:="ReceiptID", IsForeignKey:=True)>
    Public Property Receipt() As Receipt
        Get
            Return Me._Receipt.Entity
        End Get
        Set(ByVal value As Receipt)
            Dim previousValue As Receipt = Me._Receipt.Entity
            ' Proceeds when the receipt object changes, or when the reference was never loaded.
            ' The second case lets even assigning Nothing to a fresh item mark the link as
            ' assigned and clear ReceiptID. Receipt does not override Equals, so this is a
            ' reference comparison.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Receipt.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                If ((previousValue Is Nothing) = False) Then
                    ' The reference is cleared before Remove on purpose. Remove triggers detach,
                    ' which assigns Nothing back to this property. By then the entity is already
                    ' Nothing and marked assigned, so the condition above is false and the round
                    ' trip stops instead of looping.
                    Me._Receipt.Entity = Nothing
                    previousValue.ReceiptItems.Remove(Me)
                End If
                ' Set before Add for the same reason: the attach callback assigns this item's
                ' Receipt to value, finds it already equal and does nothing more.
                Me._Receipt.Entity = value
                If ((value Is Nothing) = False) Then
                    value.ReceiptItems.Add(Me)
                    ' Copies the parent key. For a Receipt not yet inserted this copies 0, because
                    ' its identity is only known after the insert.
                    Me._ReceiptID = value.ReceiptID
                Else
                    ' With no parent, the key becomes Nothing and is stored as a NULL ReceiptID.
                    Me._ReceiptID = New Nullable(Of Integer)()
                End If
                Me.SendPropertyChanged("Receipt")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Receipt.SendPropertyChanging: it raises only when a handler is subscribed,
    ''' and always before the field write.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Carries the name of the member that changed, including "Receipt" for the link itself.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing) = False) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' EntitySet callback for an added input. It points the input's ReceiptItem at this item, which
    ''' marks this item as changing first.
    ''' </summary>
    Private Sub attach_ReceiptInputs(ByVal entity As ReceiptInput)
        Me.SendPropertyChanging()
        entity.ReceiptItem = Me
    End Sub

    ''' <summary>
    ''' EntitySet callback for a removed input. It clears that input's ReceiptItem back to Nothing.
    ''' </summary>
    Private Sub detach_ReceiptInputs(ByVal entity As ReceiptInput)
        Me.SendPropertyChanging()
        entity.ReceiptItem = Nothing
    End Sub
End Class
End Namespace
