' Stand-in for Oracle.DataAccess.Client.OracleConnection (ODP.NET). "Data Source=NAME" opens the
' SQLite file NAME.db in the folder named by DL_ORACLE_STUB_DIR (default: the temp folder),
' creating it when missing. The Oracle dictionary views the program reads (cat, all_tab_cols,
' all_views, and all_constraints / all_cons_columns / all_indexes / all_ind_columns for
' ConstraintsIndexes) are made as TEMP views over SQLite's own catalogue, with only the columns
' the program selects and filters on. The key views follow each table's primary key (named
' TABLE_PK), its UNIQUE constraints (under the names SQLite gives their indexes) and its other
' indexes; an index made by a statement, even one OracleCommand makes for ALTER TABLE ... ADD,
' is an index, not a constraint.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Oracle.DataAccess.Client

    Public Class OracleConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New SqliteConnection
        Private ConnStr As String = ""

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(ToDateFunction))
        End Sub

        Public Sub New()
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

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return ConnPart("Data Source")
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Open()
            ' Characters a file name can't hold (an EZConnect "host:1521/SID" or a descriptor)
            ' become underscores.
            Dim FileName As String = Regex.Replace(DataSource, "[^A-Za-z0-9._-]", "_") & ".db"
            Dim Folder As String = Environment.GetEnvironmentVariable("DL_ORACLE_STUB_DIR")
            If String.IsNullOrEmpty(Folder) Then Folder = Path.GetTempPath()
            Dim Builder As New SqliteConnectionStringBuilder
            Builder.DataSource = Path.Combine(Folder, FileName)
            ' WAL lets the program write through one connection while its reader on another is still open.
            Inner.ConnectionString = Builder.ConnectionString & ";Journal Mode=WAL"
            Inner.Open()

            ' The connected user owns every table. Owner-qualified names (OWNER.TABLE) reach the
            ' same file through a second name for it.
            Dim Owner As String = UCase(ConnPart("User Id"))
            Dim Cmd As SqliteCommand = Inner.CreateCommand()
            If Owner <> "" And Owner <> "MAIN" And Owner <> "TEMP" Then
                Cmd.CommandText = "ATTACH DATABASE :f AS :o"
                Cmd.Parameters.Add(New SqliteParameter(":f", Builder.DataSource))
                Cmd.Parameters.Add(New SqliteParameter(":o", Owner))
                Cmd.ExecuteNonQuery()
                Cmd.Parameters.Clear()
            End If
            ' A view takes no parameters, so the owner goes in as a quoted literal.
            Dim OwnerLit As String = "'" & Replace(Owner, "'", "''") & "'"
            Dim Objects As String = " FROM main.sqlite_master m WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite\_%' ESCAPE '\'"
            Cmd.CommandText =
                "CREATE TEMP VIEW IF NOT EXISTS cat AS SELECT upper(m.name) AS TABLE_NAME, upper(m.type) AS TABLE_TYPE" & Objects & ";" &
                "CREATE TEMP VIEW IF NOT EXISTS all_tab_cols AS SELECT " & OwnerLit & " AS OWNER, upper(m.name) AS TABLE_NAME, upper(c.name) AS COLUMN_NAME," &
                " c.cid + 1 AS COLUMN_ID, c.type AS DATA_TYPE, CASE c.""notnull"" WHEN 0 THEN 'Y' ELSE 'N' END AS NULLABLE, replace(c.dflt_value, '" & Replace(OracleCommand.SysDate, "'", "''") & "', 'SYSDATE') AS DATA_DEFAULT" &
                Replace(Objects, " WHERE ", " JOIN pragma_table_info(m.name, 'main') c WHERE ") & ";" &
                "CREATE TEMP VIEW IF NOT EXISTS all_views AS SELECT " & OwnerLit & " AS OWNER, upper(m.name) AS VIEW_NAME," &
                " trim(substr(m.sql, instr(upper(replace(replace(replace(m.sql, char(13), ' '), char(10), ' '), char(9), ' ')), ' AS ') + 4), ' ' || char(9, 10, 13)) AS TEXT" &
                " FROM main.sqlite_master m WHERE m.type = 'view';"
            ' The primary key's own index is left out of all_indexes; a UNIQUE constraint's index is
            ' listed under the constraint's name, as in Oracle.
            Dim PkCols As String = Replace(Objects, " WHERE ", " JOIN pragma_table_info(m.name, 'main') c WHERE ") & " AND c.pk > 0"
            Dim Indexes As String = Replace(Objects, " WHERE ", " JOIN pragma_index_list(m.name, 'main') l WHERE ")
            Dim IndCols As String = Replace(Indexes, " WHERE ", " JOIN pragma_index_info(l.name, 'main') i WHERE ")
            Cmd.CommandText &=
                "CREATE TEMP VIEW IF NOT EXISTS all_constraints AS SELECT " & OwnerLit & " AS OWNER, upper(m.name) || '" & OracleCommand.PkSuffix & "' AS CONSTRAINT_NAME, 'P' AS CONSTRAINT_TYPE, upper(m.name) AS TABLE_NAME" & PkCols &
                " UNION SELECT " & OwnerLit & ", upper(l.name), 'U', upper(m.name)" & Indexes & " AND l.origin = 'u';" &
                "CREATE TEMP VIEW IF NOT EXISTS all_cons_columns AS SELECT " & OwnerLit & " AS OWNER, upper(m.name) || '" & OracleCommand.PkSuffix & "' AS CONSTRAINT_NAME, upper(c.name) AS COLUMN_NAME, c.pk AS POSITION" & PkCols &
                " UNION ALL SELECT " & OwnerLit & ", upper(l.name), upper(i.name), i.seqno + 1" & IndCols & " AND l.origin = 'u';" &
                "CREATE TEMP VIEW IF NOT EXISTS all_indexes AS SELECT " & OwnerLit & " AS OWNER, upper(l.name) AS INDEX_NAME, CASE l.""unique"" WHEN 1 THEN 'UNIQUE' ELSE 'NONUNIQUE' END AS UNIQUENESS," &
                " " & OwnerLit & " AS TABLE_OWNER, upper(m.name) AS TABLE_NAME" & Indexes & " AND l.origin <> 'pk';" &
                "CREATE TEMP VIEW IF NOT EXISTS all_ind_columns AS SELECT " & OwnerLit & " AS INDEX_OWNER, upper(l.name) AS INDEX_NAME, upper(i.name) AS COLUMN_NAME, i.seqno + 1 AS COLUMN_POSITION" & IndCols & " AND l.origin <> 'pk'"
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Read committed, Oracle's own level, is a deferred BEGIN in SQLite; an immediate one would
            ' also lock the owner's name for the same file, against itself.
            Return Inner.BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OracleCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Inner.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Value of a connection string key ("User Id" also matches "User ID" and "UID"), or "".</summary>
        Private Function ConnPart(ByVal Key As String) As String
            For Each Part As String In Split(ConnStr, ";")
                Dim Eq As Integer = InStr(Part, "=")
                If Eq > 0 Then
                    Dim K As String = UCase(Replace(Trim(Left(Part, Eq - 1)), " ", ""))
                    If K = UCase(Replace(Key, " ", "")) Or (Key = "User Id" And K = "UID") Then Return Trim(Mid(Part, Eq + 1))
                End If
            Next
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' Oracle TO_DATE(text, mask). The program sends only 'yyyy-MM-dd HH:mm:ss' text with the mask
    ''' 'yyyy-mm-dd HH24:mi:ss', which is already the form SQLite holds dates in, so the text goes back as it is.
    ''' </summary>
    <SqliteFunction(Name:="TO_DATE", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class ToDateFunction
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return args(0)
        End Function
    End Class

End Namespace
