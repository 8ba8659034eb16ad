Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


Namespace BrateNo
<Table(Name:="dbo.FeeItems")> _
Public Class FeeItem
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _FeeItemID As Integer
    
    Private _FeeStructureID As System.Nullable(Of Integer)
    
    Private _AccountID As System.Nullable(Of Integer)
    
    Private _Name As String
    
    Private _Formula As String
    
    Private _Active As Boolean
    
    Private _LabelCode As String
    
    Private _FeeStructure As EntityRef(Of FeeStructure)
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
        Me._FeeStructure = CType(Nothing,EntityRef(Of FeeStructure))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_FeeItemID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property FeeItemID() As Integer
        Get
            Return Me._FeeItemID
        End Get
        Set
            If ((Me._FeeItemID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FeeItemID = value
                Me.SendPropertyChanged("FeeItemID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_FeeStructureID", DbType:="Int")>  _
    Public Property FeeStructureID() As System.Nullable(Of Integer)
        Get
            Return Me._FeeStructureID
        End Get
        Set
            If (Me._FeeStructureID.Equals(value) = false) Then
                If Me._FeeStructure.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._FeeStructureID = value
                Me.SendPropertyChanged("FeeStructureID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_AccountID", DbType:="Int")>  _
    Public Property AccountID() As System.Nullable(Of Integer)
        Get
            Return Me._AccountID
        End Get
        Set
            If (Me._AccountID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountID = value
                Me.SendPropertyChanged("AccountID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_Name", DbType:="VarChar(50)")>  _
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_Formula", DbType:="VarChar(200)")>  _
    Public Property Formula() As String
        Get
            Return Me._Formula
        End Get
        Set
            If (String.Equals(Me._Formula, value) = false) Then
                Me.SendPropertyChanging
                Me._Formula = value
                Me.SendPropertyChanged("Formula")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_Active", DbType:="Bit NOT NULL")>  _
    Public Property Active() As Boolean
        Get
            Return Me._Active
        End Get
        Set
            If ((Me._Active = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Active = value
                Me.SendPropertyChanged("Active")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_LabelCode", DbType:="VarChar(10)")>  _
    Public Property LabelCode() As String
        Get
            Return Me._LabelCode
        End Get
        Set
            If (String.Equals(Me._LabelCode, value) = false) Then
                Me.SendPropertyChanging
                Me._LabelCode = value
                Me.SendPropertyChanged("LabelCode")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Association(Name:="FeeStructure_FeeItem", Storage:="_FeeStructure", ThisKey:="FeeStructureID", OtherKey:="FeeStructureID", IsForeignKey:=true)>  _
    Public Property FeeStructure() As FeeStructure
        Get
            Return Me._FeeStructure.Entity
        End Get
        Set
            Dim previousValue As FeeStructure = Me._FeeStructure.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._FeeStructure.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._FeeStructure.Entity = Nothing
                    previousValue.FeeItems.Remove(Me)
                End If
                Me._FeeStructure.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.FeeItems.Add(Me)
                    Me._FeeStructureID = value.FeeStructureID
                Else
                    Me._FeeStructureID = Nothing
                End If
                Me.SendPropertyChanged("FeeStructure")
            End If
        End Set
    End Property
    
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

<Table(Name:="dbo.ReceiptInputs")> _
Public Class ReceiptInput
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _ReceiptInputID As Integer
    
    Private _ReceiptItemID As System.Nullable(Of Integer)
    
    Private _FeeInputID As System.Nullable(Of Integer)
    
    Private _Value As String
    
    Private _ReceiptItem As EntityRef(Of ReceiptItem)
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
        Me._ReceiptItem = CType(Nothing,EntityRef(Of ReceiptItem))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_ReceiptInputID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property ReceiptInputID() As Integer
        Get
            Return Me._ReceiptInputID
        End Get
        Set
            If ((Me._ReceiptInputID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ReceiptInputID = value
                Me.SendPropertyChanged("ReceiptInputID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_ReceiptItemID", DbType:="Int")>  _
    Public Property ReceiptItemID() As System.Nullable(Of Integer)
        Get
            Return Me._ReceiptItemID
        End Get
        Set
            If (Me._ReceiptItemID.Equals(value) = false) Then
                If Me._ReceiptItem.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging
                Me._ReceiptItemID = value
                Me.SendPropertyChanged("ReceiptItemID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_FeeInputID", DbType:="Int")>  _
    Public Property FeeInputID() As System.Nullable(Of Integer)
        Get
            Return Me._FeeInputID
        End Get
        Set
            If (Me._FeeInputID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FeeInputID = value
                Me.SendPropertyChanged("FeeInputID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_Value", DbType:="VarChar(70)")>  _
    Public Property Value() As String
        Get
            Return Me._Value
        End Get
        Set
            If (String.Equals(Me._Value, value) = false) Then
                Me.SendPropertyChanging
                Me._Value = value
                Me.SendPropertyChanged("Value")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Association(Name:="ReceiptItem_ReceiptInput", Storage:="_ReceiptItem", ThisKey:="ReceiptItemID", OtherKey:="ReceiptItemID", IsForeignKey:=true)>  _
    Public Property ReceiptItem() As ReceiptItem
        Get
            Return Me._ReceiptItem.Entity
        End Get
        Set
            Dim previousValue As ReceiptItem = Me._ReceiptItem.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._ReceiptItem.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If ((previousValue Is Nothing)  _
                            = false) Then
                    Me._ReceiptItem.Entity = Nothing
                    previousValue.ReceiptInputs.Remove(Me)
                End If
                Me._ReceiptItem.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.ReceiptInputs.Add(Me)
                    Me._ReceiptItemID = value.ReceiptItemID
                Else
                    Me._ReceiptItemID = Nothing
                End If
                Me.SendPropertyChanged("ReceiptItem")
            End If
        End Set
    End Property
    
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

<Table(Name:="dbo.Transactions")> _
Public Class Transaction
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _TransactionID As Integer
    
    Private _ReceiptID As System.Nullable(Of Integer)
    
    Private _ReceiptItemID As System.Nullable(Of Integer)
    
    Private _AccountID As System.Nullable(Of Integer)
    
    Private _DocumentID As System.Nullable(Of Integer)
    
    Private _FeeItemID As System.Nullable(Of Integer)
    
    Private _RefTransID As System.Nullable(Of Integer)
    
    Private _POAReceiptID As System.Nullable(Of Integer)
    
    Private _Amount As System.Nullable(Of Decimal)
    
    Private _PaymentReference As String
    
    Private _PaymentType As String
    
    Private _TransactionType As String
    
    Private _Void As System.Nullable(Of Boolean)
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_TransactionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property TransactionID() As Integer
        Get
            Return Me._TransactionID
        End Get
        Set
            If ((Me._TransactionID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._TransactionID = value
                Me.SendPropertyChanged("TransactionID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_ReceiptID", DbType:="Int")>  _
    Public Property ReceiptID() As System.Nullable(Of Integer)
        Get
            Return Me._ReceiptID
        End Get
        Set
            If (Me._ReceiptID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ReceiptID = value
                Me.SendPropertyChanged("ReceiptID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_ReceiptItemID", DbType:="Int")>  _
    Public Property ReceiptItemID() As System.Nullable(Of Integer)
        Get
            Return Me._ReceiptItemID
        End Get
        Set
            If (Me._ReceiptItemID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ReceiptItemID = value
                Me.SendPropertyChanged("ReceiptItemID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_AccountID", DbType:="Int")>  _
    Public Property AccountID() As System.Nullable(Of Integer)
        Get
            Return Me._AccountID
        End Get
        Set
            If (Me._AccountID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountID = value
                Me.SendPropertyChanged("AccountID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_DocumentID", DbType:="Int")>  _
    Public Property DocumentID() As System.Nullable(Of Integer)
        Get
            Return Me._DocumentID
        End Get
        Set
            If (Me._DocumentID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DocumentID = value
                Me.SendPropertyChanged("DocumentID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_FeeItemID", DbType:="Int")>  _
    Public Property FeeItemID() As System.Nullable(Of Integer)
        Get
            Return Me._FeeItemID
        End Get
        Set
            If (Me._FeeItemID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FeeItemID = value
                Me.SendPropertyChanged("FeeItemID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_RefTransID", DbType:="Int")>  _
    Public Property RefTransID() As System.Nullable(Of Integer)
        Get
            Return Me._RefTransID
        End Get
        Set
            If (Me._RefTransID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RefTransID = value
                Me.SendPropertyChanged("RefTransID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_POAReceiptID", DbType:="Int")>  _
    Public Property POAReceiptID() As System.Nullable(Of Integer)
        Get
            Return Me._POAReceiptID
        End Get
        Set
            If (Me._POAReceiptID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._POAReceiptID = value
                Me.SendPropertyChanged("POAReceiptID")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_Amount", DbType:="Money")>  _
    Public Property Amount() As System.Nullable(Of Decimal)
        Get
            Return Me._Amount
        End Get
        Set
            If (Me._Amount.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Amount = value
                Me.SendPropertyChanged("Amount")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_PaymentReference", DbType:="VarChar(20)")>  _
    Public Property PaymentReference() As String
        Get
            Return Me._PaymentReference
        End Get
        Set
            If (String.Equals(Me._PaymentReference, value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentReference = value
                Me.SendPropertyChanged("PaymentReference")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_PaymentType", DbType:="VarChar(20)")>  _
    Public Property PaymentType() As String
        Get
            Return Me._PaymentType
        End Get
        Set
            If (String.Equals(Me._PaymentType, value) = false) Then
                Me.SendPropertyChanging
                Me._PaymentType = value
                Me.SendPropertyChanged("PaymentType")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_TransactionType", DbType:="VarChar(50)")>  _
    Public Property TransactionType() As String
        Get
            Return Me._TransactionType
        End Get
        Set
            If (String.Equals(Me._TransactionType, value) = false) Then
                Me.SendPropertyChanging
                Me._TransactionType = value
                Me.SendPropertyChanged("TransactionType")
            End If
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Column(Storage:="_Void", DbType:="Bit")>  _
    Public Property [Void]() As System.Nullable(Of Boolean)
        Get
            Return Me._Void
        End Get
        Set
            If (Me._Void.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Void = value
                Me.SendPropertyChanged("Void")
            End If
        End Set
    End Property
    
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
End Namespace
