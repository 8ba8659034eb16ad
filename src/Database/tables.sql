-- The program's base database (version 0, before DatabaseVersion's update 1), as the SQL Server stand-in of
-- stubs/sqlserver (MariaDB, sql_mode MSSQL) holds it: SQL Server's bit is TINYINT(1), money DECIMAL(19,4),
-- datetime DATETIME(3), varchar(max) / text LONGTEXT, IDENTITY AUTO_INCREMENT. stubs/sqlserver/start.sh loads it,
-- then rows.sql, into a new database; the program's own updater (frmDBUpdate) takes it on to the current version.

CREATE TABLE [Receipts] (
  [ReceiptID] INT NOT NULL AUTO_INCREMENT,
  [CashDrawerID] INT NULL,
  [UserID] INT NULL,
  [ReceiptNumber] VARCHAR(20) NULL,
  [Type] VARCHAR(20) NULL,
  [ReceiptDateTime] DATETIME(3) NULL,
  [CustomerID] INT NULL,
  [CustomerName] VARCHAR(50) NULL,
  [CustomerAdd1] VARCHAR(50) NULL,
  [CustomerAdd2] VARCHAR(50) NULL,
  [CustomerCity] VARCHAR(50) NULL,
  [CustomerState] VARCHAR(2) NULL,
  [CustomerZip] VARCHAR(10) NULL,
  [Memo] LONGTEXT NULL,
  [ReturnName] VARCHAR(50) NULL,
  [ReturnAdd1] VARCHAR(50) NULL,
  [ReturnAdd2] VARCHAR(50) NULL,
  [ReturnCity] VARCHAR(50) NULL,
  [ReturnState] VARCHAR(2) NULL,
  [ReturnZip] VARCHAR(10) NULL,
  [Void] TINYINT(1) NULL DEFAULT 0,
  [Printed] TINYINT(1) NULL,
  [Changed] TINYINT(1) NULL,
  PRIMARY KEY ([ReceiptID])
);
CREATE TABLE [ReceiptItems] (
  [ReceiptItemID] INT NOT NULL AUTO_INCREMENT,
  [ReceiptID] INT NULL,
  [DocID] INT NULL,
  [InstrumentID] INT NULL,
  [Description] VARCHAR(50) NULL,
  [ChargeTotal] DECIMAL(19,4) NULL,
  [SortOrder] INT NULL,
  PRIMARY KEY ([ReceiptItemID])
);
CREATE TABLE [BookTypes] (
  [BookTypeID] INT NOT NULL AUTO_INCREMENT,
  [TypeName] VARCHAR(30) NULL,
  [AutoNumberFormat] VARCHAR(20) NULL,
  [AutoNumberLength] INT NULL,
  [CurrentBookID] INT NULL,
  [CurrentBookNumber] INT NULL,
  [MaxPagesPerBook] INT NULL,
  [NextAvailPage] INT NULL,
  PRIMARY KEY ([BookTypeID])
);
CREATE TABLE [Customers] (
  [CustomerID] INT NOT NULL AUTO_INCREMENT,
  [Name] VARCHAR(50) NULL,
  [Address1] VARCHAR(50) NULL,
  [Address2] VARCHAR(50) NULL,
  [City] VARCHAR(50) NULL,
  [State] VARCHAR(2) NULL,
  [Zip] VARCHAR(10) NULL,
  [Phone] VARCHAR(50) NULL,
  [Fax] VARCHAR(50) NULL,
  [EMail] VARCHAR(50) NULL,
  [Credit] TINYINT(1) NULL,
  [Debit] TINYINT(1) NULL,
  [Limit] INT NULL,
  [Active] TINYINT(1) NULL,
  [AccountType] INT NULL,
  PRIMARY KEY ([CustomerID])
);
CREATE TABLE [FeeItems] (
  [FeeItemID] INT NOT NULL AUTO_INCREMENT,
  [FeeStructureID] INT NULL,
  [AccountID] INT NULL,
  [Name] VARCHAR(50) NULL,
  [Formula] VARCHAR(200) NULL,
  [Active] TINYINT(1) NOT NULL,
  PRIMARY KEY ([FeeItemID])
);
CREATE TABLE [ReceiptInputs] (
  [ReceiptInputID] INT NOT NULL AUTO_INCREMENT,
  [ReceiptItemID] INT NULL,
  [FeeInputID] INT NULL,
  [Value] VARCHAR(70) NULL,
  PRIMARY KEY ([ReceiptInputID])
);
CREATE TABLE [Transactions] (
  [TransactionID] INT NOT NULL AUTO_INCREMENT,
  [ReceiptID] INT NULL,
  [ReceiptItemID] INT NULL,
  [AccountID] INT NULL,
  [DocumentID] INT NULL,
  [FeeItemID] INT NULL,
  [RefTransID] INT NULL,
  [POAReceiptID] INT NULL,
  [Amount] DECIMAL(19,4) NULL,
  [PaymentReference] VARCHAR(20) NULL,
  [PaymentType] VARCHAR(20) NULL,
  [TransactionType] VARCHAR(50) NULL,
  [Void] TINYINT(1) NULL DEFAULT 0,
  PRIMARY KEY ([TransactionID])
);
CREATE TABLE [DocInstruments] (
  [DocInstrumentID] INT NOT NULL AUTO_INCREMENT,
  [DocID] INT NULL,
  [InstrumentID] INT NULL,
  [Book] VARCHAR(30) NULL,
  [Page] VARCHAR(10) NULL,
  [IsPrimary] TINYINT(1) NULL,
  PRIMARY KEY ([DocInstrumentID])
);
CREATE TABLE [Cities] (
  [CityID] INT NOT NULL AUTO_INCREMENT,
  [CityName] VARCHAR(50) NULL,
  PRIMARY KEY ([CityID])
);
CREATE TABLE [Departments] (
  [DeptID] INT NOT NULL AUTO_INCREMENT,
  [DeptName] VARCHAR(30) NULL,
  [UseAutoNumber] TINYINT(1) NULL,
  [DocNumberPrefix] VARCHAR(8) NULL,
  [DocNumberLength] INT NULL,
  [NextAvailNumber] INT NULL,
  [Active] TINYINT(1) NULL,
  PRIMARY KEY ([DeptID])
);
CREATE TABLE [DeptInstruments] (
  [DeptInstrumentID] INT NOT NULL AUTO_INCREMENT,
  [DeptID] INT NULL,
  [InstrumentID] INT NULL,
  PRIMARY KEY ([DeptInstrumentID])
);
CREATE TABLE [Legals] (
  [LegalID] INT NOT NULL AUTO_INCREMENT,
  [DocID] INT NULL,
  [CityID] INT NULL,
  [SubdivisionID] INT NULL,
  [Block] VARCHAR(3) NULL,
  [Lot] VARCHAR(5) NULL,
  [Twp] VARCHAR(5) NULL,
  [Rge] VARCHAR(4) NULL,
  [Sec] VARCHAR(2) NULL,
  [LegalCompare] INT NULL,
  [Notes] LONGTEXT NULL,
  [Custom1] VARCHAR(20) NULL,
  [Custom2] VARCHAR(20) NULL,
  [Custom3] VARCHAR(20) NULL,
  [Page] INT NULL,
  [Sort] INT NULL,
  [Legal] VARCHAR(255) NULL,
  PRIMARY KEY ([LegalID])
);
CREATE TABLE [Parties] (
  [PartyID] INT NOT NULL AUTO_INCREMENT,
  [DocID] INT NULL,
  [PartyName] VARCHAR(70) NULL,
  [PartyType] INT NULL,
  [SortOrder] INT NULL,
  PRIMARY KEY ([PartyID])
);
CREATE TABLE [PartyAddresses] (
  [PartyID] INT NOT NULL,
  [Address1] VARCHAR(50) NULL,
  [Address2] VARCHAR(50) NULL,
  [City] VARCHAR(50) NULL,
  [State] VARCHAR(2) NULL,
  [Zip] VARCHAR(10) NULL,
  PRIMARY KEY ([PartyID])
);
CREATE TABLE [EventLog] (
  [EntryID] INT NOT NULL AUTO_INCREMENT,
  [Title] VARCHAR(255) NULL,
  [UserID] INT NULL,
  [EventDateTime] DATETIME(3) NULL,
  [Details] LONGTEXT NULL,
  [ItemType] INT NOT NULL,
  [ItemID] INT NOT NULL,
  PRIMARY KEY ([EntryID])
);
CREATE TABLE [FeeInputs] (
  [FeeInputID] INT NOT NULL AUTO_INCREMENT,
  [Name] VARCHAR(50) NULL,
  [Code] VARCHAR(20) NULL,
  [Type] VARCHAR(2) NULL,
  [InternalType] VARCHAR(12) NULL,
  [SortOrder] INT NULL,
  PRIMARY KEY ([FeeInputID])
);
CREATE TABLE [FeeStructures] (
  [FeeStructureID] INT NOT NULL AUTO_INCREMENT,
  [Name] VARCHAR(50) NULL,
  PRIMARY KEY ([FeeStructureID])
);
CREATE TABLE [Images] (
  [ImageID] INT NOT NULL AUTO_INCREMENT,
  [DocID] INT NULL,
  [RelativePath] VARCHAR(30) NULL,
  [Filename] VARCHAR(30) NULL,
  [PageNumber] INT NULL,
  PRIMARY KEY ([ImageID])
);
CREATE TABLE [Options] (
  [OptionID] INT NOT NULL AUTO_INCREMENT,
  [DeptID] INT NOT NULL DEFAULT 0,
  [UserID] INT NOT NULL DEFAULT 0,
  [Workstation] VARCHAR(50) NULL,
  [OptionKey] VARCHAR(30) NULL,
  [OptionValue] LONGTEXT NULL,
  PRIMARY KEY ([OptionID])
);
CREATE TABLE [RelatedDocs] (
  [PrimaryID] INT NOT NULL AUTO_INCREMENT,
  [RelatedDocID] INT NULL,
  [DocID] INT NULL,
  [RelationID] INT NULL,
  [RelatedDocNumber] VARCHAR(20) NULL,
  [RelatedBook] VARCHAR(30) NULL,
  [RelatedPage] VARCHAR(10) NULL,
  [PartialRelease] TINYINT(1) NULL,
  [FullRelease] TINYINT(1) NULL,
  [Released] TINYINT(1) NULL,
  PRIMARY KEY ([PrimaryID])
);
CREATE TABLE [Documents] (
  [DocID] INT NOT NULL AUTO_INCREMENT,
  [DocNumber] VARCHAR(20) NULL,
  [DepartmentID] INT NULL,
  [DocumentDate] DATETIME(3) NULL,
  [RecordDateTime] DATETIME(3) NULL,
  [CustomerID] INT NULL,
  [ReceiptID] INT NOT NULL DEFAULT 0,
  [ReceivedFrom] VARCHAR(50) NULL,
  [ReturnTo] VARCHAR(50) NULL,
  [ReturnAdd1] VARCHAR(50) NULL,
  [ReturnAdd2] VARCHAR(50) NULL,
  [ReturnCity] VARCHAR(50) NULL,
  [ReturnState] VARCHAR(2) NULL,
  [ReturnZip] VARCHAR(10) NULL,
  [DateReturned] DATETIME(3) NULL,
  [Pages] INT NULL,
  [Paid] DECIMAL(19,4) NULL,
  [Notes] VARCHAR(4096) NULL,
  [Consideration] DECIMAL(19,4) NULL,
  [UCCDesc] VARCHAR(40) NULL,
  [ReleasedBy] VARCHAR(20) NULL,
  [FileNumber] VARCHAR(20) NULL,
  [Exempt] TINYINT(1) NULL,
  [Charged] TINYINT(1) NULL,
  [TitleNumber] VARCHAR(10) NULL,
  [CreateDateTime] DATETIME(3) NULL,
  [CreatorID] INT NULL,
  [LastModDateTime] DATETIME(3) NULL,
  [LastModID] INT NULL,
  [ValidatedDate] DATETIME(3) NULL,
  PRIMARY KEY ([DocID])
);
CREATE TABLE [Subdivisions] (
  [SubdivisionID] INT NOT NULL AUTO_INCREMENT,
  [CityID] INT NULL,
  [SubdivisionName] VARCHAR(70) NULL,
  PRIMARY KEY ([SubdivisionID])
);
CREATE TABLE [TRS] (
  [TRSID] INT NOT NULL AUTO_INCREMENT,
  [Township] VARCHAR(5) NULL,
  [TwpDir] VARCHAR(1) NULL,
  [TwpFrac] VARCHAR(2) NULL,
  [Range] VARCHAR(4) NULL,
  [RgeDir] VARCHAR(1) NULL,
  [RgeFrac] VARCHAR(2) NULL,
  [Section] VARCHAR(2) NULL,
  PRIMARY KEY ([TRSID])
);
CREATE TABLE [CashDrawers] (
  [CashDrawerID] INT NOT NULL AUTO_INCREMENT,
  [Name] VARCHAR(50) NULL,
  [Workstation] VARCHAR(50) NULL,
  PRIMARY KEY ([CashDrawerID])
);
CREATE TABLE [Users] (
  [UserID] INT NOT NULL AUTO_INCREMENT,
  [UserName] VARCHAR(12) NULL,
  [FullName] VARCHAR(70) NULL,
  [Password] VARCHAR(20) NULL,
  [CashDrawerID] INT NULL,
  [Active] TINYINT(1) NULL,
  [Internal] TINYINT(1) NULL,
  PRIMARY KEY ([UserID])
);
CREATE TABLE [UserDept] (
  [UserDeptID] INT NOT NULL AUTO_INCREMENT,
  [UserID] INT NULL,
  [DeptID] INT NULL,
  [Default] TINYINT(1) NULL,
  PRIMARY KEY ([UserDeptID])
);
CREATE TABLE [Keys] (
  [KeyID] VARCHAR(20) NOT NULL,
  [KeyName] VARCHAR(30) NULL,
  [Description] VARCHAR(255) NULL,
  [Warning] TINYINT(1) NULL,
  [KeyGroupID] INT NULL,
  CONSTRAINT [PK_Keys] PRIMARY KEY ([KeyID])
);
CREATE TABLE [KeyGroups] (
  [KeyGroupID] INT NOT NULL AUTO_INCREMENT,
  [GroupName] VARCHAR(50) NULL,
  PRIMARY KEY ([KeyGroupID])
);
CREATE TABLE [Accounts] (
  [AccountID] INT NOT NULL AUTO_INCREMENT,
  [AccountNumber] VARCHAR(25) NULL,
  [Name] VARCHAR(255) NULL,
  PRIMARY KEY ([AccountID])
);
CREATE TABLE [Instruments] (
  [InstrumentID] INT NOT NULL AUTO_INCREMENT,
  [Code] VARCHAR(10) NULL,
  [Name] VARCHAR(255) NULL,
  [IsDocumentType] TINYINT(1) NULL,
  [BookTypeID] INT NULL,
  [FeeStructureID] INT NULL,
  [Active] TINYINT(1) NULL,
  [Party2] VARCHAR(255) NULL,
  [Party1] VARCHAR(255) NULL,
  [CanRelease] TINYINT(1) NULL,
  [Restricted] TINYINT(1) NULL,
  PRIMARY KEY ([InstrumentID])
);
CREATE TABLE [PartyLookup] (
  [PartyLookupID] INT NOT NULL AUTO_INCREMENT,
  [Zip] VARCHAR(10) NULL,
  [PartyName] VARCHAR(255) NULL,
  [Address2] VARCHAR(255) NULL,
  [City] VARCHAR(255) NULL,
  [Address1] VARCHAR(255) NULL,
  [State] VARCHAR(255) NULL,
  PRIMARY KEY ([PartyLookupID])
);
CREATE TABLE [CachedArticles] (
  [ArticleID] INT NOT NULL,
  [Title] VARCHAR(255) NULL,
  [BeginDate] DATETIME(3) NULL,
  [Content] LONGTEXT NULL,
  PRIMARY KEY ([ArticleID])
);
CREATE TABLE [RoleKeys] (
  [KeyID] VARCHAR(20) NULL,
  [RoleID] INT NULL
);
CREATE TABLE [PaymentTypes] (
  [PaymentTypeID] INT NOT NULL AUTO_INCREMENT,
  [Name] VARCHAR(255) NULL,
  [OnAccount] TINYINT(1) NULL,
  [Reference] VARCHAR(255) NULL,
  [ChargeDefault] TINYINT(1) NULL,
  [NonChargeDefault] TINYINT(1) NULL,
  [RefRequired] TINYINT(1) NULL,
  PRIMARY KEY ([PaymentTypeID])
);
CREATE TABLE [States] (
  [StateID] INT NOT NULL,
  [Abbreviation] VARCHAR(2) NULL,
  PRIMARY KEY ([StateID])
);
CREATE TABLE [Classes] (
  [ClassID] INT NOT NULL AUTO_INCREMENT,
  [ClassName] VARCHAR(255) NULL,
  PRIMARY KEY ([ClassID])
);
CREATE TABLE [UserRoles] (
  [UserID] INT NULL,
  [RoleID] INT NULL
);
CREATE TABLE [DocClasses] (
  [DocID] INT NULL,
  [ClassID] INT NULL
);
CREATE TABLE [DocNumberReserve] (
  [DocumentID] VARCHAR(20) NOT NULL,
  [Status] VARCHAR(20) NULL,
  [UserID] INT NULL,
  [ReservedTime] DATETIME(3) NULL,
  PRIMARY KEY ([DocumentID])
);
CREATE TABLE [Roles] (
  [RoleID] INT NOT NULL AUTO_INCREMENT,
  [Description] VARCHAR(255) NULL,
  [RoleName] VARCHAR(255) NULL,
  PRIMARY KEY ([RoleID])
);
CREATE TABLE [ZipCodes] (
  [Zip] VARCHAR(10) NOT NULL,
  [City] VARCHAR(50) NULL,
  [State] VARCHAR(2) NULL,
  PRIMARY KEY ([Zip])
);
