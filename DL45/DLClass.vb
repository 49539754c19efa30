' Wraps the MySqlClient, Oracle.DataAccess, OleDb, ODBC and SQL Server Compact providers behind
' one class, chosen by a connection-type string. OpenConnection opens the provider's connection
' and records ConnMethod and DBName. Every later method branches on those two strings, so
' OpenConnection must run first. GetReader, GetCommand and GetCommand2 build commands on the
' stored connection, and DLTableList lists tables. GetDLSchema turns a reader's schema table into
' a uniform column table, using private per-database helpers that return a native type name and
' write width, precision and scale back through ByRef arguments. CloseConnection closes only the
' connection that matches the current ConnMethod.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient
Public Class DLClass
    ''' <summary>
    ''' The OleDb connection, command and reader. Only the provider set that matches ConnMethod is
    ''' filled in by this class.
    ''' </summary>
    Private OleCn As OleDbConnection
    Private OleCmd As OleDbCommand
    Private OleReader As OleDbDataReader

    Private OdbcCn As OdbcConnection
    Private OdbcCmd As OdbcCommand
    Private OdbcReader As OdbcDataReader

    Private SQLCECn As System.Data.SqlServerCe.SqlCeConnection
    Private SQLCECmd As System.Data.SqlServerCe.SqlCeCommand
    Private SQLCEReader As System.Data.SqlServerCe.SqlCeDataReader

    ''' <summary>
    ''' The Oracle and MySQL objects are public, so callers can reach the provider connection and
    ''' the last command built by GetReader, GetCommand or GetCommand2. Each of those calls replaces
    ''' the stored command.
    ''' </summary>
    Public OraCn As OracleConnection
    Public OraCmd As OracleCommand
    Public OraReader As OracleDataReader

    Public MyCn As MySqlConnection
    Public MyCmd As MySqlCommand
    Public MyReader As MySqlDataReader

    ''' <summary>
    ''' Holds the connection-type string exactly as passed to OpenConnection. Every method compares
    ''' its upper-cased form with MYSQLNET, ODAC, OLEDB, ODBC or SQLCE, and a value that matches
    ''' none of them skips all provider branches.
    ''' </summary>
    Public ConnMethod As String
    ''' <summary>
    ''' A provider-neutral view of the connection OpenConnection opened. It is left unchanged when
    ''' the type string matches no provider.
    ''' </summary>
    Public DLConnection As System.Data.IDbConnection

    ''' <summary>
    ''' A database-flavour label, upper-cased before each comparison. It picks the SQL dialect in
    ''' DLTableList and the type-mapping helper in GetDLSchema. TEXT, EXCEL and TEXTPOLL also change
    ''' how GetDLSchema fills widths.
    ''' </summary>
    Public DBName As String
    ''' <summary>
    ''' Set once at construction from GetCmdTimeout. It is applied to every command built here
    ''' except SQL Server Compact commands and the bare commands from GetCommand2.
    ''' </summary>
    Public SCmdTimeOut As Integer = GetCmdTimeout()

    ''' <summary>
    ''' Opens a connection of the requested provider using ConnStr, matching the type
    ''' case-insensitively. If Open throws, the exception propagates and ConnMethod and DBName keep
    ''' their previous values, because they are assigned only after the branch.
    ''' </summary>
    Public Sub OpenConnection(ByVal ConnStr As String, ByVal ConnType As String, Optional ByVal DatabaseName As String = "")
        If UCase(ConnType) = "MYSQLNET" Then
            MyCn = New MySqlConnection(ConnStr)
            MyCn.Open()
            DLConnection = MyCn
        ElseIf UCase(ConnType) = "ODAC" Then
            OraCn = New OracleConnection(ConnStr)
            OraCn.Open()
            DLConnection = OraCn
        ElseIf UCase(ConnType) = "OLEDB" Then
            OleCn = New OleDbConnection(ConnStr)
            OleCn.Open()
            DLConnection = OleCn
        ElseIf UCase(ConnType) = "ODBC" Then
            OdbcCn = New OdbcConnection(ConnStr)
            OdbcCn.Open()
            DLConnection = OdbcCn
        ElseIf UCase(ConnType) = "SQLCE" Then
            SQLCECn = New System.Data.SqlServerCe.SqlCeConnection(ConnStr)
            SQLCECn.Open()
            DLConnection = SQLCECn
        End If
        ' ConnType is stored even when it matched no branch. In that case no new connection was
        ' opened, yet later calls still branch on this value.
        ConnMethod = ConnType
        DBName = DatabaseName
    End Sub


    ''' <summary>
    ''' Returns the tables visible on the connection. MySQL (native, or ODBC with DBName MYSQL) and
    ''' Oracle (ODAC, or OleDb/ODBC with DBName ORACLE) run a query whose single column is renamed
    ''' Table_Name. Other OleDb and ODBC sources return the provider's schema collection with its
    ''' own columns. SQL Server Compact and unknown types get an empty table.
    ''' </summary>
    Public Function DLTableList(Optional ByVal SchemaName As String = "") As DataTable
        Dim L_dt As New DataTable

        If UCase(ConnMethod) = "MYSQLNET" Then
            ' show tables names its one column after the current database, so the column is
            ' renamed to a fixed name that callers can rely on.
            Dim MySCmd As New MySqlCommand("show tables", MyCn)
            MySCmd.CommandTimeout = SCmdTimeOut
            Dim MySReader As MySqlDataReader = MySCmd.ExecuteReader
            L_dt.Load(MySReader)
            L_dt.Columns(0).ColumnName = "Table_Name"
            ' DataTable.Load closes the reader once it runs out of result sets, so this check
            ' avoids closing it a second time.
            If Not MySReader.IsClosed Then
                MySReader.Close()
            End If
            MySCmd.Dispose()
        ElseIf UCase(ConnMethod) = "ODAC" Then
            ' cat lists the objects owned by the connected user, and the filter keeps only tables.
            Dim OraSCmd As New OracleCommand("select table_name from cat where table_type='TABLE'", OraCn)
            OraSCmd.CommandTimeout = SCmdTimeOut
            Dim OraSReader As OracleDataReader = OraSCmd.ExecuteReader
            L_dt.Load(OraSReader)
            L_dt.Columns(0).ColumnName = "Table_Name"
            If Not OraSReader.IsClosed Then
                OraSReader.Close()
            End If
            OraSCmd.Dispose()
        ElseIf UCase(ConnMethod) = "OLEDB" Then
            If UCase(DBName) = "ORACLE" Then
                Dim OleSCmd As New OleDbCommand("select table_name from cat where table_type='TABLE'", OleCn)
                OleSCmd.CommandTimeout = SCmdTimeOut
                Dim OleSReader As OleDbDataReader = OleSCmd.ExecuteReader
                L_dt.Load(OleSReader)
                L_dt.Columns(0).ColumnName = "Table_Name"
                If Not OleSReader.IsClosed Then
                    OleSReader.Close()
                End If
                OleSCmd.Dispose()
            Else
                ' The four restriction slots follow the OleDb Tables schema: catalog, schema,
                ' table name and table type. Only the schema slot is set. An empty SchemaName
                ' becomes Nothing, so tables from all schemas are returned.
                Dim x(3) As String
                x(1) = IIf(SchemaName = "", Nothing, SchemaName)
                L_dt = OleCn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, x)
            End If
        ElseIf UCase(ConnMethod) = "ODBC" Then
            ' Three restriction slots (indexes 0 to 2) with only the second one set. Unlike the
            ' OleDb branch, an empty SchemaName is passed as an empty string. The array is built
            ' even for the MySQL and Oracle query branches, which never use it.
            Dim x(2) As String
            x(1) = SchemaName
            If UCase(DBName) = "MYSQL" Then
                Dim OdbcSCmd As New OdbcCommand("show tables", OdbcCn)
                OdbcSCmd.CommandTimeout = SCmdTimeOut
                Dim OdbcSReader As OdbcDataReader = OdbcSCmd.ExecuteReader
                L_dt.Load(OdbcSReader)
                L_dt.Columns(0).ColumnName = "Table_Name"
                If Not OdbcSReader.IsClosed Then
                    OdbcSReader.Close()
                End If
                OdbcSCmd.Dispose()
            ElseIf UCase(DBName) = "ORACLE" Then
                Dim OdbcSCmd As New OdbcCommand("select table_name from cat where table_type='TABLE'", OdbcCn)
                OdbcSCmd.CommandTimeout = SCmdTimeOut
                Dim OdbcSReader As OdbcDataReader = OdbcSCmd.ExecuteReader
                L_dt.Load(OdbcSReader)
                L_dt.Columns(0).ColumnName = "Table_Name"
                If Not OdbcSReader.IsClosed Then
                    OdbcSReader.Close()
                End If
                OdbcSCmd.Dispose()
            Else
                L_dt = OdbcCn.GetSchema("Tables", x)
            End If
        End If
        Return L_dt
    End Function

    ''' <summary>
    ''' Runs SQL and returns an open forward-only reader on the current connection. The caller owns
    ''' the reader and must close it. The command stays in the provider's command field until the
    ''' next build replaces it. Unknown connection types return Nothing.
    ''' </summary>
    Public Function GetReader(ByVal SQL As String) As System.Data.IDataReader
        Dim TReader As System.Data.IDataReader = Nothing
        If UCase(ConnMethod) = "MYSQLNET" Then
            ' For MySQL, the same command object first raises the server's session network read
            ' and write timeouts. It is then reused with SQL as its text and given the shared
            ' timeout.
            MyCmd = New MySqlCommand("set net_write_timeout=99999; set net_read_timeout=99999", MyCn)
            MyCmd.ExecuteNonQuery()
            MyCmd.CommandTimeout = SCmdTimeOut
            MyCmd.CommandText = SQL
            TReader = MyCmd.ExecuteReader
        ElseIf UCase(ConnMethod) = "ODAC" Then
            OraCmd = New OracleCommand(SQL, OraCn)
            OraCmd.CommandTimeout = SCmdTimeOut
            ' A value of -1 for both fetch sizes makes ODP.NET fetch LONG and LOB data in full
            ' with each row. Values read through the returned reader are therefore complete
            ' without extra round trips.
            OraCmd.InitialLONGFetchSize = -1
            OraCmd.InitialLOBFetchSize = -1
            TReader = OraCmd.ExecuteReader
        ElseIf UCase(ConnMethod) = "OLEDB" Then
            OleCmd = New OleDbCommand(SQL, OleCn)
            OleCmd.CommandTimeout = SCmdTimeOut
            TReader = OleCmd.ExecuteReader
        ElseIf UCase(ConnMethod) = "ODBC" Then
            OdbcCmd = New OdbcCommand(SQL, OdbcCn)
            OdbcCmd.CommandTimeout = SCmdTimeOut
            TReader = OdbcCmd.ExecuteReader
        ElseIf UCase(ConnMethod) = "SQLCE" Then
            ' SQL Server Compact commands get no CommandTimeout here.
            SQLCECmd = New System.Data.SqlServerCe.SqlCeCommand(SQL, SQLCECn)
            TReader = SQLCECmd.ExecuteReader
        End If
        Return TReader
    End Function

    ''' <summary>
    ''' Builds a command for SQL on the current connection with the shared timeout, but does not
    ''' execute it. The command is also stored in the provider's command field. Returns Nothing when
    ''' ConnMethod matches no provider.
    ''' </summary>
    Public Function GetCommand(ByVal SQL As String) As System.Data.IDbCommand
        Dim TCommand As System.Data.IDbCommand = Nothing
        If UCase(ConnMethod) = "MYSQLNET" Then
            MyCmd = New MySqlCommand(SQL, MyCn)
            MyCmd.CommandTimeout = SCmdTimeOut
            TCommand = MyCmd
        ElseIf UCase(ConnMethod) = "ODAC" Then
            OraCmd = New OracleCommand(SQL, OraCn)
            OraCmd.CommandTimeout = SCmdTimeOut
            TCommand = OraCmd
        ElseIf UCase(ConnMethod) = "OLEDB" Then
            OleCmd = New OleDbCommand(SQL, OleCn)
            OleCmd.CommandTimeout = SCmdTimeOut
            TCommand = OleCmd
        ElseIf UCase(ConnMethod) = "ODBC" Then
            OdbcCmd = New OdbcCommand(SQL, OdbcCn)
            OdbcCmd.CommandTimeout = SCmdTimeOut
            TCommand = OdbcCmd
        ElseIf UCase(ConnMethod) = "SQLCE" Then
            SQLCECmd = New System.Data.SqlServerCe.SqlCeCommand(SQL, SQLCECn)
            TCommand = SQLCECmd
        End If
        Return TCommand
    End Function

    ''' <summary>
    ''' Returns a DbCommand bound only to the connection, with no text and no timeout set. The
    ''' caller must assign CommandText, and any timeout, before executing it.
    ''' </summary>
    Public Function GetCommand2() As System.Data.Common.DbCommand
        Dim TCommand As System.Data.Common.DbCommand = Nothing

        If UCase(ConnMethod) = "MYSQLNET" Then
            MyCmd = New MySqlCommand
            MyCmd.Connection = MyCn
            TCommand = MyCmd
        ElseIf UCase(ConnMethod) = "ODAC" Then
            OraCmd = New OracleCommand
            OraCmd.Connection = OraCn
            TCommand = OraCmd
        ElseIf UCase(ConnMethod) = "OLEDB" Then
            OleCmd = New OleDbCommand
            OleCmd.Connection = OleCn
            TCommand = OleCmd
        ElseIf UCase(ConnMethod) = "ODBC" Then
            OdbcCmd = New OdbcCommand
            OdbcCmd.Connection = OdbcCn
            TCommand = OdbcCmd
        ElseIf UCase(ConnMethod) = "SQLCE" Then
            SQLCECmd = New System.Data.SqlServerCe.SqlCeCommand
            SQLCECmd.Connection = SQLCECn
            TCommand = SQLCECmd
        End If
        Return TCommand
    End Function

    ''' <summary>
    ''' Takes an open reader, for example from GetReader, and builds one row per result column under
    ''' fixed column names. The provider type code is cast to that provider's enum, and the enum
    ''' name becomes DataType. The helper for the database flavour supplies NativeDataType, and
    ''' RawDataType holds the .NET type from the schema table.
    ''' </summary>
    Public Function GetDLSchema(ByVal MyR As System.Data.IDataReader) As DataTable
        Dim DLSchemaTable As New DataTable
        Dim SchemaTable As DataTable = Nothing
        ' Later lookups use Sno, Datatype and NativeDatatype. DataTable column names match
        ' case-insensitively, so these resolve to SNo, DataType and NativeDataType.
        DLSchemaTable.Columns.Add("SNo", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("FieldName", Type.GetType("System.String"))
        DLSchemaTable.Columns.Add("DataType", Type.GetType("System.String"))
        DLSchemaTable.Columns.Add("RawDataType", Type.GetType("System.String"))
        DLSchemaTable.Columns.Add("NativeDataType", Type.GetType("System.String"))
        DLSchemaTable.Columns.Add("Width", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("NumPrecision", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("NumScale", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("IsPrimary", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("IsUnique", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("AllowDBNull", Type.GetType("System.Int32"))
        DLSchemaTable.Columns.Add("IsLong", Type.GetType("System.Int32"))

        Dim DLRow As DataRow = Nothing
        SchemaTable = MyR.GetSchemaTable
        ' The schema table has one row per result column.
        For I As Integer = 0 To SchemaTable.Rows.Count - 1
            DLRow = DLSchemaTable.NewRow
            DLRow.Item("Sno") = SchemaTable.Rows(I).Item("ColumnOrdinal")
            DLRow.Item("FieldName") = Trim(SchemaTable.Rows(I).Item("ColumnName"))
            ' Width, precision and scale start at zero. Helpers that leave a ByRef output
            ' untouched therefore pass this zero back.
            DLRow.Item("Width") = 0
            DLRow.Item("NumPrecision") = 0
            DLRow.Item("NumScale") = 0

            If UCase(ConnMethod) = "MYSQLNET" Then
                Dim TDType As MySqlDbType = CType(SchemaTable.Rows(I).Item("ProviderType"), MySqlDbType)
                DLRow.Item("Datatype") = TDType.ToString
                ' DLRow.Item is a property passed ByRef, so VB copies the helper's final SetW,
                ' SetNP and SetNS back into Width, NumPrecision and NumScale after the call
                ' returns.
                DLRow.Item("NativeDatatype") = GetMySQLNativeDT(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
            ElseIf UCase(ConnMethod) = "ODAC" Then
                Dim TDType As OracleDbType = CType(SchemaTable.Rows(I).Item("ProviderType"), OracleDbType)
                DLRow.Item("Datatype") = TDType.ToString
                ' Oracle can report ColumnSize, NumericPrecision or NumericScale as DBNull. Each
                ' one is replaced by 0 before it reaches the helper's Long parameters, as in the
                ' two Oracle calls further down.
                DLRow.Item("NativeDatatype") = GetOracleODACNativeDT(SchemaTable.Rows(I).Item("ColumnName"), TDType.ToString, IIf(IsDBNull(SchemaTable.Rows(I).Item("ColumnSize")) = True, 0, SchemaTable.Rows(I).Item("ColumnSize")), IIf(IsDBNull(SchemaTable.Rows(I).Item("NumericPrecision")) = True, 0, SchemaTable.Rows(I).Item("NumericPrecision")), IIf(IsDBNull(SchemaTable.Rows(I).Item("NumericScale")) = True, 0, SchemaTable.Rows(I).Item("NumericScale")), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
            ElseIf UCase(ConnMethod) = "OLEDB" Then
                Dim TDType As OleDbType = CType(SchemaTable.Rows(I).Item("ProviderType"), OleDbType)
                DLRow.Item("Datatype") = TDType.ToString
                If UCase(DBName) = "FOXPRO" Then
                    DLRow.Item("NativeDatatype") = GetFoxproNativeDT(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                ElseIf UCase(DBName) = "ACCESS" Then
                    DLRow.Item("NativeDatatype") = GetAccessNativeDT(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                ElseIf UCase(DBName) = "ORACLE" Then
                    DLRow.Item("NativeDatatype") = GetOracleOLEDBNativeDT(TDType.ToString, IIf(IsDBNull(SchemaTable.Rows(I).Item("ColumnSize")) = True, 0, SchemaTable.Rows(I).Item("ColumnSize")), IIf(IsDBNull(SchemaTable.Rows(I).Item("NumericPrecision")) = True, 0, SchemaTable.Rows(I).Item("NumericPrecision")), IIf(IsDBNull(SchemaTable.Rows(I).Item("NumericScale")) = True, 0, SchemaTable.Rows(I).Item("NumericScale")), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                ElseIf UCase(DBName) = "MSSQL" Then
                    DLRow.Item("NativeDatatype") = GetMSSQLNativeDT(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                Else
                    ' OleDb sources of any other flavour use the OleDbType name unchanged as the
                    ' native type.
                    DLRow.Item("NativeDatatype") = TDType.ToString
                End If
            ElseIf UCase(ConnMethod) = "ODBC" Then
                Dim TDType As OdbcType = CType(SchemaTable.Rows(I).Item("ProviderType"), OdbcType)
                DLRow.Item("Datatype") = TDType.ToString
                ' ODBC sources whose DBName is not ACCESS, MYSQL, MSSQL or ORACLE get a DataType
                ' but no NativeDataType.
                If UCase(DBName) = "ACCESS" Then
                    DLRow.Item("NativeDatatype") = GetAccessNativeDT(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                ElseIf UCase(DBName) = "MYSQL" Then
                    DLRow.Item("NativeDatatype") = GetMySQLNativeDTforODBC(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                ElseIf UCase(DBName) = "MSSQL" Then
                    DLRow.Item("NativeDatatype") = GetMSSQLNativeDT(TDType.ToString, SchemaTable.Rows(I).Item("ColumnSize"), SchemaTable.Rows(I).Item("NumericPrecision"), SchemaTable.Rows(I).Item("NumericScale"), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                ElseIf UCase(DBName) = "ORACLE" Then
                    DLRow.Item("NativeDatatype") = GetOracleOLEDBNativeDT(TDType.ToString, IIf(IsDBNull(SchemaTable.Rows(I).Item("ColumnSize")) = True, 0, SchemaTable.Rows(I).Item("ColumnSize")), IIf(IsDBNull(SchemaTable.Rows(I).Item("NumericPrecision")) = True, 0, SchemaTable.Rows(I).Item("NumericPrecision")), IIf(IsDBNull(SchemaTable.Rows(I).Item("NumericScale")) = True, 0, SchemaTable.Rows(I).Item("NumericScale")), DLRow.Item("Width"), DLRow.Item("NumPrecision"), DLRow.Item("NumScale"))
                End If
            Else
                ' SQL Server Compact and unknown connection types copy the .NET type name from the
                ' schema table into Datatype and leave NativeDataType unset.
                DLRow.Item("Datatype") = SchemaTable.Rows(I).Item("Datatype")
            End If
            DLRow.Item("RawDataType") = SchemaTable.Rows(I).Item("DataType")

            'If provider is Text/Excel get actual data type & size from select command
            Select Case UCase(DBName)
                ' The five flavours with mapping helpers keep the widths the helper wrote. Any
                ' other DBName falls to Case Else, including a blank one on ODAC, which still ran
                ' its helper. That branch overwrites the helper's values with the raw schema
                ' figures.
                Case "MYSQL", "ACCESS", "FOXPRO", "ORACLE", "MSSQL"

                ' Text and Excel sources keep only the reported column size, with precision and
                ' scale forced to 0.
                Case "TEXT", "EXCEL", "TEXTPOLL"
                    DLRow.Item("Width") = SchemaTable.Rows(I).Item("ColumnSize")
                    DLRow.Item("NumPrecision") = 0
                    DLRow.Item("NumScale") = 0
                Case Else
                    DLRow.Item("Width") = SchemaTable.Rows(I).Item("ColumnSize")
                    DLRow.Item("NumPrecision") = SchemaTable.Rows(I).Item("NumericPrecision")
                    DLRow.Item("NumScale") = SchemaTable.Rows(I).Item("NumericScale")
            End Select

            DLRow.Item("IsPrimary") = SchemaTable.Rows(I).Item("IsKey")
            DLRow.Item("IsUnique") = SchemaTable.Rows(I).Item("IsUnique")
            DLRow.Item("AllowDBNull") = SchemaTable.Rows(I).Item("AllowDBNull")
            DLRow.Item("IsLong") = SchemaTable.Rows(I).Item("IsLong")

            DLSchemaTable.Rows.Add(DLRow)
        Next
        Return DLSchemaTable
    End Function

    ''' <summary>
    ''' Maps an OleDbType name from a FoxPro source to a FoxPro type name and writes the sizes back
    ''' ByRef. Date, memo, general, logical, integer and currency types get no size. Numeric and
    ''' Float put the precision into the width and cap the scale at it, so NP 10 with NS 12 gives
    ''' width 10 and scale 10. Unlisted names pass W, NP and NS through unchanged.
    ''' </summary>
    Private Function GetFoxproNativeDT(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""
        Select Case DTName
            Case "DBTimeStamp"
                MDName = "DateTime"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "DBDate"
                MDName = "Date"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "LongVarChar"
                MDName = "Memo"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "LongVarBinary"
                MDName = "General"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "Boolean"
                MDName = "Logical"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "Numeric", "Float"
                MDName = DTName
                SetW = NP
                SetNP = 0
                If NS > NP Then
                    SetNS = NP
                Else
                    SetNS = NS
                End If
            Case "Char", "Text", "VarChar"
                MDName = DTName
                SetW = W
                SetNP = 0
                SetNS = 0
            Case "Binary"
                MDName = "CharBinary"
                SetW = W
                SetNP = 0
                SetNS = 0
            Case "Integer", "Currency"
                MDName = DTName
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case Else
                MDName = DTName
                SetW = W
                SetNP = NP
                SetNS = NS
        End Select

        Return MDName
    End Function

    ''' <summary>
    ''' Maps an OleDb or ODBC type name from an Access source to an Access type name. Text types
    ''' keep W as the width. Numeric types put the precision into the width with no scale, so Double
    ''' becomes Numeric and Numeric becomes Currency. Memo and long binary types get no size.
    ''' UniqueIdentifier and unlisted names set no outputs, so the row keeps its zeros.
    ''' </summary>
    Private Function GetAccessNativeDT(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""
        Select Case DTName
            Case "NVarChar", "VarWChar", "WChar"
                MDName = "Text"
                SetW = W
                SetNP = 0
                SetNS = 0
            Case "LongVarChar", "LongWChar", "LongVarWChar"
                MDName = "Memo"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "NText"
                MDName = "LongText"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "Real"
                MDName = "Single"
                SetW = NP
                SetNP = 0
                SetNS = 0
            Case "SmallInt"
                MDName = "Short"
                SetW = NP
                SetNP = 0
                SetNS = 0
            Case "Int"
                MDName = "Long"
                SetW = NP
                SetNP = 0
                SetNS = 0
            Case "Double"
                MDName = "Numeric"
                SetW = NP
                SetNP = 0
                SetNS = 0
            Case "Image", "LongVarBinary"
                MDName = "LongBinary"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "Numeric"
                MDName = "Currency"
                SetW = NP
                SetNP = 0
                SetNS = 0
            Case "UniqueIdentifier"
                MDName = "GUID"
            Case "VarBinary", "Binary"
                MDName = "Binary"
                SetW = W
                SetNP = 0
                SetNS = 0
            Case Else
                MDName = DTName
        End Select
        Return MDName
    End Function

    ''' <summary>
    ''' Generic Oracle mapping that folds floating and decimal names into Number. Number uses the
    ''' precision as its width and keeps the scale, unless the scale exceeds the precision, in which
    ''' case the scale becomes 0. LOB, LONG, date, timestamp, interval and BFILE names get no size,
    ''' and everything else keeps W as the width.
    ''' </summary>
    Private Function GetOracleNativeDT(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""
        Select Case DTName
            Case "Double", "Decimal", "Float", "Number", "Single"
                MDName = "Number"
            Case Else
                MDName = DTName
        End Select

        Select Case UCase(MDName)
            Case "NUMBER"
                If NS > NP Then
                    SetW = NP
                    SetNP = 0
                    SetNS = 0
                Else
                    SetW = NP
                    SetNP = 0
                    SetNS = NS
                End If
            Case "BLOB", "CLOB", "NCLOB", "LONG", "LONGRAW", "DATE", "TIMESTAMP", "TIMESTAMPTZ", "TIMESTAMPLTZ", "INTERVALYM", "INTERVALDS", "BFILE"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case Else
                SetW = W
                SetNP = 0
                SetNS = 0
        End Select
        Return MDName
    End Function

    ''' <summary>
    ''' Maps an OracleDbType enum name from ODP.NET to an Oracle type name. Double and Single keep
    ''' the precision as the width and also keep the scale. The integer types keep the precision as
    ''' the width with scale 0, and Decimal gets all zeros. Character and interval names become
    ''' Varchar2, CLOB, LONG and XMLType become CLOB, and the date and timestamp names become Date.
    ''' </summary>
    Private Function GetOracleODACNativeDT(ByVal ColName As String, ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""
        Select Case UCase(DTName)
            Case "DOUBLE", "SINGLE"
                MDName = "Number"
                SetW = NP
                SetNP = 0
                SetNS = NS
            Case "INT64", "INT32", "INT24", "INT16", "INT8"
                MDName = "Number"
                SetW = NP
                SetNP = 0
                SetNS = 0
            Case "DECIMAL"
                MDName = "Number"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "RAW"
                MDName = "RAW"
            Case "VARCHAR", "VARCHAR2", "INTERVALDS", "INTERVALYM"
                MDName = "Varchar2"
            Case "NVARCHAR"
                MDName = "NVarchar"
            Case "NCHAR"
                MDName = "NChar"
            Case "CLOB", "LONG", "XMLTYPE"
                MDName = "CLOB"
            Case "DATE", "TIMESTAMP", "TIMESTAMPLTZ", "TIMESTAMPTZ"
                MDName = "Date"
            Case "NCLOB"
                MDName = "NCLOB"
            Case "BLOB"
                MDName = "BLOB"
            Case Else
                MDName = DTName
        End Select

        ' This second pass sizes by the mapped name. Number keeps whatever the first pass set. LOB
        ' and date types are zeroed. All other names take W as the width, including Varchar2,
        ' NChar, RAW and unlisted ones. For example, a VARCHAR2 column with ColumnSize 50 comes
        ' out as Varchar2 with width 50.
        Select Case UCase(MDName)
            Case "NUMBER"

            Case "BLOB", "CLOB", "NCLOB", "LONG", "LONGRAW", "DATE", "TIMESTAMP", "TIMESTAMPTZ", "TIMESTAMPLTZ", "INTERVALYM", "INTERVALDS", "BFILE"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case Else
                SetW = W
                SetNP = 0
                SetNS = 0
        End Select
        Return MDName
    End Function

    ''' <summary>
    ''' Maps a provider type name from an Oracle source reached through OleDb or ODBC to an Oracle
    ''' type name. Numeric, Decimal and Single keep the precision as the width and also keep the
    ''' scale, unless the scale exceeds the precision. For example, NP 10 and NS 2 give width 10 and
    ''' scale 2. VarNumeric and Double become an unsized Number.
    ''' </summary>
    Private Function GetOracleOLEDBNativeDT(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""
        Select Case DTName
            Case "VarNumeric", "Double"
                MDName = "Number"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case "Numeric", "Decimal", "Single"
                MDName = "Number"
                If NS > NP Then
                    SetW = NP
                    SetNP = 0
                    SetNS = 0
                Else
                    SetW = NP
                    SetNP = 0
                    SetNS = NS
                End If
            Case "VarBinary", "Binary"
                MDName = "RAW"
            Case "VarChar"
                MDName = "Varchar2"
            Case "VarWChar"
                MDName = "NVarchar2"
            Case "WChar"
                MDName = "NChar"
            Case "LongVarChar"
                MDName = "CLOB"
            Case "DBTimeStamp", "DateTime"
                MDName = "Date"
            Case "LongVarWChar"
                MDName = "NCLOB"
            Case "LongVarBinary", "IMAGE"
                MDName = "BLOB"
            Case Else
                MDName = DTName
        End Select

        ' As in the ODAC mapping, LOB and date types are zeroed here. Every other name except
        ' Number takes W as the width.
        Select Case UCase(MDName)
            Case "NUMBER"

            Case "BLOB", "CLOB", "NCLOB", "LONG", "LONGRAW", "DATE", "TIMESTAMP", "TIMESTAMPTZ", "TIMESTAMPLTZ", "INTERVALYM", "INTERVALDS", "BFILE"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case Else
                SetW = W
                SetNP = 0
                SetNS = 0
        End Select


        Return MDName
    End Function

    ''' <summary>
    ''' Maps a MySqlDbType enum name to a MySQL column type. Byte types with ColumnSize 1 become
    ''' Boolean, and otherwise TinyInt. Text and Blob pick a size tier from W: W 255 gives the Tiny
    ''' form, W 16777215 the Medium form and W -1 the Long form. Text widths outside these tiers
    ''' fall back to Text, and Blob widths to LongBlob. Binary and VarBinary become Char and
    ''' Varchar.
    ''' </summary>
    Private Function GetMySQLNativeDT(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""
        Select Case DTName
            Case "Byte", "UByte"
                If W = 1 Then
                    MDName = "Boolean"
                Else
                    MDName = "TinyInt"
                End If
            Case "Int16", "UInt16"
                MDName = "SmallInt"
            Case "Int32", "UInt32", "UInt24", "Int24"
                MDName = "Integer"
            Case "Int64", "UInt64"
                MDName = "BigInt"
            Case "NewDecimal"
                MDName = "Decimal"
            Case "Year"
                MDName = "Integer"
            Case "Text"
                If W = 255 Then
                    MDName = "TinyText"
                ElseIf W = 65535 Then
                    MDName = "Text"
                ElseIf W = 16777215 Then
                    MDName = "MediumText"
                ElseIf W = -1 Then
                    MDName = "LongText"
                Else
                    MDName = "Text"
                End If
            Case "Blob"
                If W = 255 Then
                    MDName = "TinyBlob"
                ElseIf W = 65535 Then
                    MDName = "Blob"
                ElseIf W = 16777215 Then
                    MDName = "MediumBlob"
                ElseIf W = -1 Then
                    MDName = "LongBlob"
                Else
                    MDName = "LongBlob"
                End If
            Case "Geometry"
                MDName = "LongBlob"
            Case "Binary"
                MDName = "Char"
            Case "VarBinary"
                MDName = "Varchar"
            Case "String"
                MDName = "Varchar"
            Case Else
                MDName = DTName
        End Select

        ' This pass sizes by the mapped name, matched case-sensitively. Floating and decimal types
        ' take the precision as the width and keep the scale, but get all zeros when the scale
        ' exceeds the precision; for example, Decimal with NP 12 and NS 4 gives width 12 and scale
        ' 4. Character types keep W, and everything else, integers included, gets zeros.
        Select Case MDName
            Case "Float", "Double", "Decimal", "BigDecimal"
                If NS > NP Then
                    SetW = 0
                    SetNP = 0
                    SetNS = 0
                Else
                    SetW = NP
                    SetNP = 0
                    SetNS = NS
                End If
            Case "VarChar", "Varchar", "NVarChar", "Char", "NChar", "NVarchar"
                SetW = W
                SetNP = 0
                SetNS = 0
            Case "Integer", "Int", "TinInt", "SmallInt", "BigInt"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case Else
                SetW = 0
                SetNP = 0
                SetNS = 0
        End Select
        Return MDName
    End Function

    ''' <summary>
    ''' ODBC counterpart of the MySQL mapping. The type name comes from GetMysqlDtype, and then the
    ''' same sizing rules apply. The one difference is that Char and NChar are not in the character
    ''' case here, so they get width 0.
    ''' </summary>
    Private Function GetMySQLNativeDTforODBC(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = ""

        MDName = GetMysqlDtype(DTName)

        Select Case MDName
            Case "Float", "Double", "Decimal", "BigDecimal"
                If NS > NP Then
                    SetW = 0
                    SetNP = 0
                    SetNS = 0
                Else
                    SetW = NP
                    SetNP = 0
                    SetNS = NS
                End If
            Case "VarChar", "Varchar", "NVarChar"
                SetW = W
                SetNP = 0
                SetNS = 0
            Case "Integer", "Int", "TinInt", "SmallInt", "BigInt"
                SetW = 0
                SetNP = 0
                SetNS = 0
            Case Else
                SetW = 0
                SetNP = 0
                SetNS = 0
        End Select
        Return MDName

    End Function

    ''' <summary>
    ''' Maps a provider type name to a SQL Server type name via GetMSSQLDtype. Decimal and Numeric
    ''' take the precision as the width and keep the scale. Binary, character and BIT types keep W.
    ''' All other names get zeros.
    ''' </summary>
    Private Function GetMSSQLNativeDT(ByVal DTName As String, ByVal W As Long, ByVal NP As Long, ByVal NS As Long, ByRef SetW As Long, ByRef SetNP As Long, ByRef SetNS As Long) As String
        Dim MDName As String = DTName
        MDName = GetMSSQLDtype(DTName)

        Select Case UCase(MDName)
            Case "DECIMAL", "NUMERIC"
                SetW = NP
                SetNP = 0
                SetNS = NS
            Case "BINARY", "VARBINARY", "CHAR", "NCHAR", "VARCHAR", "NVARCHAR", "BIT"
                SetW = W
                SetNP = 0
                SetNS = 0
            Case Else
                SetW = 0
                SetNP = 0
                SetNS = 0
        End Select
        Return MDName
    End Function

    ''' <summary>
    ''' Closes and disposes only the connection for the current ConnMethod. ConnMethod, DLConnection
    ''' and the connection fields keep their values afterwards. Any exception is caught and
    ''' discarded, so the caller is never told that a close failed.
    ''' </summary>
    Public Sub CloseConnection()
        Try
            If UCase(ConnMethod) = "OLEDB" Then
                If Not OleCn Is Nothing Then
                    OleCn.Close()
                    OleCn.Dispose()
                End If
            ElseIf UCase(ConnMethod) = "ODBC" Then
                If Not OdbcCn Is Nothing Then
                    OdbcCn.Close()
                    OdbcCn.Dispose()
                End If
            ElseIf UCase(ConnMethod) = "MYSQLNET" Then
                If Not MyCn Is Nothing Then
                    MyCn.Close()
                    MyCn.Dispose()
                End If
            ElseIf UCase(ConnMethod) = "ODAC" Then
                If Not OraCn Is Nothing Then
                    OraCn.Close()
                    OraCn.Dispose()
                End If
            ElseIf UCase(ConnMethod) = "SQLCE" Then
                If Not SQLCECn Is Nothing Then
                    SQLCECn.Close()
                    SQLCECn.Dispose()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
