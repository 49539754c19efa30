' Stand-in for System.Data.SqlServerCe (SQL Server Compact), which can't be had here. The .sdf file
' is a SQLite database, reached through Mono.Data.Sqlite; only the members the program uses.
Imports System.Globalization

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Inherits DbConnection

        Private ConnStr As String
        Friend Inner As SqliteConnection

        Shared Sub New()
            ' Serves the T-SQL of the repository queries, e.g. Convert(NVarchar(10),[LastRunTime],108).
            SqliteFunction.RegisterFunction(GetType(NVarcharFunction))
            SqliteFunction.RegisterFunction(GetType(ConvertFunction))
        End Sub

        Public Sub New(ByVal connectionString As String)
            ConnStr = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return ConnStr
            End Get
            Set(ByVal value As String)
                ConnStr = value
            End Set
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnStr}
                Dim path As String = CStr(b("Data Source"))
                ' Mono's MONO_IOMAP does not reach native SQLite, so the Windows separators go here.
                If IO.Path.DirectorySeparatorChar = "/"c Then path = path.Replace("\"c, "/"c)
                Return path
            End Get
        End Property

        ' Like SQL CE, a missing file is an error: SQLite must not create it.
        Public Overrides Sub Open()
            ' Only Data Source and FailIfMissing reach SQLite, so any other keyword of the
            ' connection string, such as Password, is dropped, where SQL CE applies it.
            Dim b As New DbConnectionStringBuilder
            b("Data Source") = DataSource
            b("FailIfMissing") = True
            Inner = New SqliteConnection(b.ConnectionString)
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Inner IsNot Nothing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' Gives the SQLite engine's version, not a SQL CE version, and throws
                ' NullReferenceException before Open, since Inner is set only there.
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' The transaction is a SqliteTransaction, not the SqlCeTransaction SQL CE returns; the
            ' command's DbTransaction setter casts to exactly this type.
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlCeCommand("", Me)
        End Function
    End Class

    Public Class SqlCeCommand
        Inherits DbCommand

        Private Inner As New SqliteCommand
        Private Conn As SqlCeConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Inner.CommandText = commandText
            Conn = connection
        End Sub

        ' The SQLite connection exists only once the SQL CE connection is open.
        Private Function Bound() As SqliteCommand
            ' With no connection set, Conn is Nothing and this throws NullReferenceException,
            ' where SQL CE reports an InvalidOperationException.
            Inner.Connection = Conn.Inner
            Return Inner
        End Function

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Conn
            End Get
            Set(ByVal value As DbConnection)
                Conn = CType(value, SqlCeConnection)
            End Set
        End Property

        Public Overrides Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(ByVal value As CommandType)
                Inner.CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean
            Get
                Return Inner.DesignTimeVisible
            End Get
            Set(ByVal value As Boolean)
                Inner.DesignTimeVisible = value
            End Set
        End Property

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return Inner.UpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                Inner.UpdatedRowSource = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Inner.Transaction
            End Get
            Set(ByVal value As DbTransaction)
                Inner.Transaction = CType(value, SqliteTransaction)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                ' These parameters, like those CreateParameter gives, are SQLite's and not
                ' SqlCeParameter, so there is no SqlDbType to set on them.
                Return Inner.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Inner.CreateParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return New SqlCeDataReader(Bound().ExecuteReader(behavior))
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Bound().ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Bound().ExecuteScalar()
        End Function

        Public Overrides Sub Prepare()
            Bound().Prepare()
        End Sub

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class SqlCeDataReader
        Inherits DbDataReader

        Private R As DbDataReader

        Friend Sub New(ByVal reader As DbDataReader)
            R = reader
        End Sub

        ' Column names match whatever their case, as in SQL CE (e.g. Reader("Sessionid")).
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For i As Integer = 0 To R.FieldCount - 1
                If String.Equals(R.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return R.GetValue(GetOrdinal(name))
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return R.GetValue(ordinal)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return R.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return R.NextResult()
        End Function

        Public Overrides Sub Close()
            R.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return R.GetSchemaTable()
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return R.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return R.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return R.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return R.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return R.RecordsAffected
            End Get
        End Property

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return R.GetName(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return R.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return R.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return R.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return R.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return R.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return R.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return R.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return R.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return R.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return R.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return R.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return R.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return R.GetDouble(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return R.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return R.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return R.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return R.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return R.GetInt64(ordinal)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return R.GetString(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

    ' NVarchar(n) as the type argument of Convert: only names the type.
    <SqliteFunction(Name:="NVarchar", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class NVarcharFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return "NVarchar"
        End Function
    End Class

    ' T-SQL Convert(type, value, style); style 108 gives the time of day as hh:mm:ss.
    <SqliteFunction(Name:="Convert", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class ConvertFunction
        Inherits SqliteFunction

        ''' <summary>
        ''' The type argument is ignored and only style 108 converts; any other style returns the
        ''' value as stored, where SQL CE converts it to the named type, and the two-argument form
        ''' without a style is not registered at all.
        ''' </summary>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(1) Is Nothing OrElse TypeOf args(1) Is DBNull Then Return DBNull.Value
            If CInt(args(2)) = 108 Then Return Date.Parse(CStr(args(1)), CultureInfo.InvariantCulture).ToString("HH:mm:ss")
            Return args(1)
        End Function
    End Class

End Namespace
