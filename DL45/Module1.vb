Imports System.Runtime.InteropServices
Imports System.Text
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Holds the program-wide state that the data loader's forms share: the source and target database
''' kinds (SDB, DDB_Renamed), connection strings, table and column arrays, and the edition and
''' row-limit settings. Type names travel in two steps. RetType turns numeric column type codes into
''' names, and ConvertDtype or GetTgtDatatype turns those names into the native type names of the
''' chosen engine. MyMain must run first. It reads and decrypts the license line, sets DLEdition,
''' MaxRowsLimit and RepConnection, and then either runs a scheduled session named on the command
''' line or shows a splash form. The remaining routines show the source or target form that matches
''' SDB or DDB_Renamed, split and rename files, measure elapsed time and encrypt saved passwords for
''' the current user.
''' </summary>
Module Module1
    ''' <summary>
    ''' One-letter edition code. MyMain sets "T", "S", "P" or "E" from the license, and
    ''' GetDLEditionFromSno can also return a digit "1" to "4". The other routines read it without
    ''' changing it.
    ''' </summary>
    Public DLEdition As String = "E"

    ''' <summary>
    ''' MyMain sets this row cap together with LimitMsg: 50 for "T", 100000 for "S" and 1000000 for
    ''' "P". For "E" it is left at whatever value it already holds, which is 0 unless something else
    ''' assigned it.
    ''' </summary>
    Public MaxRowsLimit As Integer
    Public LimitMsg As String
    ''' <summary>
    ''' ANSI entry point of the shell API. ShowDLHelp uses it to open the help file with its default
    ''' handler.
    ''' </summary>
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer,
                      ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String,
                      ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Public Const SW_NORMAL As Integer = 1
    Public Const SW_SHOWNORMAL As Integer = 1
    ' Global Variable --- Module8
    Private DES As New Security.Cryptography.TripleDESCryptoServiceProvider
    ''' <summary>
    ''' DES and MD5 are shared by Decrypt and MD5Hash. Decrypt sets DES.Key and DES.Mode again on
    ''' every call, so no earlier call's key carries over.
    ''' </summary>
    Private MD5 As New Security.Cryptography.MD5CryptoServiceProvider

    ''' <summary>
    ''' MyMain sets this to True whenever any command-line argument is present, and the splash form
    ''' is then skipped.
    ''' </summary>
    Public DLR As Boolean = False
    ''' <summary>
    ''' Default number of errors allowed. MyMain replaces it with the Err_Allowed setting when that
    ''' setting is above zero.
    ''' </summary>
    Public G_ErrAllowed As Integer = 100
    ''' <summary>
    ''' MyMain sets this to the marker text "&lt;Skip&gt;", which stands in the column lists for a
    ''' column that is not loaded.
    ''' </summary>
    Public SkipColumn As String

    ' Target Dir
    ' Global Variable --- Module27
    Public Structure DLColumns
        ''' <summary>
        ''' One entry per column of a table. TabId links it to its table, and Pos gives its place in
        ''' the column order.
        ''' </summary>
        Dim TabId As Double
        Dim TabName As String
        Dim ColCount As Short
        Dim Name As String
        Dim Datatype As String
        Dim GenericDatatype As String '28 aug 2009
        Dim ColWidth As Integer
        Dim ColNumwidth As Integer
        Dim ColNumPrec As Integer
        Dim Selected As Integer ' 0 indicates NO
        Dim Pos As Integer
    End Structure
    ' Values are the indexes of Form1's SOpt/DOpt option buttons for each kind.
    Public Enum DLDB As Short
        ''' <summary>
        ''' GetDBFromNum maps license digits onto these values. No member uses 5.
        ''' </summary>
        ORACLE = 0
        ACCESS = 1
        FoxPro = 2
        MYSQL = 3
        MSSQL = 4
        TEXT = 6
        TEXTPOLL = 7
    End Enum
    ''' <summary>
    ''' CloseSession shows NavForm only when this is False.
    ''' </summary>
    Public Editing As Boolean
    Public SessionID As Integer
    Public SessionName As String
    Public SessionLogFname As String
    Public IsIndEdition As Boolean
    Public ProductName As String
    ''' <summary>
    ''' MyMain first fills SrcNum and TgtNum with the digits at positions 13 and 14 of the decrypted
    ''' license. When the two digits differ, it replaces them with DLDB values through GetDBFromNum.
    ''' </summary>
    Public SrcNum As Short
    Public TgtNum As Short
    Public SQLDump As Boolean   ' Flag for Source to SQL File
    Public IgnoreColMapErr As Boolean ' Flag to Ignore Column Mapping Error
    Public DLShowOutput As Boolean
    Public DLHelpFile As String
    ''' <summary>
    ''' "OLEDB" by default. GetTgtDatatype also checks this for "ODBC" and "ODAC".
    ''' </summary>
    Public SConnType As String = "OLEDB"
    Public DConnType As String = "OLEDB"

    ' Global Variable --- Module5
    Public ODBCList() As String
    ''' <summary>
    ''' One ODBC data source name with its driver name. DSNList holds the full list.
    ''' </summary>
    Structure DSNType
        Dim DSNName As String
        Dim DRVName As String
    End Structure
    Public DSNList() As DSNType
    Public SConn As String
    Public DConn As String

    ' Global Variable --- Module23
    Structure IndRows
        ''' <summary>
        ''' Pairs a row number with its text.
        ''' </summary>
        Dim RowNum As Short
        Dim VText As String
    End Structure

    ' Global Variable --- Module10
    Public SDB As String
    ''' <summary>
    ''' Target kind as a string compared case-sensitively, for example "MySQL" and "MSSQL" but
    ''' "ORACLE" and "ACCESS". GetTgtDatatype also uses it as the prefix of a dt_mapping column
    ''' name, so it must match one of those column names.
    ''' </summary>
    Public DDB_Renamed As String
    Public IsODBCSrc As Boolean
    Public MySQLSrcDB As String
    Public MySQLDestDB As String
    Public PostgSrcDB As String
    Public PostgDestDB As String
    Public MSSQLSrcCE As Boolean = False
    Public MSSQLTgtCE As Boolean = False
    Public MSSQLSrcDB As String
    Public MSSQLDestDB As String
    Public MSSQLDestSchema As String
    Public MSSQLDestVer As String
    ''' <summary>
    ''' Cancel flags that other code sets and checks while a session or table is loading.
    ''' </summary>
    Public CancelSession As Boolean
    Public CancelTable As Boolean
    Public OrclOwner As String
    ''' <summary>
    ''' Root data folder under the user's local application data. MyMain points RepConnection at
    ''' dlrepo.sdf inside it.
    ''' </summary>
    Public DLFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\TalnoNia"
    ''' <summary>
    ''' Log folder kept inside DLFolder.
    ''' </summary>
    Public DLLogFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\TalnoNia\Data Loader Logs"

    ' Global Variable --- Module7
    Structure SQLDumpSettings
        ''' <summary>
        ''' Settings used when the source is written to a SQL file instead of a live target
        ''' (SQLDump).
        ''' </summary>
        Dim SQLFName As String
        Dim SQLFNameOpt As String
        Dim LineBreak As String
        Dim InsertComments As Boolean
        Dim MySQLDBName As String
        Dim CreateDatabase As Boolean
        Dim MySQLVersion As String
        Dim MySQLTargetDBEngine As String
        Dim MySQLTargetCharSet As String
        Dim MySQLBulkInsert As Boolean
    End Structure
    ' Global Variable --- Module2
    Public UseOraBulkMode As String = "N"   ' By default
    ''' <summary>
    ''' "Y"/"N" style flags with their default values. MySQLFKCheck is numeric and starts at 1.
    ''' </summary>
    Public UseMySQLBulkMode As String = "N" ' By Default - 7 Dec 2011
    Public MySQLFKCheck As Integer = 1 ' By Default - 3 Jan 2012
    Public EnableMSSQLIdIns As String = "N" ' Enable Idenity - 4 Mar 2014
    Public ConvertViewsFlag As Boolean = False
    Public SQLDumpViews As Boolean = False

    ' Global Variable --- Module20
    Structure DLTabs
        ''' <summary>
        ''' One entry per table in a session, holding the load options, the text-file settings and
        ''' the column-name pairs for that table.
        ''' </summary>
        Dim TabId As Short
        Dim TableName As String
        Dim OwnName As String
        Dim WhereCond As String
        Dim LoadOpt As String
        Dim TableExists As Boolean
        Dim OnlyTabName As String
        Dim FirstTimeLoadOpt As String
        ' Global Variable --- Module8
        Dim ColHeader As Short
        ' Global Variable --- Module9
        Dim DelimChar As String
        ' Global Variable --- Module10
        Dim TextQualifier As String
        Dim SourceTextDir As String
        Dim DTextQ As String
        ' Global Variable --- Module11
        Public SCName1 As String
        ''' <summary>
        ''' Source and target column name pairs kept for each table.
        ''' </summary>
        Public DCName1 As String
        ' Global Variable --- Module12
        Public SCName2 As String
        Public DCName2 As String
        ' Global Variable --- Module13
        Public SCName3 As String ' 06 May 2011
        Public DCName3 As String ' 06 May 2011
        Public SCName4 As String ' 06 May 2011
        Public DCName4 As String ' 06 May 2011
        ''' <summary>
        ''' These per-table options have the same names as the module-level defaults declared after
        ''' this structure.
        ''' </summary>
        Dim JustUpdate As String  ' 05 Sep 2010
        Dim DelRows As String  '05 Sep 2010
        Dim ImpCons As String
        Dim ImpInd As String ' 14 Sep 2010
        Dim TabCreated As String
        Dim ImpDefVal As String
        Dim ErrAllowed As Integer
    End Structure
    ''' <summary>
    ''' Module-level defaults, all "N" apart from TruncDel. The DLTabs entries have their own fields
    ''' with the same names.
    ''' </summary>
    Public JustUpdate As String = "N"
    Public DelRows As String = "N"
    ''' <summary>
    ''' Defaults to "D".
    ''' </summary>
    Public TruncDel As String = "D"
    Public SaveErrRows As String = "N"
    ''' <summary>
    ''' Table arrays. STabs and DTabs hold the source and target tables of the current session, and
    ''' FirstDLTabs is tied to FSesId, which MyMain resets to 0.
    ''' </summary>
    Public FirstDLTabs() As DLTabs
    Public FSesId As Integer
    Public STabs() As DLTabs
    Public DTabs() As DLTabs
    Public SSql As String
    Public Scols() As DLColumns
    Public Dcols() As DLColumns
    ''' <summary>
    ''' The remaining fields hold session-wide SQL and text-file settings: formats, qualifiers,
    ''' whether the first line holds column names, and the target directory.
    ''' </summary>
    Public STabSql As Short
    Public TrimTname As String
    ' Global Variable --- Module9
    Public FileName As String
    Public SFormat As String
    Public TextQ As String
    Public SFirstColLine As Boolean
    Public DFormat As String
    Public FileFormat As String
    Public FileExt As String
    ' Target Dir
    Public TextDirDest As String
    ''' <summary>
    ''' Whether the first line of the target text file holds the column names.
    ''' </summary>
    Public DFirstColLine As Boolean
    ' Global Variable --- Module10
    Public DQ As String
    ''' <summary>
    ''' Target text qualifier. MyMain sets DQ to the double-quote character.
    ''' </summary>
    Public DTextQ As String
    Public FPattern As String
    Public FRename As String
    ' Global Variable --- Module11
    Public FolderName_V As String

    ' Global Variable --- Module5
    Function RetType(ByVal dt As Integer) As String
        ' Maps numeric column type codes in the ADO DataTypeEnum numbering to names such as
        ' "Varchar" (200) or "Integer" (3). The other converters take these names as input. Codes
        ' not listed give "".
        Dim DT_String As String = ""

        Select Case dt
            Case 20 : DT_String = "BigInt"
            Case 128 : DT_String = "Binary"
            Case 11 : DT_String = "Boolean"
            Case 8 : DT_String = "BSTR"
            Case 136 : DT_String = "Chapter"
            Case 129 : DT_String = "Char"
            Case 6 : DT_String = "Currency"
            Case 7 : DT_String = "Date"
            Case 133 : DT_String = "DBDate"
            Case 134 : DT_String = "DBTime"
            Case 135 : DT_String = "DBTimeStamp"
            Case 14 : DT_String = "Decimal"
            Case 5 : DT_String = "Double"
            Case 0 : DT_String = "Empty"
            Case 10 : DT_String = "Error"
            Case 64 : DT_String = "FileTime"
            Case 72 : DT_String = "GUID"
            Case 9 : DT_String = "IDispatch"
            Case 3 : DT_String = "Integer"
            Case 13 : DT_String = "IUnknown"
            Case 205 : DT_String = "LongVarBinary"
            Case 201 : DT_String = "LongVarChar"
            Case 203 : DT_String = "LongVarWChar"
            Case 131 : DT_String = "Numeric"
            Case 138 : DT_String = "PropVariant"
            Case 4 : DT_String = "Single"
            Case 2 : DT_String = "SmallInt"
            Case 16 : DT_String = "TinyInt"
            Case 21 : DT_String = "UnsignedBigInt"
            Case 19 : DT_String = "UnsignedInt"
            Case 18 : DT_String = "UnsignedSmallInt"
            Case 17 : DT_String = "UnsignedTinyInt"
            Case 132 : DT_String = "UserDefined"
            Case 204 : DT_String = "VarBinary"
            Case 200 : DT_String = "Varchar"
            Case 12 : DT_String = "Variant"
            Case 139 : DT_String = "VarNumeric"
            Case 202 : DT_String = "VarWchar"
            Case 130 : DT_String = "Wchar"
        End Select

        RetType = DT_String
    End Function
    ''' <summary>
    ''' Builds a size text from a type name. "Numeric" gives precision and scale joined by a comma,
    ''' and because Str puts a leading space before positive numbers, NumPc 10 with NumScal 2 gives
    ''' " 10, 2". "Char" gives the defined size, "Date" gives "7" and any other name gives "".
    ''' </summary>
    Function RetSize(ByVal TypeName_Renamed As String, ByVal Definedsize As Double, ByVal NumScal As Short, ByVal NumPc As Short) As String
        If Trim(TypeName_Renamed) = "Numeric" Then
            RetSize = Str(NumPc) & "," & Str(NumScal)
        Else
            If Trim(TypeName_Renamed) = "Char" Then
                ' The Double is converted to a string through the function's String return type,
                ' so a size of 50 becomes "50".
                RetSize = Definedsize
            Else
                If Trim(TypeName_Renamed) = "Date" Then
                    RetSize = 7
                Else
                    RetSize = ""
                End If
            End If
        End If
    End Function

    ' Global Variable --- Module24
    Function GetAccType(ByVal dt As String) As String
        ' Access column types for the names RetType produces. Any name not listed gives "".
        Dim DT_String As String = ""

        Select Case dt
            Case "LongVarBinary", "VarBinary", "Binary" : DT_String = "Binary"
            Case "Boolean" : DT_String = "Boolean"
            ' Access's Integer is 16-bit and its Long is 32-bit. That is why SmallInt maps to
            ' Integer and Integer maps to Long.
            Case "SmallInt", "UnsignedTinyInt" : DT_String = "Integer"
            Case "Currency" : DT_String = "Currency"
            Case "Date", "DBTimeStamp", "DBDate", "DBTime" : DT_String = "DateTime"
            ' The unsigned and 64-bit integer types have no Access integer type wide enough for
            ' them, so they become Double.
            Case "Double", "Numeric", "VarNumeric", "UnsignedInt", "UnsignedBigInt", "BigInt" : DT_String = "Double"
            Case "Integer", "GUID", "UnsignedSmallInt" : DT_String = "Long"
            Case "LongVarWChar", "LongVarChar" : DT_String = "Memo"
            Case "Single", "TinyInt" : DT_String = "Single"
            Case "VarWchar", "Wchar", "Varchar", "Char" : DT_String = "Text"
        End Select

        GetAccType = DT_String
    End Function
    ''' <summary>
    ''' FoxPro column types for the names RetType produces. Any name not listed gives "".
    ''' </summary>
    Function GetFoxDtype(ByVal fdtype As String) As String
        Dim DT_String As String = ""

        Select Case fdtype
            Case "Numeric" : DT_String = "Numeric"
            Case "Char", "Wchar", "VarWchar", "Varchar" : DT_String = "Character"
            Case "Currency" : DT_String = "Currency"
            Case "Date", "DBDate", "DBTime" : DT_String = "DateTime"
            Case "DBTimeStamp" : DT_String = "DateTime"
            Case "Double", "VarNumeric" : DT_String = "Double"
            Case "Integer", "SmallInt", "UnsignedTinyInt", "TinyInt", "UnsignedInt" : DT_String = "Integer"
            Case "Boolean" : DT_String = "Logical"
            ' GUID values are stored as text in a Memo field.
            Case "LongVarChar", "LongVarWChar", "GUID" : DT_String = "Memo"
            Case "LongVarBinary" : DT_String = "General"
            Case "Binary", "VarBinary" : DT_String = "General"
            Case "Single" : DT_String = "Double" 'Single data type is Not supported in FOxpro, Only Double
        End Select

        GetFoxDtype = DT_String
    End Function
    ''' <summary>
    ''' Oracle column types for the names RetType produces. All numeric kinds become Number. Any
    ''' name not listed gives "".
    ''' </summary>
    Function GetOrclDtype(ByVal ODType As String) As String
        Dim DT_String As String = ""

        Select Case ODType
            Case "Numeric", "VarNumeric" : DT_String = "Number"
            Case "Char", "Wchar", "VarWchar", "Varchar" : DT_String = "Varchar2"
            Case "Currency" : DT_String = "Number"
            Case "Date", "DBDate", "DBTime" : DT_String = "Date"
            Case "DBTimeStamp" : DT_String = "Date"
            Case "Double" : DT_String = "Number"
            Case "Integer", "SmallInt", "UnsignedTinyInt", "TinyInt", "GUID", "UnsignedInt", "UnsignedSmallInt", "UnsignedBigInt", "BigInt" : DT_String = "Number"
            ' Boolean has no Oracle column type of its own, so it is stored as text.
            Case "Boolean" : DT_String = "Varchar2"
            Case "LongVarChar", "LongVarWChar" : DT_String = "CLOB"
            Case "LongVarBinary" : DT_String = "BLOB"
            Case "Binary", "VarBinary" : DT_String = "BLOB"
            Case "Single" : DT_String = "Number"
        End Select

        GetOrclDtype = DT_String

    End Function
    ''' <summary>
    ''' MySQL column types. Besides the names RetType produces, this also accepts native names such
    ''' as "Real", "NChar", "Int", "Image" and "Decimal". Paired spellings like "Varchar"/"VarChar"
    ''' let either one match under a case-sensitive comparison. Any name not listed gives "".
    ''' </summary>
    Function GetMysqlDtype(ByVal MDType As String) As String
        Dim DT_String As String = ""

        Select Case MDType
            Case "Numeric", "VarNumeric" : DT_String = "Decimal"
            Case "Real" : DT_String = "Float"
            Case "Char", "Wchar" : DT_String = "Char"
            Case "Varchar", "VarChar" : DT_String = "Varchar"
            Case "NChar" : DT_String = "NChar"
            Case "NVarChar", "VarWchar" : DT_String = "NVarChar"
            Case "Currency" : DT_String = "Double"
            Case "Date", "DBDate", "DBTime", "DBTime'", "DateTime" : DT_String = "DateTime"
            Case "Time" : DT_String = "Time"
            Case "DBTimeStamp" : DT_String = "TimeStamp"
            Case "Double" : DT_String = "Double"
            Case "Integer", "UnsignedInt", "Int" : DT_String = "Integer"
            Case "BigInt", "UnsignedBigInt" : DT_String = "BigInt"
            Case "SmallInt", "UnsignedSmallInt" : DT_String = "SmallInt"
            Case "TinyInt", "UnsignedTinyInt" : DT_String = "TinyInt"
            Case "Bit" : DT_String = "Bit"
            Case "Boolean" : DT_String = "BOOL"
            Case "Text", "NText" : DT_String = "Text"
            Case "LongVarChar", "LongVarWChar", "GUID" : DT_String = "LongText"
            Case "LongVarBinary", "Image" : DT_String = "LongBLOB"
            Case "Binary" : DT_String = "BLOB"
            Case "VarBinary" : DT_String = "LongBLOB"
            Case "Single" : DT_String = "Float"
            Case "Decimal" : DT_String = "Decimal"
        End Select

        GetMysqlDtype = DT_String

    End Function
    ''' <summary>
    ''' SQL Server column types, accepting both the RetType names and native names. Any name not
    ''' listed gives "".
    ''' </summary>
    Function GetMSSQLDtype(ByVal MDType As String) As String
        Dim DT_String As String = ""
        Select Case MDType
            Case "Binary" : DT_String = "binary"
            Case "Boolean" : DT_String = "bit"
            Case "Char" : DT_String = "char"
            Case "DBTimeStamp", "Date", "DBDate", "DBTime", "DBTime'", "DateTime" : DT_String = "datetime"
            Case "Decimal" : DT_String = "decimal"
            Case "Numeric" : DT_String = "Numeric"
            Case "Double" : DT_String = "float"
            Case "LongVarBinary", "Image" : DT_String = "image"
            ' TinyInt goes to Int while UnsignedTinyInt goes to tinyint, because SQL Server's
            ' tinyint only holds 0 to 255.
            Case "Integer", "UnsignedInt", "TinyInt", "Int" : DT_String = "Int"
            Case "UnsignedBigInt", "BigInt" : DT_String = "bigint"
            Case "Currency" : DT_String = "money"
            Case "Wchar", "WChar", "NChar" : DT_String = "nchar"
            Case "LongVarWChar", "NText" : DT_String = "ntext"
            Case "VarNumeric" : DT_String = "numeric"
            Case "VarWchar", "VarWChar", "NVarChar" : DT_String = "nvarchar"
            Case "Single", "Real" : DT_String = "real"
            Case "SmallInt", "UnsignedSmallInt" : DT_String = "smallint"
            Case "LongVarChar", "Variant", "Text" : DT_String = "text"
            Case "UnsignedTinyInt" : DT_String = "tinyint"
            Case "Bit" : DT_String = "Bit"
            Case "GUID", "Guid", "UniqueIdentifier" : DT_String = "uniqueidentifier"
            Case "VarBinary" : DT_String = "varbinary"
            Case "Varchar", "VarChar" : DT_String = "varchar"
        End Select

        GetMSSQLDtype = DT_String

    End Function
    ''' <summary>
    ''' Chooses a converter by DS. "SOURCE" uses SDB and "DEST" uses DDB_Renamed, and any other DS,
    ''' or any kind not listed such as "TEXT" or "EXCEL", returns Dtype unchanged. For example,
    ''' "DEST" with ORACLE and "Boolean" gives "Varchar2".
    ''' </summary>
    Function ConvertDtype(ByVal Dtype As String, ByVal DS As String) As String
        If DS = "SOURCE" Then
            If SDB = "ACCESS" Then
                ConvertDtype = GetAccType(Dtype)
            ElseIf SDB = "FOXPRO" Then
                ConvertDtype = GetFoxDtype(Dtype)
            ElseIf SDB = "ORACLE" Then
                ConvertDtype = GetOrclDtype(Dtype)
            ElseIf SDB = "MySQL" Then
                ConvertDtype = GetMysqlDtype(Dtype)
            ElseIf SDB = "MSSQL" Then
                ConvertDtype = GetMSSQLDtype(Dtype)
            Else
                ConvertDtype = Dtype
            End If
        ElseIf DS = "DEST" Then
            If DDB_Renamed = "ACCESS" Then
                ConvertDtype = GetAccType(Dtype)
            ElseIf DDB_Renamed = "FOXPRO" Then
                ConvertDtype = GetFoxDtype(Dtype)
            ElseIf DDB_Renamed = "ORACLE" Then
                ConvertDtype = GetOrclDtype(Dtype)
            ElseIf DDB_Renamed = "MySQL" Then
                ConvertDtype = GetMysqlDtype(Dtype)
            ElseIf DDB_Renamed = "MSSQL" Then
                ConvertDtype = GetMSSQLDtype(Dtype)
            Else
                ConvertDtype = Dtype
            End If
        Else
            ConvertDtype = Dtype
        End If
    End Function

    ' Global Variable --- Module2   
    Function GetTgtDatatype(ByVal DT As String, Optional ByVal GenericDT As String = "") As String
        ' Target Date Conversion
        Dim TgtDT As String = DT
        ' Target type for one column, read from the dt_mapping table in the local repository and
        ' then adjusted by the rules below. For example, an ORACLE source over OLEDB with
        ' GenericDT "VarNumeric" and an MSSQL target gives "Float", whatever the table says.
        Dim Myobj As New DLClass
        Dim rsMap As System.Data.IDataReader
        Dim MyString As String
        ' Finds the row whose dbname is SDB and whose datatype is DT, comparing both in upper
        ' case. Single quotes inside the values are doubled so they stay inside the literals.
        MyString = "select " & DDB_Renamed & "_Datatype from dt_mapping where upper(dbname)='" & Replace(UCase(SDB), "'", "''") & "' and upper(datatype)='" & Replace(UCase(DT), "'", "''") & "'"
        Myobj.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        rsMap = Myobj.GetReader(MyString)
        ' The result of Read is not checked. When no row matches, Item(0) raises an error, the
        ' Catch block swallows it, and TgtDT keeps the incoming DT.
        rsMap.Read()
        Try
            TgtDT = rsMap.Item(0).ToString
        Catch ex As Exception
        End Try
        ' For Source Oracle and Numeric, Varnumeric default datatype should be double rather than Decimal
        If SDB = "ORACLE" Or SDB = "TEXT" Or SDB = "TEXTPOLL" Then
            If SConnType = "OLEDB" Or SConnType = "ODBC" Then
                If UCase(GenericDT) = "VARNUMERIC" Or UCase(GenericDT) = "DOUBLE" Then
                    If DDB_Renamed = "MySQL" Then
                        TgtDT = "Double"
                    ElseIf DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
                        TgtDT = "Float"
                    End If
                End If
            ElseIf SConnType = "ODAC" Then
                ' Over ODAC, the same numeric-to-floating rule keys on GenericDT "DECIMAL"
                ' instead.
                If UCase(GenericDT) = "DECIMAL" Then
                    If DDB_Renamed = "MySQL" Then
                        TgtDT = "Double"
                    ElseIf DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
                        TgtDT = "Float"
                    End If
                End If
            End If
        End If
        ' This runs after the mapping and the overrides, so an Access target never receives
        ' "Boolean".
        If DDB_Renamed = "ACCESS" And UCase(Trim(TgtDT)) = "BOOLEAN" Then
            TgtDT = "YesNo"
        End If
        ' The reader and the connection are closed only on this path. An exception from
        ' OpenConnection or GetReader leaves the function before it reaches here.
        rsMap.Close()
        rsMap.Dispose()
        Myobj.CloseConnection()
        Return TgtDT
    End Function
    ''' <summary>
    ''' MyMain sets this to the local repository file before anything uses it. GetTgtDatatype opens
    ''' it as SQL CE.
    ''' </summary>
    Public RepConnection As String

    ' Global Variable --- Module10
    Structure SrcDColCompareStruc
        ''' <summary>
        ''' Holds up to two pairs of source and target column names for each table.
        ''' </summary>
        Dim TabId As Double
        Dim TName As String
        Dim SCName1 As String
        Dim DCName1 As String
        Dim SCName2 As String
        Dim DCName2 As String
    End Structure
    Public SDCompare() As SrcDColCompareStruc
    ''' <summary>
    ''' Pairs one source column with its target column, keeping each side's type, width and scale,
    ''' along with the ignore flag, the positions and the null and default attributes.
    ''' </summary>
    Structure SrcDCols
        Dim TabId As Double
        Dim TName As String
        Dim SCName As String
        Dim DCName As String
        Dim SCCount As Short
        Dim DCCount As Short
        Dim SDtype As String    ' Source Orig. Datatype - to be used in Excel Extract Oracle (9i)
        Dim DDType As String
        Dim SWidth As Integer
        Dim DWidth As Integer
        Dim SScale As Short
        Dim DScale As Short
        Dim Ignore As Boolean
        Dim Pos As Integer
        Dim CPos As Integer
        Dim SSelected As Short ' 0 = no 1 = yes
        Dim SOrgDtype As String
        Dim GenericDatatype As String
        Dim NullAttr As String ' 29 Aug 2200 - Added to include Null Attribute
        Dim DefAttr As String 'EnasDefault
    End Structure
    ''' <summary>
    ''' DisplaySDCols lists its entries in a message box.
    ''' </summary>
    Public SDCols() As SrcDCols
    ' - Global Variable --- Module27
    Public SQLTgt As SQLDumpSettings
    ' Global Variable --- Module4
    ' Target Dir
    'MODULE4 - Global Variable
    Public VFPDirDBC As String, FoxDirDest As String
    ''' <summary>
    ''' FoxPro locations: the database container and the DBF folder, for the target and the source.
    ''' </summary>
    Public DBFPath As String
    Public SrcVFPDirDBC As String, SrcDBFPath As String
#Region " My Resize code. Dont use window state with form "

    ' Global Variable --- Module## - CenterForm - 29 aug 2009
    Public Sub CenterForm(ByRef CalledForm As System.Windows.Forms.Form)
        ' Centers CalledForm inside the outer size of MDIForm1. The values go from pixels to twips
        ' and back to pixels, which gives the same result as working in pixels apart from
        ' rounding. For example, an MDI width of 1000 and a form width of 400 give Left = 300.
        On Error GoTo ErrPos
        CalledForm.Left = CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(MDIForm1.Width) - VB6.PixelsToTwipsX(CalledForm.Width)) / 2))
        CalledForm.Top = CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(MDIForm1.Height) - VB6.PixelsToTwipsY(CalledForm.Height)) / 2))
        Exit Sub
ErrPos:
        ' On any error, execution resumes at the next statement, so a failure leaves that
        ' coordinate unchanged and moves on.
        Resume Next
    End Sub

#End Region
#Region " Close Session code "
    ''' <summary>
    ''' Returns True when any open form has one of the listed names, compared in lower case. If none
    ''' matches, the function never assigns a value and returns False.
    ''' </summary>
    Public Function LoadedForms() As Boolean
        Dim objForm As Form
        For Each objForm In Application.OpenForms
            Select Case LCase(objForm.Name)
                Case "form1", "form2", "form3", "form4", "form4a", "form4b", "form4c", "form5", "form5a", "form5b", "form5c", "form6", "form8", "form9", "form10", "form11", "form12c", "form13", "form13a", "form14", "mysqldest", "mysqlsrc", "excelsrc"
                    LoadedForms = True
            End Select
        Next objForm
    End Function
    'Module 9 - Closesession
    Public Sub CloseSession()
        ' Closes each MDI child whose name is in the list. With On Error going to Fine and
        ' resuming next, a failure on one statement does not stop the rest. An empty MdiChildren
        ' array gives UBound -1, so the loop does not run.
        On Error GoTo Fine
        Dim i As Short
        Dim Children() As Form = MDIForm1.MdiChildren
        For i = 0 To UBound(Children)
            Select Case LCase(Children(i).Name)
                Case "startconvertviews", "startconvertviewssqldump", "convertviewsfrm", "form1", "form2", "form3", "form4", "form4a", "form4b", "form4c", "form5", "form5a", "form5b", "form5c", "form6", "form8", "form9", "form10", "form11", "form11poll", "form12c", "form13", "form13a", "form14", "mysqldest", "mysqlsrc", "mssqlsrc", "mssqldest", "odbcsrc", "form4sql", "form5sql", "form14sql", "excelsrc", "sqltargetfrm"
                    Children(i).Close()
            End Select
        Next i
        If Not Editing Then NavForm.Show()
        Exit Sub
Fine:
        Resume Next
    End Sub
#End Region

    ' Global Variable --- Module30
    Public Sub MyMain()
        ' Startup runs in this order: help path and constants, the license check, edition and row
        ' limits, the repository path, the allowed error count, command-line scheduling, and
        ' finally the splash form. Any early Exit Sub leaves all later settings unset.
        On Error GoTo ErrPos
        'licensing
        Dim DLDecrypt As String
        Dim DecryptKey As String = "<LICENSE_DECRYPT_KEY>"
        DLHelpFile = My.Application.Info.DirectoryPath & "\DL4Help.chm"
        ' DQ is the double-quote character that other code uses to wrap text.
        DQ = Chr(34)
        SkipColumn = "<Skip>"
        Dim ProdName As String = ""
        Dim Skey As String = ""
        ' Only the first line of DL.lic is read. A missing file stops startup before any other
        ' setting is made.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\DL.lic") Then
            Dim DLKey As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\DL.lic")
            Skey = DLKey.ReadLine
            DLKey.Close()
            DLKey.Dispose()
        Else
            MsgBox("Data Loader License file not found. Please reinstall Data Loader", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        If Len(Skey) = 0 Then
            MsgBox("Data Loader License file corrupted. Please reinstall Data Loader", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        ' When decryption fails, Decrypt returns "Wrong Key Number". Characters 13 and 14 of that
        ' text are letters, so the numeric check below sends it to the "corrupted" message.
        DLDecrypt = Decrypt(Skey, DecryptKey)
        If Not IsNumeric(Mid(DLDecrypt, 13, 1)) Or Not IsNumeric(Mid(DLDecrypt, 14, 1)) Then
            MsgBox("Data Loader License file corrupted. Please reinstall Data Loader", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        ' After the check above, both characters are digits, so CShort cannot fail here.
        SrcNum = CShort(Mid(DLDecrypt, 13, 1))
        TgtNum = CShort(Mid(DLDecrypt, 14, 1))

        ' Equal digits: 1 gives "S", 2 gives "P", 3 gives "E", and any other digit (0 or 4 to 9)
        ' gives "T".
        If SrcNum = TgtNum Then ' Professional Edition (Source=Target=2) or Trial Edition
            IsIndEdition = False
            If SrcNum = 1 And TgtNum = 1 Then
                DLEdition = "S" ' SandB
            Else
                If SrcNum = 2 And TgtNum = 2 Then
                    DLEdition = "P"
                Else
                    If SrcNum = 3 And TgtNum = 3 Then
                        DLEdition = "E" ' EandP
                    Else
                        DLEdition = "T" ' Trial Edition
                    End If
                End If
            End If
        Else
            ' Different digits mark an edition limited to one source kind and one target kind. For
            ' example, digits 1 and 2 give SrcNum = DLDB.MYSQL (3), TgtNum = DLDB.MSSQL (4) and
            ' ProductName "MYSQL & MSSQL Edition". An unknown second digit clears ProdName, which
            ' gives "Trial Edition".
            DLEdition = "E"
            SrcNum = GetDBFromNum(CShort(Mid(DLDecrypt, 13, 1)), ProdName)
            TgtNum = GetDBFromNum(CShort(Mid(DLDecrypt, 14, 1)), ProdName)
            If Len(ProdName) = 0 Then
                ProductName = "Trial Edition"
            Else
                ProductName = ProdName & " Edition"
            End If
            IsIndEdition = True
        End If
        If IsIndEdition And DLEdition <> "E" Then
            MsgBox("Wrong Configuration Belvanor. If Individual Edition is set to True then, DLEdition must be E")
        End If
        ' MaxRowsLimit is reset only for "T", "S" and "P".
        If DLEdition = "T" Then
            MaxRowsLimit = 50
            LimitMsg = "Reached Trial Edition limit of " & MaxRowsLimit & " Rows. Please purchase a registered version of Data Loader to remove this limit"
        Else
            If DLEdition = "S" Then
                MaxRowsLimit = 100000
                LimitMsg = "Reached Standard Edition limit of " & MaxRowsLimit & " Rows. Please purchase a Professional or Enterprise Edition of Data Loader to remove this limit"
            Else
                If DLEdition = "P" Then
                    MaxRowsLimit = 1000000
                    LimitMsg = "Reached Professional Edition limit of " & MaxRowsLimit & " Rows. Please purchase a Enterprise Edition of Data Loader to remove this limit"
                End If
            End If
        End If
        ' SQL CE connection string pointing at the repository file in DLFolder.
        RepConnection = "Data Source=" & DLFolder & "\dlrepo.sdf"
        FSesId = 0

        ' A setting of zero or below falls back to 100.
        If My.Settings.Err_Allowed <= 0 Then
            G_ErrAllowed = 100
        Else
            G_ErrAllowed = My.Settings.Err_Allowed
        End If
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim i As Integer, o As String
            o = ""
            For i = 0 To My.Application.CommandLineArgs.Count - 1
                o = o & "Arg" & i & "=" & My.Application.CommandLineArgs(i).ToString
            Next
            ' With any arguments present, the splash form below is skipped. The second argument,
            ' compared case-insensitively, turns on DLShowOutput when it is "SHOWOUTPUT".
            DLR = True
            If My.Application.CommandLineArgs.Count = 2 Then ' Passsed 2 arguments to DL
                If UCase(My.Application.CommandLineArgs(1).ToString) = "SHOWOUTPUT" Then
                    DLShowOutput = True
                Else
                    DLShowOutput = False
                End If
            Else
                DLShowOutput = False
            End If
            ' Only a numeric first argument starts anything, and it is passed as text to
            ' RunScheduleSessions. For any other first argument MyMain returns without showing a
            ' form.
            If IsNumeric(My.Application.CommandLineArgs(0).ToString) Then
                If DLEdition <> "T" Then
                    Dim MyLic As String = ""
                    ' GetSetting reads the serial that was stored per user through the Visual
                    ' Basic registry settings area.
                    MyLic = GetSetting("LanroVex", "DL", "SKey", "")
                    If Len(MyLic) > 0 Then
                        ' The edition from the stored serial replaces the one from the license
                        ' file. Only "P" and "S" reset the limit, so "E" or a digit keeps the
                        ' limit set earlier.
                        DLEdition = GetDLEditionFromSno(MyLic)
                        If DLEdition = "P" Then
                            MaxRowsLimit = 1000000
                            LimitMsg = "Reached Professional Edition limit of " & MaxRowsLimit & " Rows. Please purchase a Enterprise Edition of Data Loader to remove this limit"
                        ElseIf DLEdition = "S" Then
                            MaxRowsLimit = 100000
                            LimitMsg = "Reached Standard Edition limit of " & MaxRowsLimit & " Rows. Please purchase a Professional or Enterprise Edition of Data Loader to remove this limit"
                        End If
                        RunScheduleSession.RunScheduleSessions(My.Application.CommandLineArgs(0).ToString)

                    Else
                        ' Without a stored serial, nothing runs. The message appears only when
                        ' output display was requested.
                        If DLShowOutput Then
                            MsgBox("Product Not Activated")
                        End If
                    End If
                Else
                    RunScheduleSession.RunScheduleSessions(My.Application.CommandLineArgs(0).ToString)
                End If
            End If

        Else
            DLR = False
        End If

        If Not DLR Then
            If DLEdition = "T" Then
                ' Interactive start with no arguments. Trial editions get a different splash form.
                frmTrialSplashOLD.ShowDialog()
            Else
                frmSplash.ShowDialog()
            End If
        End If
        Exit Sub
ErrPos:
        ' Retry re-runs the statement that failed. Cancel ends the whole process with End.
        Dim mm As Short
        mm = MsgBox("Data Loader Encountered an error" & vbCrLf & Err.Description & vbCrLf & "Do you want to retry the operation or Cancel?", MsgBoxStyle.RetryCancel, "Data Loader")
        If mm = MsgBoxResult.Retry Then Resume
        If mm = MsgBoxResult.Cancel Then
            End
        End If
    End Sub

    Public Sub ShowDLHelp()
        ' Passes 1 as the window handle and the application folder as the working directory.
        ShellExecute(1, "open", DLHelpFile, "", My.Application.Info.DirectoryPath, SW_SHOWNORMAL)
    End Sub
    Public Sub Go_Back_To_Source_Form()
        ' For an ODBC source no form is shown. The "ODBC" branch below is empty as well.
        If IsODBCSrc Then
        Else
            If SDB = "ACCESS" Then
                Form2.Show()
            ElseIf SDB = "FOXPRO" Then
                Form10.Show()
            ElseIf SDB = "ORACLE" Then
                Form6.Show()
            ElseIf SDB = "MySQL" Then
                MySQLSrc.Show()
            ElseIf SDB = "MSSQL" Then
                MSSQLSrc.Show()
            ElseIf SDB = "TEXT" Then
                Form11.Show()
            ElseIf SDB = "ODBC" Then
            ElseIf SDB = "TEXTPOLL" Then
                Form11Poll.Show()
            ElseIf SDB = "EXCEL" Then
                ExcelSrc.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the text after the last dot. "a.b.csv" gives "csv", and a name with no dot, or one
    ''' ending in a dot, gives "". The Short counters limit names to 32767 characters.
    ''' </summary>
    Public Function GetExt(ByVal FName As String) As String
        Dim i As Short
        Dim p As Short
        Dim FNameLen As Short
        p = 0

        FNameLen = Len(FName)
        For i = 1 To FNameLen
            If Mid(FName, i, 1) = "." Then
                p = i
            End If
        Next
        If p > 0 Then

            GetExt = Mid(FName, p + 1, Len(FName) - p)

        Else
            GetExt = ""
        End If
    End Function
    ''' <summary>
    ''' Returns the text before the last dot. "a.b.csv" gives "a.b", ".txt" gives "", and a name
    ''' with no dot comes back unchanged.
    ''' </summary>
    Public Function GetFNameWithoutExt(ByVal FName As String) As String
        Dim i As Short
        Dim p As Short
        Dim FNameLen As Short
        p = 0
        FNameLen = Len(FName)
        For i = 1 To FNameLen
            If Mid(FName, i, 1) = "." Then
                p = i
            End If
        Next
        If p > 0 Then
            GetFNameWithoutExt = Mid(FName, 1, p - 1)
        Else
            GetFNameWithoutExt = FName
        End If
    End Function
    ''' <summary>
    ''' Renames a processed file in FolderName_V by appending "." &amp; FRename &amp; "_On_" and a
    ''' timestamp of day, month abbreviation, two-digit year, hour, minute and second. FolderName_V
    ''' must end with a path separator, because it is joined to FileName directly.
    ''' </summary>
    Public Sub DLRenameFile(ByVal FileName As String)
        On Error GoTo ErrPos
        My.Computer.FileSystem.MoveFile(FolderName_V & FileName, FolderName_V & FileName & "." & FRename & "_On_" & VB6.Format(Now(), "dd_mmm_yy_hh_m_ss"))
        Exit Sub
ErrPos:
        ' A failed move is written to the log with type "E" instead of being raised.
        SetLogTxt("E", vbCrLf & "Unable to Rename File:" & FileName & vbCrLf & Err.Description)
    End Sub

    ''' <summary>
    ''' Converts one license digit into a DLDB value and appends a display name to SS, separated by
    ''' " &amp; ". For example, 1 then 6 gives "MYSQL &amp; CSV".
    ''' </summary>
    Public Function GetDBFromNum(ByVal n As Short, ByRef SS As String) As Short
        Select Case n
            Case 1
                GetDBFromNum = DLDB.MYSQL
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "MYSQL"
            Case 2
                GetDBFromNum = DLDB.MSSQL
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "MSSQL"
            Case 3
                GetDBFromNum = DLDB.ACCESS
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "ACCESS"
            Case 4
                GetDBFromNum = DLDB.ORACLE
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "ORACLE"
            Case 5
                GetDBFromNum = DLDB.FoxPro
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "FOXPRO"
            Case 6
                GetDBFromNum = DLDB.TEXT
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "CSV"
            Case 7
                GetDBFromNum = DLDB.TEXTPOLL
                SS = SS & IIf(Len(SS) > 0, " & ", "") & "TEXTPOLL"
            ' An unknown digit returns -1 and clears SS, which discards any names added by earlier
            ' calls.
            Case Else
                GetDBFromNum = -1
                SS = ""
                Exit Function
        End Select
    End Function
    ''' <summary>
    ''' The source table's primary-key columns, comma separated, as the source connection's
    ''' reader reports them; "" when it has none.
    ''' </summary>
    Public Function GetPriKeyCols(ByVal TableName As String, ByVal OwnName As String) As String
        Dim DL As New DLClass, Cols As String = ""
        ' Quotes the table name for the source engine. MySQL uses backticks. Oracle uses
        ' owner.table when an owner is given. MSSQL with an owner uses [owner].[table]. ODBC uses
        ' the name as it is, and every other case uses brackets, including MSSQL without an owner.
        Dim Tab As String = TableName
        If SDB = "MySQL" Then
            Tab = "`" & TableName & "`"
        ElseIf SDB = "ORACLE" Then
            If Len(Trim(OwnName)) > 0 Then Tab = OwnName & "." & TableName
        ElseIf SDB = "MSSQL" And Len(OwnName) > 0 Then
            Tab = "[" & OwnName & "].[" & TableName & "]"
        ElseIf SDB <> "ODBC" Then
            Tab = "[" & TableName & "]"
        End If
        Try
            DL.OpenConnection(SConn, SConnType, SDB)
            ' WHERE 1=2 returns no rows, so the reader provides only the schema that GetDLSchema
            ' reads.
            Dim Rdr As IDataReader = DL.GetReader("SELECT * FROM " & Tab & " WHERE 1=2")
            For Each Row As DataRow In DL.GetDLSchema(Rdr).Rows
                If Not IsDBNull(Row("IsPrimary")) AndAlso Row("IsPrimary") = 1 Then Cols = Cols & IIf(Len(Cols) > 0, ",", "") & Row("FieldName")
            Next
            Rdr.Close()
        Catch
            ' Any failure while opening the connection, querying or reading the schema gives "".
            Cols = ""
        End Try
        ' This runs after the Try block, so the connection is closed whether or not the schema
        ' read succeeded.
        DL.CloseConnection()
        Return Cols
    End Function
    ''' <summary>
    ''' The connection screens keep their saved password encrypted for the current user. A value
    ''' that does not decrypt, such as one saved before in plain text, is read as it stands.
    ''' ProtectedData is found by name: a reference to System.Security would let its
    ''' Cryptography.Xml namespace hide System.Xml in files that import System.Security.Cryptography.
    ''' </summary>
    Private ReadOnly ProtectedData As Type = Type.GetType("System.Security.Cryptography.ProtectedData, System.Security, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")
    Private Const CurrentUserScope As Integer = 0
    ''' <summary>
    ''' Encrypts the UTF-8 bytes of the password with no extra entropy. The result is Base64 so it
    ''' can be saved as text. UnprotectPwd reverses these steps.
    ''' </summary>
    Public Function ProtectPwd(ByVal Pwd As String) As String
        Return Convert.ToBase64String(ProtectedData.GetMethod("Protect").Invoke(Nothing, New Object() {Encoding.UTF8.GetBytes(Pwd), Nothing, CurrentUserScope}))
    End Function
    Public Function UnprotectPwd(ByVal Saved As String) As String
        Try
            Return Encoding.UTF8.GetString(ProtectedData.GetMethod("Unprotect").Invoke(Nothing, New Object() {Convert.FromBase64String(Saved), Nothing, CurrentUserScope}))
        Catch
            Return Saved
        End Try
    End Function
    ''' <summary>
    ''' SQLDumpViews takes priority over everything else. After that, SQLDump sends ORACLE, MySQL
    ''' and MSSQL targets to SQLTargetFrm instead of their connection forms. Any target kind not
    ''' listed shows nothing.
    ''' </summary>
    Public Sub GotoDestForm()
        If SQLDumpViews Then
            StartConvertViewsSQLDump.Show()
        Else
            If DDB_Renamed = "ORACLE" Then
                If Not SQLDump Then
                    Form9.Show()
                Else
                    SQLTargetFrm.Show()
                End If
            ElseIf DDB_Renamed = "ACCESS" Then
                Form8.Show()
            ElseIf DDB_Renamed = "FOXPRO" Then
                Form3.Show()
            ElseIf DDB_Renamed = "MySQL" Then
                If Not SQLDump Then
                    MySQLDest.Show()
                Else
                    SQLTargetFrm.Show()
                End If
            ElseIf DDB_Renamed = "MSSQL" Then
                If Not SQLDump Then
                    MSSQLDest.Show()
                Else
                    SQLTargetFrm.Show()
                End If
            ElseIf DDB_Renamed = "TEXT" Then
                Form12c.Show()
            End If
        End If
    End Sub
    ' Global Variable --- Module10
    Public Sub DisplaySDCols()
        ' Lists each SDCols entry's index, TabId, Pos and DCName in one message box. SDCols must
        ' already be dimensioned, because UBound needs an array.
        Dim s As String = ""
        For i As Integer = 0 To UBound(SDCols)
            s = s & vbCrLf & "i=" & i & " TabID=" & SDCols(i).TabId & "  Sdcols.pos=" & SDCols(i).Pos & " DCName=" & SDCols(i).DCName
        Next
        MsgBox(s)
    End Sub
    ''' <summary>
    ''' Elapsed time between two values, using only their hour, minute and second. When tStop is
    ''' less than tStart, a day is added. For example, 23:59:50 to 00:00:10 on the same date gives
    ''' 86400 + (10 - 86390) = 20 seconds. HMS is "H", "N" or "S" in either case. Any other HMS
    ''' leaves the result unassigned.
    ''' </summary>
    Public Function MyTime(ByRef HMS As String, ByRef tStart As Object, ByRef tStop As Object) As String
        Dim nsec As Integer, StartSec As Integer, StopSec As Integer
        On Error GoTo ErrTrap
        StartSec = DateAndTime.Hour(tStart) * 3600 + DateAndTime.Minute(tStart) * 60 + DateAndTime.Second(tStart)
        StopSec = DateAndTime.Hour(tStop) * 3600 + DateAndTime.Minute(tStop) * 60 + DateAndTime.Second(tStop)
        If tStop < tStart Then
            nsec = 24 * 3600
        Else
            nsec = 0
        End If
        nsec = nsec + (StopSec - StartSec)
        Dim SS, HH, MM As String
        ' Hours are taken Mod 24. For example, nsec = 3725 gives HH "01", MM "02" and SS "05".
        HH = VB6.Format(Str(Conversion.Int(Conversion.Int(nsec / 3600) Mod 24)), "00")
        MM = VB6.Format(Str(Conversion.Int(Conversion.Int(nsec / 60) Mod 60)), "00")
        SS = VB6.Format(Str(Conversion.Int(nsec Mod 60)), "00")
        If UCase(HMS) = "H" Then
            MyTime = HH
        ElseIf UCase(HMS) = "N" Then
            MyTime = MM
        ElseIf UCase(HMS) = "S" Then
            MyTime = SS
        End If
ErrTrap:
    End Function
    ''' <summary>
    ''' Builds the TripleDES key from the 16-byte MD5 hash of the key text, decrypts the Base64
    ''' input in ECB mode, and reads the result as ASCII. Any failure, such as bad Base64 or bad
    ''' padding, returns "Wrong Key Number".
    ''' </summary>
    Public Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String

        Try

            DES.Key = MD5Hash(key)
            DES.Mode = Security.Cryptography.CipherMode.ECB
            Dim buffer As Byte()
            buffer = Convert.FromBase64String(encryptedString)
            Dim temp1, temp As String
            temp1 = Encoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))
            temp = temp1
            Decrypt = temp

        Catch
            Decrypt = "Wrong Key Number"

        End Try

    End Function
    ''' <summary>
    ''' Hashes the ASCII bytes of the value. The 16-byte digest becomes Decrypt's TripleDES key.
    ''' </summary>
    Public Function MD5Hash(ByVal value As String) As Byte()
        MD5Hash = MD5.ComputeHash(Encoding.ASCII.GetBytes(value))
    End Function
    ''' <summary>
    ''' Only the 14th character of the serial matters: it is the second character of the five taken
    ''' from position 13. "F" gives "E", "Q" gives "P", "T" gives "S", "1" to "4" are returned as
    ''' they are, and anything else, including a serial that is too short, gives "T".
    ''' </summary>
    Public Function GetDLEditionFromSno(ByVal Skey As String) As String
        Dim Lic As String = Mid(Skey, 13, 5), DLEd As String = Mid(Lic, 2, 1), Edition As String = ""
        If DLEd = "F" Then
            Edition = "E"
        ElseIf DLEd = "Q" Then
            Edition = "P"
        ElseIf DLEd = "T" Then
            Edition = "S"
        ElseIf DLEd = "1" Or DLEd = "2" Or DLEd = "3" Or DLEd = "4" Then
            Edition = DLEd
        Else
            Edition = "T"
        End If
        GetDLEditionFromSno = Edition
    End Function
End Module
