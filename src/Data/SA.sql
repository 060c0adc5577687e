-- ServiceAdmin main database (SA.mdb) at version 113 (Start.gi_DatabaseVersion), as SQLite:
--   sqlite3 SA.mdb < SA.sql
-- The declared types are Jet's, so that Mono.Data.Sqlite reads them as the program expects:
-- TEXT is compared without case as in Jet, BIT is a never-null Yes/No, DATE, CURRENCY (Decimal),
-- INT; INTEGER PRIMARY KEY is an AutoNumber (COUNTER).
-- Mono's DataGridView finds a column by its name with case, so the key columns are spelt as the
-- grids that show them look them up: CustomerFind "Cuid", Customer's history and invoice grids
-- "CUId" and "HistoryId", PartFind "StockId"; InvoiceFind reads Customer's as "Cuid" too.

CREATE TABLE [Version] (
    [VersionID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DBVersion] INT,
    [DBDate] DATE
);

CREATE TABLE [Staff] (
    [StaffID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [UserName] TEXT(30) COLLATE NOCASE,
    [UserPassword] TEXT(50),
    [FirstName] TEXT(50) COLLATE NOCASE,
    [LastName] TEXT(50) COLLATE NOCASE,
    [Address1] TEXT(100) COLLATE NOCASE,
    [Address2] TEXT(100) COLLATE NOCASE,
    [Address3] TEXT(100) COLLATE NOCASE,
    [City] TEXT(100) COLLATE NOCASE,
    [County] TEXT(100) COLLATE NOCASE,
    [Postcode] TEXT(12) COLLATE NOCASE,
    [Phone] TEXT(20) COLLATE NOCASE,
    [Mobile] TEXT(20) COLLATE NOCASE,
    [email] TEXT(100) COLLATE NOCASE,
    [UserStatus] TEXT(50) COLLATE NOCASE,
    [UserComment] TEXT(255) COLLATE NOCASE,
    [CC] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EC] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [VC] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CJ] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EJ] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [VJ] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CP] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EP] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [VP] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CI] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [EI] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [VI] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

-- ReportCustomerList hides columns 0-2, 6-14, 16, 18-20 and 22 by position: this order leaves
-- LastName, Company, Phone, City, Postcode and DateLastContact in view.
CREATE TABLE [Customer] (
    [Cuid] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Title] TEXT(10) COLLATE NOCASE,
    [FirstName] TEXT(50) COLLATE NOCASE,
    [LastName] TEXT(50) COLLATE NOCASE,
    [Company] TEXT(100) COLLATE NOCASE,
    [Phone] TEXT(20) COLLATE NOCASE,
    [Mobile] TEXT(20) COLLATE NOCASE,
    [email] TEXT(100) COLLATE NOCASE,
    [OurRef] TEXT(20) COLLATE NOCASE,
    [DateCreated] DATE,
    [CreatedBy] TEXT(30) COLLATE NOCASE,
    [FolderPath] TEXT(255) COLLATE NOCASE,
    [Address1] TEXT(100) COLLATE NOCASE,
    [Address2] TEXT(100) COLLATE NOCASE,
    [Address3] TEXT(100) COLLATE NOCASE,
    [City] TEXT(100) COLLATE NOCASE,
    [County] TEXT(100) COLLATE NOCASE,
    [Postcode] TEXT(12) COLLATE NOCASE,
    [Permission] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [CNotes] TEXT COLLATE NOCASE,
    [Stop] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [DateLastContact] DATE,
    [DateUpdated] DATE
);

CREATE TABLE [Contact] (
    [ContactID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [CuID] INT,
    [Contact] TEXT(50) COLLATE NOCASE,
    [LastName] TEXT(50) COLLATE NOCASE,
    [Address1] TEXT(100) COLLATE NOCASE,
    [Address2] TEXT(100) COLLATE NOCASE,
    [Address3] TEXT(100) COLLATE NOCASE,
    [City] TEXT(100) COLLATE NOCASE,
    [County] TEXT(100) COLLATE NOCASE,
    [Postcode] TEXT(12) COLLATE NOCASE,
    [Phone] TEXT(20) COLLATE NOCASE,
    [Mobile] TEXT(20) COLLATE NOCASE,
    [Email] TEXT(100) COLLATE NOCASE,
    [Title] TEXT(20) COLLATE NOCASE,
    [DifferentAddress] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SuID] INT
);

CREATE TABLE [Invoice] (
    [InvNo] INTEGER PRIMARY KEY,
    [CUId] INT,
    [DateInv] DATE,
    [DateDue] DATE,
    [GoodsTotal] CURRENCY,
    [Other] CURRENCY,
    [InvoiceTotal] CURRENCY,
    [Payments] CURRENCY,
    [Balance] CURRENCY,
    [Paid] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [DatePaid] DATE,
    [Notes] TEXT(255) COLLATE NOCASE,
    [Comments] TEXT(255) COLLATE NOCASE,
    [Custom1] TEXT(50) COLLATE NOCASE,
    [Custom2] TEXT(50) COLLATE NOCASE,
    [Custom3] TEXT(50) COLLATE NOCASE,
    [Custom4] TEXT(50) COLLATE NOCASE,
    [InvTitle] TEXT(10) COLLATE NOCASE,
    [Template] TEXT(50) COLLATE NOCASE
);

CREATE TABLE [LineEntry] (
    [LineID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [InvNo] INT,
    [LineNo] INT,
    [Qty] INT,
    [Desc] TEXT(255) COLLATE NOCASE,
    [Price] CURRENCY,
    [Extension] CURRENCY
);

CREATE TABLE [Stock] (
    [StockId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [PartNo] TEXT(50) COLLATE NOCASE,
    [Description] TEXT(255) COLLATE NOCASE,
    [StockMin] INT,
    [StockNow] INT,
    [StockMax] INT,
    [DateRec] DATE,
    [Price] CURRENCY,
    [Trade] CURRENCY
);

-- Date, Status, Venue, Assessor and Disability are read only by ReportDisability.
CREATE TABLE [History] (
    [CUId] INT,
    [HistoryId] INTEGER PRIMARY KEY AUTOINCREMENT,
    [VisitDate] DATE,
    [VisitTime] TEXT(10) COLLATE NOCASE,
    [Type] TEXT(50) COLLATE NOCASE,
    [Title] TEXT(100) COLLATE NOCASE,
    [Description] TEXT(255) COLLATE NOCASE,
    [DateUpdated] DATE,
    [Flag] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [Lock] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [LastName] TEXT(100) COLLATE NOCASE,
    [Voucher] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    [SuID] INT,
    [Date] DATE,
    [Status] TEXT(50) COLLATE NOCASE,
    [Venue] TEXT(100) COLLATE NOCASE,
    [Assessor] TEXT(100) COLLATE NOCASE,
    [Disability] TEXT(100) COLLATE NOCASE
);

CREATE TABLE [Supplier] (
    [SUID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Title] TEXT(10) COLLATE NOCASE,
    [FirstName] TEXT(50) COLLATE NOCASE,
    [LastName] TEXT(50) COLLATE NOCASE,
    [Company] TEXT(100) COLLATE NOCASE,
    [Phone] TEXT(20) COLLATE NOCASE,
    [Mobile] TEXT(20) COLLATE NOCASE,
    [email] TEXT(100) COLLATE NOCASE,
    [OurRef] TEXT(20) COLLATE NOCASE,
    [DateCreated] DATE,
    [CreatedBy] TEXT(30) COLLATE NOCASE,
    [FolderPath] TEXT(100) COLLATE NOCASE,
    [Address1] TEXT(100) COLLATE NOCASE,
    [Address2] TEXT(100) COLLATE NOCASE,
    [Address3] TEXT(100) COLLATE NOCASE,
    [City] TEXT(100) COLLATE NOCASE,
    [County] TEXT(100) COLLATE NOCASE,
    [Postcode] TEXT(12) COLLATE NOCASE,
    [SendTo] INT,
    [SNotes] TEXT(100) COLLATE NOCASE,
    [DateUpdated] DATE,
    [DateLastContact] DATE,
    [Website] TEXT(100) COLLATE NOCASE,
    [Stop] BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0
);

CREATE TABLE [Notes] (
    [ID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Title] TEXT(100) COLLATE NOCASE,
    [Created] DATE,
    [Priority] TEXT(10) COLLATE NOCASE,
    [State] TEXT(10) COLLATE NOCASE,
    [User] TEXT(30) COLLATE NOCASE,
    [Content] TEXT COLLATE NOCASE,
    [XPos] INT,
    [YPos] INT,
    [XDim] INT,
    [YDim] INT
);

CREATE TABLE [Holiday] (
    [HolidayID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [HolidayDate] DATE
);

CREATE TABLE [Diary] (
    [DiaryID] INTEGER PRIMARY KEY AUTOINCREMENT,
    [DateAppt] DATE,
    [TimeAppt] TEXT(10) COLLATE NOCASE,
    [Person] TEXT(50) COLLATE NOCASE,
    [Data] TEXT(255) COLLATE NOCASE,
    [RRef] TEXT(50) COLLATE NOCASE,
    [DateUpdated] DATE,
    [BackColour] TEXT(20) COLLATE NOCASE,
    [CUId] INT
);

-- First run: the version this build expects, and one login, admin, with no password (Entry
-- hides the password box while the registry holds none) and every right.
INSERT INTO [Version] ([DBVersion], [DBDate]) VALUES (113, date('now') || ' 00:00:00');
INSERT INTO [Staff] ([UserName], [UserPassword], [FirstName], [LastName], [UserStatus],
    [CC], [EC], [VC], [CJ], [EJ], [VJ], [CP], [EP], [VP], [CI], [EI], [VI])
    VALUES ('admin', '', '', 'admin', 'Active', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);
