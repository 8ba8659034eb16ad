Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


Namespace BrateNo
<Database(Name:="brateno_nortadex_dev")>  _
Public Class ServerDataDC
    Inherits System.Data.Linq.DataContext
    
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
    
    Public Sub New()
        MyBase.New(New System.Data.SqlClient.SqlConnection(My.MySettings.Default.PrimaryConnectionString), mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public ReadOnly Property Documents() As System.Data.Linq.Table(Of Document)
        Get
            Return Me.GetTable(Of Document)
        End Get
    End Property
    
    Public ReadOnly Property WorkflowFields() As System.Data.Linq.Table(Of WorkflowField)
        Get
            Return Me.GetTable(Of WorkflowField)
        End Get
    End Property
    
    Public ReadOnly Property WorkflowSchemas() As System.Data.Linq.Table(Of WorkflowSchema)
        Get
            Return Me.GetTable(Of WorkflowSchema)
        End Get
    End Property
    
    Public ReadOnly Property WorkflowSchemaTasks() As System.Data.Linq.Table(Of WorkflowSchemaTask)
        Get
            Return Me.GetTable(Of WorkflowSchemaTask)
        End Get
    End Property
    
    Public ReadOnly Property WorkflowTasks() As System.Data.Linq.Table(Of WorkflowTask)
        Get
            Return Me.GetTable(Of WorkflowTask)
        End Get
    End Property
    
    Public ReadOnly Property Instruments() As System.Data.Linq.Table(Of Instrument)
        Get
            Return Me.GetTable(Of Instrument)
        End Get
    End Property
    
    Public ReadOnly Property Receipts() As System.Data.Linq.Table(Of Receipt)
        Get
            Return Me.GetTable(Of Receipt)
        End Get
    End Property
    
    Public ReadOnly Property ReceiptItems() As System.Data.Linq.Table(Of ReceiptItem)
        Get
            Return Me.GetTable(Of ReceiptItem)
        End Get
    End Property
    
    Public ReadOnly Property UserDepts() As System.Data.Linq.Table(Of UserDept)
        Get
            Return Me.GetTable(Of UserDept)
        End Get
    End Property
    
    Public ReadOnly Property DocumentCheckouts() As System.Data.Linq.Table(Of DocumentCheckout)
        Get
            Return Me.GetTable(Of DocumentCheckout)
        End Get
    End Property
    
    Public ReadOnly Property UserWorkflowTasks() As System.Data.Linq.Table(Of UserWorkflowTask)
        Get
            Return Me.GetTable(Of UserWorkflowTask)
        End Get
    End Property
    
    Public ReadOnly Property Users() As System.Data.Linq.Table(Of User)
        Get
            Return Me.GetTable(Of User)
        End Get
    End Property
    
    Public ReadOnly Property WorkflowSchemaFields() As System.Data.Linq.Table(Of WorkflowSchemaField)
        Get
            Return Me.GetTable(Of WorkflowSchemaField)
        End Get
    End Property
    
    Public ReadOnly Property Holidays() As System.Data.Linq.Table(Of Holiday)
        Get
            Return Me.GetTable(Of Holiday)
        End Get
    End Property
    
    Public ReadOnly Property DocInstruments() As System.Data.Linq.Table(Of DocInstrument)
        Get
            Return Me.GetTable(Of DocInstrument)
        End Get
    End Property
    
    Public ReadOnly Property Cities() As System.Data.Linq.Table(Of City)
        Get
            Return Me.GetTable(Of City)
        End Get
    End Property
    
    Public ReadOnly Property Legals() As System.Data.Linq.Table(Of Legal)
        Get
            Return Me.GetTable(Of Legal)
        End Get
    End Property
    
    Public ReadOnly Property Parties() As System.Data.Linq.Table(Of Party)
        Get
            Return Me.GetTable(Of Party)
        End Get
    End Property
    
    Public ReadOnly Property PartyAddresses() As System.Data.Linq.Table(Of PartyAddress)
        Get
            Return Me.GetTable(Of PartyAddress)
        End Get
    End Property
    
    Public ReadOnly Property RelatedDocs() As System.Data.Linq.Table(Of RelatedDoc)
        Get
            Return Me.GetTable(Of RelatedDoc)
        End Get
    End Property
    
    Public ReadOnly Property Subdivisions() As System.Data.Linq.Table(Of Subdivision)
        Get
            Return Me.GetTable(Of Subdivision)
        End Get
    End Property
    
    Public ReadOnly Property TRS() As System.Data.Linq.Table(Of TRS)
        Get
            Return Me.GetTable(Of TRS)
        End Get
    End Property
    
    Public ReadOnly Property SectionTemplates() As System.Data.Linq.Table(Of SectionTemplate)
        Get
            Return Me.GetTable(Of SectionTemplate)
        End Get
    End Property
    
    Public ReadOnly Property Departments() As System.Data.Linq.Table(Of Department)
        Get
            Return Me.GetTable(Of Department)
        End Get
    End Property
    
    Public ReadOnly Property Customers() As System.Data.Linq.Table(Of Customer)
        Get
            Return Me.GetTable(Of Customer)
        End Get
    End Property
    
    Public ReadOnly Property FeeInputs() As System.Data.Linq.Table(Of FeeInput)
        Get
            Return Me.GetTable(Of FeeInput)
        End Get
    End Property
    
    Public ReadOnly Property FeeStructures() As System.Data.Linq.Table(Of FeeStructure)
        Get
            Return Me.GetTable(Of FeeStructure)
        End Get
    End Property
    
    Public ReadOnly Property FeeItems() As System.Data.Linq.Table(Of FeeItem)
        Get
            Return Me.GetTable(Of FeeItem)
        End Get
    End Property
    
    Public ReadOnly Property ReceiptInputs() As System.Data.Linq.Table(Of ReceiptInput)
        Get
            Return Me.GetTable(Of ReceiptInput)
        End Get
    End Property
    
    Public ReadOnly Property Transactions() As System.Data.Linq.Table(Of Transaction)
        Get
            Return Me.GetTable(Of Transaction)
        End Get
    End Property
    
    Public ReadOnly Property BookTypes() As System.Data.Linq.Table(Of BookType)
        Get
            Return Me.GetTable(Of BookType)
        End Get
    End Property
    
    Public ReadOnly Property DeptInstruments() As System.Data.Linq.Table(Of DeptInstrument)
        Get
            Return Me.GetTable(Of DeptInstrument)
        End Get
    End Property
    
    Public ReadOnly Property ImageTypes() As System.Data.Linq.Table(Of ImageType)
        Get
            Return Me.GetTable(Of ImageType)
        End Get
    End Property
    
    Public ReadOnly Property Images() As System.Data.Linq.Table(Of Image)
        Get
            Return Me.GetTable(Of Image)
        End Get
    End Property
    
    Public ReadOnly Property EventLogs() As System.Data.Linq.Table(Of EventLog)
        Get
            Return Me.GetTable(Of EventLog)
        End Get
    End Property
    
    Public ReadOnly Property Options() As System.Data.Linq.Table(Of [Option])
        Get
            Return Me.GetTable(Of [Option])
        End Get
    End Property
    
    Public ReadOnly Property ReportDefinitions() As System.Data.Linq.Table(Of ReportDefinition)
        Get
            Return Me.GetTable(Of ReportDefinition)
        End Get
    End Property
    
    Public ReadOnly Property ReportSubDefinitions() As System.Data.Linq.Table(Of ReportSubDefinition)
        Get
            Return Me.GetTable(Of ReportSubDefinition)
        End Get
    End Property
    
    Public ReadOnly Property CashDrawers() As System.Data.Linq.Table(Of CashDrawer)
        Get
            Return Me.GetTable(Of CashDrawer)
        End Get
    End Property
    
    Public ReadOnly Property InstrumentGroupInstruments() As System.Data.Linq.Table(Of InstrumentGroupInstrument)
        Get
            Return Me.GetTable(Of InstrumentGroupInstrument)
        End Get
    End Property
    
    Public ReadOnly Property InstrumentGroups() As System.Data.Linq.Table(Of InstrumentGroup)
        Get
            Return Me.GetTable(Of InstrumentGroup)
        End Get
    End Property
    
    Public ReadOnly Property AssessorNumbers() As System.Data.Linq.Table(Of AssessorNumber)
        Get
            Return Me.GetTable(Of AssessorNumber)
        End Get
    End Property
    
    Public ReadOnly Property CustomFieldGroups() As System.Data.Linq.Table(Of CustomFieldGroup)
        Get
            Return Me.GetTable(Of CustomFieldGroup)
        End Get
    End Property
    
    Public ReadOnly Property CustomFields() As System.Data.Linq.Table(Of CustomField)
        Get
            Return Me.GetTable(Of CustomField)
        End Get
    End Property
    
    Public ReadOnly Property CustomFieldValues() As System.Data.Linq.Table(Of CustomFieldValue)
        Get
            Return Me.GetTable(Of CustomFieldValue)
        End Get
    End Property
    
    Public ReadOnly Property GridViews() As System.Data.Linq.Table(Of GridView)
        Get
            Return Me.GetTable(Of GridView)
        End Get
    End Property
    
    Public ReadOnly Property GridViewTypes() As System.Data.Linq.Table(Of GridViewType)
        Get
            Return Me.GetTable(Of GridViewType)
        End Get
    End Property
End Class

<Table(Name:="dbo.Documents")>  _
Public Class Document
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _DocID As Integer
    
    Private _DocNumber As String
    
    Private _DepartmentID As System.Nullable(Of Integer)
    
    Private _DocumentDate As System.Nullable(Of Date)
    
    Private _RecordDateTime As System.Nullable(Of Date)
    
    Private _CustomerID As System.Nullable(Of Integer)
    
    Private _ReceiptID As Integer
    
    Private _ReceivedFrom As String
    
    Private _ReturnTo As String
    
    Private _ReturnAdd1 As String
    
    Private _ReturnAdd2 As String
    
    Private _ReturnCity As String
    
    Private _ReturnState As String
    
    Private _ReturnZip As String
    
    Private _DateReturned As System.Nullable(Of Date)
    
    Private _Pages As System.Nullable(Of Integer)
    
    Private _Paid As System.Nullable(Of Decimal)
    
    Private _Notes As String
    
    Private _Consideration As System.Nullable(Of Decimal)
    
    Private _UCCDesc As String
    
    Private _ReleasedBy As String
    
    Private _FileNumber As String
    
    Private _Exempt As System.Nullable(Of Boolean)
    
    Private _Charged As System.Nullable(Of Boolean)
    
    Private _TitleNumber As String
    
    Private _CreateDateTime As System.Nullable(Of Date)
    
    Private _CreatorID As System.Nullable(Of Integer)
    
    Private _LastModDateTime As System.Nullable(Of Date)
    
    Private _LastModID As System.Nullable(Of Integer)
    
    Private _ValidatedDate As System.Nullable(Of Date)
    
    Private _PrintReturnLabel As System.Nullable(Of Boolean)
    
    Private _eRecorded As System.Nullable(Of Boolean)
    
    Private _DocInstruments As EntitySet(Of DocInstrument)
    
    Private _Legals As EntitySet(Of Legal)
    
    Private _Parties As EntitySet(Of Party)
    
    Private _Images As EntitySet(Of Image)
    
    Private _AssessorNumbers As EntitySet(Of AssessorNumber)
    
    Private _CustomFieldValues As EntitySet(Of CustomFieldValue)
    
    Private _Department As EntityRef(Of Department)
    
    Public Sub New()
        MyBase.New
        Me._DocInstruments = New EntitySet(Of DocInstrument)(AddressOf Me.attach_DocInstruments, AddressOf Me.detach_DocInstruments)
        Me._Legals = New EntitySet(Of Legal)(AddressOf Me.attach_Legals, AddressOf Me.detach_Legals)
        Me._Parties = New EntitySet(Of Party)(AddressOf Me.attach_Parties, AddressOf Me.detach_Parties)
        Me._Images = New EntitySet(Of Image)(AddressOf Me.attach_Images, AddressOf Me.detach_Images)
        Me._AssessorNumbers = New EntitySet(Of AssessorNumber)(AddressOf Me.attach_AssessorNumbers, AddressOf Me.detach_AssessorNumbers)
        Me._CustomFieldValues = New EntitySet(Of CustomFieldValue)(AddressOf Me.attach_CustomFieldValues, AddressOf Me.detach_CustomFieldValues)
        Me._Department = CType(Nothing,EntityRef(Of Department))
    End Sub
    
    <Column(Storage:="_DocID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property DocID() As Integer
        Get
            Return Me._DocID
        End Get
        Set
            If ((Me._DocID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DocID = value
                Me.SendPropertyChanged("DocID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_DocNumber", DbType:="VarChar(20)")>  _
    Public Property DocNumber() As String
        Get
            Return Me._DocNumber
        End Get
        Set
            If (String.Equals(Me._DocNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._DocNumber = value
                Me.SendPropertyChanged("DocNumber")
            End If
        End Set
    End Property
    
    <Column(Storage:="_DepartmentID", DbType:="Int")>  _
    Public Property DepartmentID() As System.Nullable(Of Integer)
        Get
            Return Me._DepartmentID
        End Get
        Set
            If (Me._DepartmentID.Equals(value) = false) Then
                If Me._Department.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_DocumentDate", DbType:="DateTime")>  _
    Public Property DocumentDate() As System.Nullable(Of Date)
        Get
            Return Me._DocumentDate
        End Get
        Set
            If (Me._DocumentDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DocumentDate = value
                Me.SendPropertyChanged("DocumentDate")
            End If
        End Set
    End Property
    
    <Column(Storage:="_RecordDateTime", DbType:="DateTime")>  _
    Public Property RecordDateTime() As System.Nullable(Of Date)
        Get
            Return Me._RecordDateTime
        End Get
        Set
            If (Me._RecordDateTime.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RecordDateTime = value
                Me.SendPropertyChanged("RecordDateTime")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CustomerID", DbType:="Int")>  _
    Public Property CustomerID() As System.Nullable(Of Integer)
        Get
            Return Me._CustomerID
        End Get
        Set
            If (Me._CustomerID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CustomerID = value
                Me.SendPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReceiptID", DbType:="Int NOT NULL")>  _
    Public Property ReceiptID() As Integer
        Get
            Return Me._ReceiptID
        End Get
        Set
            If ((Me._ReceiptID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ReceiptID = value
                Me.SendPropertyChanged("ReceiptID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReceivedFrom", DbType:="VarChar(50)")>  _
    Public Property ReceivedFrom() As String
        Get
            Return Me._ReceivedFrom
        End Get
        Set
            If (String.Equals(Me._ReceivedFrom, value) = false) Then
                Me.SendPropertyChanging
                Me._ReceivedFrom = value
                Me.SendPropertyChanged("ReceivedFrom")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReturnTo", DbType:="VarChar(50)")>  _
    Public Property ReturnTo() As String
        Get
            Return Me._ReturnTo
        End Get
        Set
            If (String.Equals(Me._ReturnTo, value) = false) Then
                Me.SendPropertyChanging
                Me._ReturnTo = value
                Me.SendPropertyChanged("ReturnTo")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReturnAdd1", DbType:="VarChar(50)")>  _
    Public Property ReturnAdd1() As String
        Get
            Return Me._ReturnAdd1
        End Get
        Set
            If (String.Equals(Me._ReturnAdd1, value) = false) Then
                Me.SendPropertyChanging
                Me._ReturnAdd1 = value
                Me.SendPropertyChanged("ReturnAdd1")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReturnAdd2", DbType:="VarChar(50)")>  _
    Public Property ReturnAdd2() As String
        Get
            Return Me._ReturnAdd2
        End Get
        Set
            If (String.Equals(Me._ReturnAdd2, value) = false) Then
                Me.SendPropertyChanging
                Me._ReturnAdd2 = value
                Me.SendPropertyChanged("ReturnAdd2")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReturnCity", DbType:="VarChar(50)")>  _
    Public Property ReturnCity() As String
        Get
            Return Me._ReturnCity
        End Get
        Set
            If (String.Equals(Me._ReturnCity, value) = false) Then
                Me.SendPropertyChanging
                Me._ReturnCity = value
                Me.SendPropertyChanged("ReturnCity")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReturnState", DbType:="VarChar(2)")>  _
    Public Property ReturnState() As String
        Get
            Return Me._ReturnState
        End Get
        Set
            If (String.Equals(Me._ReturnState, value) = false) Then
                Me.SendPropertyChanging
                Me._ReturnState = value
                Me.SendPropertyChanged("ReturnState")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReturnZip", DbType:="VarChar(10)")>  _
    Public Property ReturnZip() As String
        Get
            Return Me._ReturnZip
        End Get
        Set
            If (String.Equals(Me._ReturnZip, value) = false) Then
                Me.SendPropertyChanging
                Me._ReturnZip = value
                Me.SendPropertyChanged("ReturnZip")
            End If
        End Set
    End Property
    
    <Column(Storage:="_DateReturned", DbType:="DateTime")>  _
    Public Property DateReturned() As System.Nullable(Of Date)
        Get
            Return Me._DateReturned
        End Get
        Set
            If (Me._DateReturned.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DateReturned = value
                Me.SendPropertyChanged("DateReturned")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Pages", DbType:="Int")>  _
    Public Property Pages() As System.Nullable(Of Integer)
        Get
            Return Me._Pages
        End Get
        Set
            If (Me._Pages.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Pages = value
                Me.SendPropertyChanged("Pages")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Paid", DbType:="Money")>  _
    Public Property Paid() As System.Nullable(Of Decimal)
        Get
            Return Me._Paid
        End Get
        Set
            If (Me._Paid.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Paid = value
                Me.SendPropertyChanged("Paid")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Notes", DbType:="VarChar(4096)")>  _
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
    
    <Column(Storage:="_Consideration", DbType:="Money")>  _
    Public Property Consideration() As System.Nullable(Of Decimal)
        Get
            Return Me._Consideration
        End Get
        Set
            If (Me._Consideration.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Consideration = value
                Me.SendPropertyChanged("Consideration")
            End If
        End Set
    End Property
    
    <Column(Storage:="_UCCDesc", DbType:="VarChar(40)")>  _
    Public Property UCCDesc() As String
        Get
            Return Me._UCCDesc
        End Get
        Set
            If (String.Equals(Me._UCCDesc, value) = false) Then
                Me.SendPropertyChanging
                Me._UCCDesc = value
                Me.SendPropertyChanged("UCCDesc")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ReleasedBy", DbType:="VarChar(20)")>  _
    Public Property ReleasedBy() As String
        Get
            Return Me._ReleasedBy
        End Get
        Set
            If (String.Equals(Me._ReleasedBy, value) = false) Then
                Me.SendPropertyChanging
                Me._ReleasedBy = value
                Me.SendPropertyChanged("ReleasedBy")
            End If
        End Set
    End Property
    
    <Column(Storage:="_FileNumber", DbType:="VarChar(20)")>  _
    Public Property FileNumber() As String
        Get
            Return Me._FileNumber
        End Get
        Set
            If (String.Equals(Me._FileNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._FileNumber = value
                Me.SendPropertyChanged("FileNumber")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Exempt", DbType:="Bit")>  _
    Public Property Exempt() As System.Nullable(Of Boolean)
        Get
            Return Me._Exempt
        End Get
        Set
            If (Me._Exempt.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Exempt = value
                Me.SendPropertyChanged("Exempt")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Charged", DbType:="Bit")>  _
    Public Property Charged() As System.Nullable(Of Boolean)
        Get
            Return Me._Charged
        End Get
        Set
            If (Me._Charged.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Charged = value
                Me.SendPropertyChanged("Charged")
            End If
        End Set
    End Property
    
    <Column(Storage:="_TitleNumber", DbType:="VarChar(10)")>  _
    Public Property TitleNumber() As String
        Get
            Return Me._TitleNumber
        End Get
        Set
            If (String.Equals(Me._TitleNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._TitleNumber = value
                Me.SendPropertyChanged("TitleNumber")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CreateDateTime", DbType:="DateTime")>  _
    Public Property CreateDateTime() As System.Nullable(Of Date)
        Get
            Return Me._CreateDateTime
        End Get
        Set
            If (Me._CreateDateTime.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreateDateTime = value
                Me.SendPropertyChanged("CreateDateTime")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CreatorID", DbType:="Int")>  _
    Public Property CreatorID() As System.Nullable(Of Integer)
        Get
            Return Me._CreatorID
        End Get
        Set
            If (Me._CreatorID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreatorID = value
                Me.SendPropertyChanged("CreatorID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_LastModDateTime", DbType:="DateTime")>  _
    Public Property LastModDateTime() As System.Nullable(Of Date)
        Get
            Return Me._LastModDateTime
        End Get
        Set
            If (Me._LastModDateTime.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastModDateTime = value
                Me.SendPropertyChanged("LastModDateTime")
            End If
        End Set
    End Property
    
    <Column(Storage:="_LastModID", DbType:="Int")>  _
    Public Property LastModID() As System.Nullable(Of Integer)
        Get
            Return Me._LastModID
        End Get
        Set
            If (Me._LastModID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastModID = value
                Me.SendPropertyChanged("LastModID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ValidatedDate", DbType:="DateTime")>  _
    Public Property ValidatedDate() As System.Nullable(Of Date)
        Get
            Return Me._ValidatedDate
        End Get
        Set
            If (Me._ValidatedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ValidatedDate = value
                Me.SendPropertyChanged("ValidatedDate")
            End If
        End Set
    End Property
    
    <Column(Storage:="_PrintReturnLabel", DbType:="Bit")>  _
    Public Property PrintReturnLabel() As System.Nullable(Of Boolean)
        Get
            Return Me._PrintReturnLabel
        End Get
        Set
            If (Me._PrintReturnLabel.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PrintReturnLabel = value
                Me.SendPropertyChanged("PrintReturnLabel")
            End If
        End Set
    End Property
    
    <Column(Storage:="_eRecorded", DbType:="Bit")>  _
    Public Property eRecorded() As System.Nullable(Of Boolean)
        Get
            Return Me._eRecorded
        End Get
        Set
            If (Me._eRecorded.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._eRecorded = value
                Me.SendPropertyChanged("eRecorded")
            End If
        End Set
    End Property
    
    <Association(Name:="Document_DocInstrument", Storage:="_DocInstruments", ThisKey:="DocID", OtherKey:="DocID")>  _
    Public Property DocInstruments() As EntitySet(Of DocInstrument)
        Get
            Return Me._DocInstruments
        End Get
        Set
            Me._DocInstruments.Assign(value)
        End Set
    End Property
    
    <Association(Name:="Document_Legal", Storage:="_Legals", ThisKey:="DocID", OtherKey:="DocID")>  _
    Public Property Legals() As EntitySet(Of Legal)
        Get
            Return Me._Legals
        End Get
        Set
            Me._Legals.Assign(value)
        End Set
    End Property
    
    <Association(Name:="Document_Party", Storage:="_Parties", ThisKey:="DocID", OtherKey:="DocID")>  _
    Public Property Parties() As EntitySet(Of Party)
        Get
            Return Me._Parties
        End Get
        Set
            Me._Parties.Assign(value)
        End Set
    End Property
    
    <Association(Name:="Document_Image", Storage:="_Images", ThisKey:="DocID", OtherKey:="DocID")>  _
    Public Property Images() As EntitySet(Of Image)
        Get
            Return Me._Images
        End Get
        Set
            Me._Images.Assign(value)
        End Set
    End Property
    
    <Association(Name:="Document_AssessorNumber", Storage:="_AssessorNumbers", ThisKey:="DocID", OtherKey:="DocID")>  _
    Public Property AssessorNumbers() As EntitySet(Of AssessorNumber)
        Get
            Return Me._AssessorNumbers
        End Get
        Set
            Me._AssessorNumbers.Assign(value)
        End Set
    End Property
    
    <Association(Name:="Document_CustomFieldValue", Storage:="_CustomFieldValues", ThisKey:="DocID", OtherKey:="DocID")>  _
    Public Property CustomFieldValues() As EntitySet(Of CustomFieldValue)
        Get
            Return Me._CustomFieldValues
        End Get
        Set
            Me._CustomFieldValues.Assign(value)
        End Set
    End Property
    
    <Association(Name:="Department_Document", Storage:="_Department", ThisKey:="DepartmentID", OtherKey:="DeptID", IsForeignKey:=true)>  _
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
                    previousValue.Documents.Remove(Me)
                End If
                Me._Department.Entity = value
                If ((value Is Nothing)  _
                            = false) Then
                    value.Documents.Add(Me)
                    Me._DepartmentID = CType(value.DeptID,Integer)
                Else
                    Me._DepartmentID = CType(Nothing,System.Nullable(Of Integer))
                End If
                Me.SendPropertyChanged("Department")
            End If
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
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_DocInstruments(ByVal entity As DocInstrument)
        Me.SendPropertyChanging
        entity.Document = Me
    End Sub
    
    Private Sub detach_DocInstruments(ByVal entity As DocInstrument)
        Me.SendPropertyChanging
        entity.Document = Nothing
    End Sub
    
    Private Sub attach_Legals(ByVal entity As Legal)
        Me.SendPropertyChanging
        entity.Document = Me
    End Sub
    
    Private Sub detach_Legals(ByVal entity As Legal)
        Me.SendPropertyChanging
        entity.Document = Nothing
    End Sub
    
    Private Sub attach_Parties(ByVal entity As Party)
        Me.SendPropertyChanging
        entity.Document = Me
    End Sub
    
    Private Sub detach_Parties(ByVal entity As Party)
        Me.SendPropertyChanging
        entity.Document = Nothing
    End Sub
    
    Private Sub attach_Images(ByVal entity As Image)
        Me.SendPropertyChanging
        entity.Document = Me
    End Sub
    
    Private Sub detach_Images(ByVal entity As Image)
        Me.SendPropertyChanging
        entity.Document = Nothing
    End Sub
    
    Private Sub attach_AssessorNumbers(ByVal entity As AssessorNumber)
        Me.SendPropertyChanging
        entity.Document = Me
    End Sub
    
    Private Sub detach_AssessorNumbers(ByVal entity As AssessorNumber)
        Me.SendPropertyChanging
        entity.Document = Nothing
    End Sub
    
    Private Sub attach_CustomFieldValues(ByVal entity As CustomFieldValue)
        Me.SendPropertyChanging
        entity.Document = Me
    End Sub
    
    Private Sub detach_CustomFieldValues(ByVal entity As CustomFieldValue)
        Me.SendPropertyChanging
        entity.Document = Nothing
    End Sub
End Class

End Namespace
