-- Data Loader repository (the SQL Server Compact file dlrepo.sdf), as SQL that SQLite runs.
-- install-repo.sh makes DLRepoInit.sdf (the empty template) and dlrepo.sdf from it.

-- One row per saved session (RunScheduleSession.LoadSessInfo, Form15, EditConnSettings).
CREATE TABLE sessions (
    SessionID integer PRIMARY KEY AUTOINCREMENT,
    SessionName nvarchar(100),
    SourceDBName nvarchar(20),
    TargetDBName nvarchar(20),
    SourceConnStr nvarchar(1000),
    TargetConnStr nvarchar(1000),
    SConnType nvarchar(20),
    DConnType nvarchar(20),
    SourceType nvarchar(20),
    TargetType nvarchar(20),
    SrcDBFPath nvarchar(255),
    DBFPath nvarchar(255),
    MySQLDestDBName nvarchar(128),
    FolderName nvarchar(255),
    FPattern nvarchar(255),
    FRename nvarchar(255),
    LogFileName nvarchar(255),
    RowBatchSize int,
    DefCmdTimeout int,
    TruncDel nchar(1),
    SaveErrRows nchar(1),
    MSSQL_Bulk nchar(1),
    MSSQL_CodePage nvarchar(20),
    MSSQL_WorkDir nvarchar(255),
    MSSQLIdIns nchar(1),
    MySQL_Bulk nchar(1),
    MySQL_BulkLoad nchar(1),
    MySQL_FKChecking int,
    Ora_Bulk nchar(1),
    IsTgtSQLDump nchar(1),
    DateCreated datetime,
    LastRunDate datetime,
    LastRunTime datetime,
    SessionError int
);

-- One row per table of a session (LoadTabInfo, ViewTables).
CREATE TABLE dltabs (
    SessionID int NOT NULL,
    TabId int NOT NULL,
    SourceTableName nvarchar(255),
    SourceOwnerName nvarchar(128),
    DestTableName nvarchar(255),
    DestOwnerName nvarchar(128),
    TableExists int,
    WhereCond ntext,
    LoadOption nvarchar(20),
    FirstTimeLoadOpt nvarchar(20),
    ErrAllowed int,
    JustUpdate nchar(1),
    DelRows nchar(1),
    ImpCons nchar(1),
    ImpInd nchar(1),
    ImpDefVal nchar(1),
    SCName1 nvarchar(128),
    DCName1 nvarchar(128),
    SCName2 nvarchar(128),
    DCName2 nvarchar(128),
    SCName3 nvarchar(128),
    DCName3 nvarchar(128),
    SCName4 nvarchar(128),
    DCName4 nvarchar(128),
    TrimTname nvarchar(255),
    FileName nvarchar(255),
    SFormat nvarchar(10),
    TextQ nvarchar(10),
    SFirstColLine int,
    TextDirDest nvarchar(255),
    DFormat nvarchar(10),
    FileFormat nvarchar(20),
    FileExt nvarchar(10),
    DFirstColLine int,
    DTextQ nvarchar(10),
    PRIMARY KEY (SessionID, TabId)
);

-- One row per column mapping of a session's table (LoadColInfo).
CREATE TABLE srcdcols (
    SessionID int NOT NULL,
    TabId int NOT NULL,
    TName nvarchar(255),
    Pos int,
    CPos int,
    SCName nvarchar(128),
    SCCount smallint,
    SDtype nvarchar(50),
    SWidth int,
    SScale smallint,
    SOrgDtype nvarchar(50),
    GenericDatatype nvarchar(50),
    DCName nvarchar(128),
    DCCount smallint,
    DDType nvarchar(50),
    DWidth int,
    DScale smallint,
    Ignor bit,
    SSelected smallint
);

-- SQL script target settings of a session whose IsTgtSQLDump is 'Y' (LoadSessInfo).
CREATE TABLE SQLDumpSessions (
    SessionID int PRIMARY KEY,
    SQLFName nvarchar(255),
    SQLFNameOpt nvarchar(20),
    LineBreak nvarchar(10),
    InsertComments nchar(1),
    CreateDatabase nchar(1),
    MySQLBulkInsert nchar(1),
    MySQLDBName nvarchar(128),
    MySQLTargetCharSet nvarchar(50),
    MySQLTargetDBEngine nvarchar(50),
    MySQLVersion nvarchar(20)
);

-- Type to create on each target for a source column (Module1.GetTgtDatatype): dbname is the source
-- kind, datatype the type name DLClass.GetDLSchema gives for it. Both are matched upper-cased.
CREATE TABLE dt_mapping (
    dbname nvarchar(20) NOT NULL,
    datatype nvarchar(50) NOT NULL,
    ORACLE_Datatype nvarchar(50),
    ACCESS_Datatype nvarchar(50),
    FOXPRO_Datatype nvarchar(50),
    MySQL_Datatype nvarchar(50),
    MSSQL_Datatype nvarchar(50),
    TEXT_Datatype nvarchar(50),
    PRIMARY KEY (dbname, datatype)
);

-- Columns: dbname, datatype, ORACLE, ACCESS, FOXPRO, MySQL, MSSQL, TEXT
-- ORACLE source
INSERT INTO dt_mapping VALUES ('ORACLE', 'Number', 'Number', 'Double', 'Double', 'Decimal', 'Numeric', 'Double');
INSERT INTO dt_mapping VALUES ('ORACLE', 'Varchar2', 'Varchar2', 'Text', 'Character', 'Varchar', 'varchar', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'NVarchar2', 'NVarchar2', 'Text', 'Character', 'NVarchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'NVarchar', 'NVarchar2', 'Text', 'Character', 'NVarchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'Char', 'Char', 'Text', 'Character', 'Char', 'char', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'NChar', 'NChar', 'Text', 'Character', 'NChar', 'nchar', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'CLOB', 'CLOB', 'Memo', 'Memo', 'LongText', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'NCLOB', 'NCLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'Date', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('ORACLE', 'BLOB', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'RAW', 'RAW', 'Binary', 'General', 'VarBinary', 'varbinary', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'LongRaw', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'BFile', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('ORACLE', 'BinaryDouble', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('ORACLE', 'BinaryFloat', 'Number', 'Single', 'Double', 'Double', 'real', 'Double');

-- ACCESS source
INSERT INTO dt_mapping VALUES ('ACCESS', 'Text', 'Varchar2', 'Text', 'Character', 'Varchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Memo', 'CLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('ACCESS', 'LongText', 'CLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Short', 'Number', 'Integer', 'Integer', 'SmallInt', 'smallint', 'Integer');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Long', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Integer', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('ACCESS', 'UnsignedTinyInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'tinyint', 'Integer');
INSERT INTO dt_mapping VALUES ('ACCESS', 'TinyInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'tinyint', 'Integer');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Single', 'Number', 'Single', 'Double', 'Double', 'real', 'Double');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Numeric', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Decimal', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Currency', 'Number', 'Currency', 'Currency', 'Double', 'money', 'Currency');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Date', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('ACCESS', 'DateTime', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Boolean', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Bit', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');
INSERT INTO dt_mapping VALUES ('ACCESS', 'Binary', 'RAW', 'Binary', 'General', 'VarBinary', 'varbinary', 'Text');
INSERT INTO dt_mapping VALUES ('ACCESS', 'LongBinary', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('ACCESS', 'GUID', 'CLOB', 'Memo', 'Memo', 'LongText', 'uniqueidentifier', 'Text');

-- FOXPRO source
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Char', 'Char', 'Text', 'Character', 'Char', 'char', 'Text');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Varchar', 'Varchar2', 'Text', 'Character', 'Varchar', 'varchar', 'Text');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Memo', 'CLOB', 'Memo', 'Memo', 'LongText', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Integer', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Numeric', 'Number', 'Double', 'Numeric', 'Decimal', 'Numeric', 'Double');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Float', 'Number', 'Double', 'Numeric', 'Decimal', 'Numeric', 'Double');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Double', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Currency', 'Number', 'Currency', 'Currency', 'Double', 'money', 'Currency');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Logical', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'Date', 'Date', 'DateTime', 'Date', 'Date', 'datetime', 'Date');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'DateTime', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'General', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'CharBinary', 'RAW', 'Binary', 'General', 'VarBinary', 'varbinary', 'Text');
INSERT INTO dt_mapping VALUES ('FOXPRO', 'VarBinary', 'RAW', 'Binary', 'General', 'VarBinary', 'varbinary', 'Text');

-- MYSQL source
INSERT INTO dt_mapping VALUES ('MYSQL', 'VarChar', 'Varchar2', 'Text', 'Character', 'Varchar', 'varchar', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Char', 'Char', 'Text', 'Character', 'Char', 'char', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'TinyText', 'CLOB', 'Memo', 'Memo', 'TinyText', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Text', 'CLOB', 'Memo', 'Memo', 'Text', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'MediumText', 'CLOB', 'Memo', 'Memo', 'MediumText', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'LongText', 'CLOB', 'Memo', 'Memo', 'LongText', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Boolean', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');
INSERT INTO dt_mapping VALUES ('MYSQL', 'TinyInt', 'Number', 'Integer', 'Integer', 'TinyInt', 'smallint', 'Integer');
INSERT INTO dt_mapping VALUES ('MYSQL', 'SmallInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'smallint', 'Integer');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Integer', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('MYSQL', 'BigInt', 'Number', 'Double', 'Double', 'BigInt', 'bigint', 'Long');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Decimal', 'Number', 'Double', 'Numeric', 'Decimal', 'Numeric', 'Double');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Float', 'Number', 'Single', 'Double', 'Float', 'real', 'Double');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Double', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Date', 'Date', 'DateTime', 'Date', 'Date', 'datetime', 'Date');
INSERT INTO dt_mapping VALUES ('MYSQL', 'DateTime', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Timestamp', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Time', 'Date', 'DateTime', 'DateTime', 'Time', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Bit', 'Number', 'YesNo', 'Logical', 'Bit', 'bit', 'Boolean');
INSERT INTO dt_mapping VALUES ('MYSQL', 'TinyBlob', 'BLOB', 'Binary', 'General', 'TinyBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Blob', 'BLOB', 'Binary', 'General', 'Blob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'MediumBlob', 'BLOB', 'Binary', 'General', 'MediumBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'LongBlob', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('MYSQL', 'Guid', 'CLOB', 'Memo', 'Memo', 'LongText', 'uniqueidentifier', 'Text');

-- MSSQL source
INSERT INTO dt_mapping VALUES ('MSSQL', 'varchar', 'Varchar2', 'Text', 'Character', 'Varchar', 'varchar', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'nvarchar', 'NVarchar2', 'Text', 'Character', 'NVarchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'char', 'Char', 'Text', 'Character', 'Char', 'char', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'nchar', 'NChar', 'Text', 'Character', 'NChar', 'nchar', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'text', 'CLOB', 'Memo', 'Memo', 'LongText', 'text', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'ntext', 'NCLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'bit', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');
INSERT INTO dt_mapping VALUES ('MSSQL', 'tinyint', 'Number', 'Integer', 'Integer', 'SmallInt', 'tinyint', 'Integer');
INSERT INTO dt_mapping VALUES ('MSSQL', 'smallint', 'Number', 'Integer', 'Integer', 'SmallInt', 'smallint', 'Integer');
INSERT INTO dt_mapping VALUES ('MSSQL', 'int', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('MSSQL', 'bigint', 'Number', 'Double', 'Double', 'BigInt', 'bigint', 'Long');
INSERT INTO dt_mapping VALUES ('MSSQL', 'decimal', 'Number', 'Double', 'Numeric', 'Decimal', 'Numeric', 'Double');
INSERT INTO dt_mapping VALUES ('MSSQL', 'numeric', 'Number', 'Double', 'Numeric', 'Decimal', 'Numeric', 'Double');
INSERT INTO dt_mapping VALUES ('MSSQL', 'float', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('MSSQL', 'real', 'Number', 'Single', 'Double', 'Double', 'real', 'Double');
INSERT INTO dt_mapping VALUES ('MSSQL', 'money', 'Number', 'Currency', 'Currency', 'Double', 'money', 'Currency');
INSERT INTO dt_mapping VALUES ('MSSQL', 'datetime', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('MSSQL', 'binary', 'RAW', 'Binary', 'General', 'Binary', 'binary', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'varbinary', 'RAW', 'Binary', 'General', 'VarBinary', 'varbinary', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'image', 'BLOB', 'Binary', 'General', 'LongBlob', 'image', 'Text');
INSERT INTO dt_mapping VALUES ('MSSQL', 'uniqueidentifier', 'Varchar2', 'Text', 'Character', 'Char', 'uniqueidentifier', 'Text');

-- TEXT source
INSERT INTO dt_mapping VALUES ('TEXT', 'VarWChar', 'Varchar2', 'Text', 'Character', 'Varchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('TEXT', 'WChar', 'Varchar2', 'Text', 'Character', 'Varchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('TEXT', 'LongVarWChar', 'CLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('TEXT', 'UnsignedTinyInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'tinyint', 'Integer');
INSERT INTO dt_mapping VALUES ('TEXT', 'SmallInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'smallint', 'Integer');
INSERT INTO dt_mapping VALUES ('TEXT', 'Integer', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('TEXT', 'Single', 'Number', 'Single', 'Double', 'Double', 'real', 'Double');
INSERT INTO dt_mapping VALUES ('TEXT', 'Double', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('TEXT', 'Numeric', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('TEXT', 'Currency', 'Number', 'Currency', 'Currency', 'Double', 'money', 'Currency');
INSERT INTO dt_mapping VALUES ('TEXT', 'Date', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('TEXT', 'Boolean', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');

-- TEXTPOLL source
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'VarWChar', 'Varchar2', 'Text', 'Character', 'Varchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'WChar', 'Varchar2', 'Text', 'Character', 'Varchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'LongVarWChar', 'CLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'UnsignedTinyInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'tinyint', 'Integer');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'SmallInt', 'Number', 'Integer', 'Integer', 'SmallInt', 'smallint', 'Integer');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Integer', 'Number', 'Long', 'Integer', 'Integer', 'Int', 'Integer');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Single', 'Number', 'Single', 'Double', 'Double', 'real', 'Double');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Double', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Numeric', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Currency', 'Number', 'Currency', 'Currency', 'Double', 'money', 'Currency');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Date', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('TEXTPOLL', 'Boolean', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');

-- EXCEL source
INSERT INTO dt_mapping VALUES ('EXCEL', 'VarWChar', 'Varchar2', 'Text', 'Character', 'Varchar', 'nvarchar', 'Text');
INSERT INTO dt_mapping VALUES ('EXCEL', 'LongVarWChar', 'CLOB', 'Memo', 'Memo', 'LongText', 'ntext', 'Text');
INSERT INTO dt_mapping VALUES ('EXCEL', 'Double', 'Number', 'Double', 'Double', 'Double', 'float', 'Double');
INSERT INTO dt_mapping VALUES ('EXCEL', 'Currency', 'Number', 'Currency', 'Currency', 'Double', 'money', 'Currency');
INSERT INTO dt_mapping VALUES ('EXCEL', 'Date', 'Date', 'DateTime', 'DateTime', 'DateTime', 'datetime', 'DateTime');
INSERT INTO dt_mapping VALUES ('EXCEL', 'Boolean', 'Number', 'YesNo', 'Logical', 'TinyInt', 'bit', 'Boolean');
