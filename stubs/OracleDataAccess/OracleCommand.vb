' Stand-in for Oracle.DataAccess.Client.OracleCommand (ODP.NET): hands the SQL on to a
' SqliteCommand, after rewriting the few Oracle statements SQLite doesn't know. Parameters bind
' by position, as ODP.NET does by default. ALTER TABLE t ADD PRIMARY KEY (...) and ALTER TABLE t
' ADD CONSTRAINT n UNIQUE (...), the forms ConstraintsIndexes sends, become the unique index SQLite
' can hold: named n, or t_PK for the primary key.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Oracle.DataAccess.Client

    Public Class OracleCommand
        Inherits DbCommand

        Private ReadOnly Inner As New SqliteCommand
        Private Conn As OracleConnection
        Private Trans As DbTransaction
        Private SqlText As String = ""

        ' ODP.NET fetch sizes for LONG and LOB columns; SQLite always returns whole values.
        Public Property InitialLONGFetchSize As Integer
        Public Property InitialLOBFetchSize As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal conn As OracleConnection)
            SqlText = cmdText
            DbConnection = conn
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return SqlText
            End Get
            Set(ByVal value As String)
                SqlText = value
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

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return Inner.UpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                Inner.UpdatedRowSource = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Conn
            End Get
            Set(ByVal value As DbConnection)
                Conn = value
                Inner.Connection = If(Conn Is Nothing, Nothing, Conn.Inner)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Trans
            End Get
            Set(ByVal value As DbTransaction)
                Trans = value
                Inner.Transaction = value
            End Set
        End Property

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Inner.CreateParameter()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            PassOn()
            Return New OracleDataReader(Inner.ExecuteReader(behavior))
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            PassOn()
            Return Inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            PassOn()
            Return Inner.ExecuteScalar()
        End Function

        ' SQLite's form of Oracle's SYSDATE, the server's local time; all_tab_cols shows it as SYSDATE again.
        Friend Const SysDate As String = "datetime('now','localtime')"

        ' The name of a table's primary key (TABLE_PK), declared or added; all_constraints names it so.
        Friend Const PkSuffix As String = "_PK"

        ''' <summary>
        ''' Puts the SQLite form of the text on the inner command and names the parameters after the
        ''' :name placeholders, in order (placeholders inside quotes don't count).
        ''' </summary>
        Private Sub PassOn()
            Dim Sql As String = SqlText
            Sql = Regex.Replace(Sql, "^\s*TRUNCATE\s+TABLE\s+", "DELETE FROM ", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "^(\s*DROP\s+TABLE\s+.*?)\s+CASCADE\s+CONSTRAINTS\s*$", "$1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Sql = Regex.Replace(Sql, "^\s*CREATE\s+OR\s+REPLACE\s+VIEW\s+([^\s(]+)", "DROP VIEW IF EXISTS $1;CREATE VIEW $1", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "\bDEFAULT\s+SYSDATE\b", "DEFAULT (" & SysDate & ")", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "^\s*ALTER\s+TABLE\s+(\S+)\s+ADD\s+PRIMARY\s+KEY\s*\(", "CREATE UNIQUE INDEX ${1}" & PkSuffix & " ON $1 (", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "^\s*ALTER\s+TABLE\s+(\S+)\s+ADD\s+CONSTRAINT\s+(\S+)\s+UNIQUE\s*\(", "CREATE UNIQUE INDEX $2 ON $1 (", RegexOptions.IgnoreCase)
            Inner.CommandText = Sql

            Dim Pos As Integer = 0
            For Each M As Match In Regex.Matches(Sql, "'[^']*'|""[^""]*""|:(\w+)")
                If M.Groups(1).Success And Pos < Inner.Parameters.Count Then
                    Inner.Parameters(Pos).ParameterName = ":" & M.Groups(1).Value
                    Pos += 1
                End If
            Next
        End Sub
    End Class

End Namespace
