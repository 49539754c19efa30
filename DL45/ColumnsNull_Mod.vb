''' <summary>
''' Reads the nullability and default value of each column of one source table and writes them into
''' the matching SDCols entries as fragments such as " NOT NULL", " DEFAULT 0" or " IDENTITY (1,1)",
''' rewritten for the destination database named by DDB_Renamed. GetColNullAttributes chooses the
''' metadata source from SDB: ADO.NET GetSchema for Access, FoxPro, MSSQL and the rest, SHOW COLUMNS
''' for MySQL, and all_tab_cols for Oracle. It passes each column row to SetColNullAttr, which finds
''' entries by TabId and column name. For MSSQL to MSSQL it then calls Get_MSSQL_Identity_Cols,
''' which fills only entries whose DefAttr is still empty, so it has to run after the defaults are
''' set. TargetMySQLVer decides when CURRENT_TIMESTAMP may be kept for a MySQL destination.
''' </summary>
Module ColumnsNull_Mod
    ''' <summary>
    ''' Pos is the index of the table in STabs; its TableName, OwnName, TabId and ImpDefVal drive
    ''' every lookup below.
    ''' </summary>
    Public Sub GetColNullAttributes(Pos As Double)
        Dim Rdr As System.Data.Common.DbDataReader

        ' Any error jumps to L0, which logs it and closes the connection, so columns not yet
        ' reached keep their previous NullAttr and DefAttr.
        On Error GoTo L0

        ' These source and destination combinations get no lookup at all, and their SDCols
        ' attributes stay as they were.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then Exit Sub
        If SDB = "TEXT" Or SDB = "TEXTPOLL" Or SDB = "EXCEL" Or DDB_Renamed = "TEXT" Then Exit Sub

        Dim Conn As System.Data.Common.DbConnection
        Dim DT As DataTable

        ' The provider follows SConnType, and any value other than OLEDB, ODAC or MYSQLNET falls
        ' back to ODBC. This connection is opened for every branch, including MySQL and Oracle,
        ' which read through their own DLClass connection, and it is closed at the end or in the
        ' handler.
        If SConnType = "OLEDB" Then
            Conn = New System.Data.OleDb.OleDbConnection
            Conn.ConnectionString = SConn
            Conn.Open()
        Else
            If SConnType = "ODAC" Then
                Conn = New Oracle.DataAccess.Client.OracleConnection
                Conn.ConnectionString = SConn
                Conn.Open()
            Else
                If SConnType = "MYSQLNET" Then
                    Conn = New MySql.Data.MySqlClient.MySqlConnection
                    Conn.ConnectionString = SConn
                    Conn.Open()
                Else
                    Conn = New System.Data.Odbc.OdbcConnection
                    Conn.ConnectionString = SConn
                    Conn.Open()
                End If
            End If
        End If

        Dim dbSchemaTable As String = "Table Name:" + STabs(Pos).TableName + vbCrLf

        ' GetSchema("columns") with no restrictions lists the columns of every table, so rows are
        ' kept only when table_name equals this table's name exactly. is_nullable is passed to a
        ' Boolean parameter, so the provider's value must convert to Boolean.
        If SDB = "ACCESS" Or SDB = "FOXPRO" Then
            DT = Conn.GetSchema("columns")
            Rdr = DT.CreateDataReader
            While Rdr.Read
                If Convert.ToString(Rdr("table_name")) = STabs(Pos).TableName Then
                    ' A DBNull default becomes "", which SetColNullAttr treats as having no
                    ' default.
                    SetColNullAttr(STabs(Pos).TabId, Rdr("column_name"), Rdr("is_nullable"), IIf(IsDBNull(Rdr("column_default")), "", Rdr("column_default")), Pos)
                End If
            End While
            If Not Rdr.IsClosed Then Rdr.Close()
        Else
            If SDB = "MySQL" Then
                Dim NMLog As New DLClass
                NMLog.OpenConnection(SConn, SConnType, SDB)
                ' Backticks inside the name are doubled so it stays one quoted identifier, e.g.
                ' a`b becomes `a``b`.
                Rdr = NMLog.GetReader("show columns from `" & Replace(STabs(Pos).TableName, "`", "``") & "`")
                While Rdr.Read
                    ' SHOW COLUMNS reports Null as "YES" or "NO", and only "NO" yields not
                    ' nullable. Extra is passed on so that an auto_increment column can become
                    ' IDENTITY when defaults are not imported.
                    SetColNullAttr(STabs(Pos).TabId, Rdr("Field"), IIf(Rdr("Null") = "NO", False, True), IIf(IsDBNull(Rdr("Default")), "", Rdr("Default")), Pos, Rdr("Extra"))
                End While
                If Not Rdr.IsClosed Then Rdr.Close()
                NMLog.CloseConnection()
            Else
                If SDB = "MSSQL" Then
                    ' Position 0 stays Nothing, leaving the first restriction open. Positions 1
                    ' and 2 hold owner and table, so the returned rows belong to this table only,
                    ' and the loop needs no name check.
                    Dim Rest(2) As String
                    Rest(1) = STabs(Pos).OwnName
                    Rest(2) = STabs(Pos).TableName
                    DT = Conn.GetSchema("Columns", Rest)
                    Rdr = DT.CreateDataReader
                    While Rdr.Read
                        SetColNullAttr(STabs(Pos).TabId, Rdr("column_name"), Rdr("is_nullable"), IIf(IsDBNull(Rdr("column_default")), "", Rdr("column_default")), Pos)
                    End While
                    If Not Rdr.IsClosed Then Rdr.Close()
                Else
                    If SDB = "ORACLE" Then
                        ' Owner and table are upper-cased to match the dictionary's stored names,
                        ' and single quotes are doubled, e.g. O'Hara becomes 'O''HARA'. Dictionary
                        ' columns with no SDCols entry are ignored by SetColNullAttr.
                        Dim SQL As String = "Select column_name,nullable,data_default from all_tab_cols where owner='" & UCase(Replace(STabs(Pos).OwnName, "'", "''")) & "' AND table_name='" & UCase(Replace(STabs(Pos).TableName, "'", "''")) & "'"
                        Dim NMLog As New DLClass
                        Dim scol As String = ""
                        NMLog.OpenConnection(SConn, SConnType, SDB)
                        Rdr = NMLog.GetReader(SQL)
                        While Rdr.Read
                            ' data_default is read by ordinal 2, the third selected column, and
                            ' trimmed so surrounding spaces do not reach the DEFAULT clause.
                            If Rdr.IsDBNull(2) Then
                                scol = ""
                            Else
                                scol = Trim(Rdr.GetString(2))
                            End If
                            ' Oracle's nullable column holds "Y" or "N", and only "Y" is passed as
                            ' True.
                            SetColNullAttr(STabs(Pos).TabId, Rdr("column_name"), IIf(Rdr("nullable") = "Y", True, False), scol, Pos)
                        End While
                        If Not Rdr.IsClosed Then Rdr.Close()
                        NMLog.CloseConnection()
                    Else
                        DT = Conn.GetSchema("Columns")
                        Rdr = DT.CreateDataReader
                        While Rdr.Read
                            ' The schema lists the columns of every table, so only rows of this
                            ' table are used.
                            If Convert.ToString(Rdr("table_name")) = STabs(Pos).TableName Then
                                SetColNullAttr(STabs(Pos).TabId, Rdr("column_name"), Rdr("is_nullable"), IIf(IsDBNull(Rdr("column_default")), "", Rdr("column_default")), Pos)
                            End If
                        End While
                        If Not Rdr.IsClosed Then Rdr.Close()
                    End If
                End If
            End If
        End If
        ' Each branch has already closed its reader, so this check only clears the reference.
        If Not Rdr.IsClosed Then Rdr.Close()
        Rdr = Nothing
        ' Identity details come last because Get_MSSQL_Identity_Cols writes only into entries
        ' whose DefAttr is still empty after the defaults above.
        If SDB = "MSSQL" And DDB_Renamed = "MSSQL" Then 'Retrieve Identity Columns
            Get_MSSQL_Identity_Cols(STabs(Pos).TabId, Pos)
        End If
        If Conn IsNot Nothing Then Conn.Close()
        Exit Sub
L0:
        ' SQLDump selects which log the error text goes to.
        If SQLDump = False Then
            SetLogTxt("E", vbCrLf & "Error occurred in retrieving Not Null and Default Attributes" & vbCrLf & Err.Description)
        Else
            SetLogTxtSQL("E", vbCrLf & "Error occurred in retrieving Not Null and Default Attributes" & vbCrLf & Err.Description)
        End If
        If Conn IsNot Nothing Then Conn.Close()
    End Sub
    ''' <summary>
    ''' Every SDCols entry is scanned without stopping at a match. Each entry with this TabId and
    ''' ColName gets NullAttr. DefAttr is set only when STabs(Pos).ImpDefVal is "Y" and the
    ''' destination is not ACCESS. A name with no entry changes nothing.
    ''' </summary>
    Private Sub SetColNullAttr(ByVal TabId As Double, ByVal ColName As String, ByVal NullAttr As Boolean, ByVal DefAttr As String, ByVal Pos As Integer, Optional AutoInc As String = "")
        'Sets Col Attributes for each table first find the col position in SDCols in the TabId
        ' Column names are unique to a Table
        Dim Count As Integer
        For Count = 0 To UBound(SDCols)
            If SDCols(Count).TabId = TabId And SDCols(Count).SCName = ColName Then
                ' The leading space lets the fragment be appended directly after a column's type.
                If NullAttr = False Then
                    SDCols(Count).NullAttr = " NOT NULL"
                Else
                    SDCols(Count).NullAttr = ""
                End If
                If STabs(Pos).ImpDefVal = "Y" And DDB_Renamed <> "ACCESS" Then
                    ' With an empty default, no branch below assigns DefAttr, so the entry keeps
                    ' its previous value.
                    If Len(DefAttr) > 0 Then
                        If SDB = "MySQL" Then
                            ' A value made only of quotes, such as '' or '''', is empty once
                            ' quotes are removed and takes the last branch.
                            If DefAttr = "00:00:00" Or DefAttr = "N''" Then
                                SDCols(Count).DefAttr = ""
                            ElseIf Len(Replace(DefAttr, "'", "")) > 0 Then
                                ' A numeric default is written bare, e.g. 5 gives " DEFAULT 5".
                                ' CURRENT_TIMESTAMP is mapped per destination, and for
                                ' destinations other than MSSQL, MySQL and ORACLE it is not
                                ' assigned at all.
                                If IsNumeric(DefAttr) Then
                                    SDCols(Count).DefAttr = " DEFAULT " & DefAttr
                                Else
                                    If UCase(DefAttr) = "CURRENT_TIMESTAMP" Then
                                        If DDB_Renamed = "MSSQL" Or DDB_Renamed = "MySQL" Then
                                            SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                        Else
                                            If DDB_Renamed = "ORACLE" Then
                                                SDCols(Count).DefAttr = " DEFAULT SYSDATE"
                                            End If
                                        End If
                                    Else
                                        ' Quotes are doubled so the text stays one literal, e.g.
                                        ' O'Neil gives " DEFAULT 'O''Neil'".
                                        SDCols(Count).DefAttr = " DEFAULT '" & Replace(DefAttr, "'", "''") & "'"
                                    End If
                                End If
                            Else
                                SDCols(Count).DefAttr = "" 'Empty string is passed as Default or ''
                            End If
                        ElseIf SDB = "MSSQL" Then
                            ' Every parenthesis is removed from the reported default, e.g. ((0))
                            ' becomes 0, (getdate()) becomes getdate and (N'abc') becomes N'abc'.
                            DefAttr = Replace(Replace(DefAttr, "(", "", 1), ")", "", 1)
                            ' ('NULL') has become 'NULL' at this point and is turned into the bare
                            ' keyword.
                            DefAttr = IIf(DefAttr = "'NULL'", "NULL", DefAttr)
                            If Len(DefAttr) = 0 Or DefAttr = "00:00:00" Or DefAttr = "N''" Or DefAttr = "''" Then
                                SDCols(Count).DefAttr = ""
                            ElseIf UCase(DefAttr) = "GETDATE" Then

                                ' The current-date default is translated per destination, and a
                                ' destination not listed here is left unassigned.
                                If DDB_Renamed = "MySQL" Then
                                    'MySQL 5.5 doesn't like nondeterministic default value. Nested functions causing a problem
                                    If TargetMySQLVer() >= 5.6 Then
                                        ' From 5.6 on, both TIMESTAMP and DATETIME columns keep
                                        ' CURRENT_TIMESTAMP. Below that, only TIMESTAMP does, and
                                        ' other types get no default.
                                        If UCase(SDCols(Count).DDType) = "TIMESTAMP" Or UCase(SDCols(Count).DDType) = "DATETIME" Then
                                            SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                        Else
                                            SDCols(Count).DefAttr = ""
                                        End If
                                    Else
                                        If UCase(SDCols(Count).DDType) = "TIMESTAMP" Then
                                            SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                        Else
                                            SDCols(Count).DefAttr = ""
                                        End If
                                    End If
                                ElseIf DDB_Renamed = "ORACLE" Then
                                    SDCols(Count).DefAttr = " DEFAULT SYSDATE"
                                ElseIf DDB_Renamed = "MSSQL" Then
                                    SDCols(Count).DefAttr = " DEFAULT GETDATE()"
                                End If
                            ElseIf UCase(DefAttr) = "CURRENT_TIMESTAMP" Then
                                If DDB_Renamed = "MySQL" Then
                                    SDCols(Count).DefAttr = ""
                                ElseIf DDB_Renamed = "ORACLE" Then
                                    SDCols(Count).DefAttr = " DEFAULT SYSDATE"
                                ElseIf DDB_Renamed = "MSSQL" Then
                                    SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                End If
                            ElseIf UCase(DefAttr) = "NEWID" Then
                                If DDB_Renamed = "MSSQL" Then
                                    SDCols(Count).DefAttr = " DEFAULT NewID()"
                                Else
                                    SDCols(Count).DefAttr = ""
                                End If
                            Else
                                ' Stripped numbers such as 1 from ((1)) are written without
                                ' quotes.
                                If IsNumeric(DefAttr) Then
                                    SDCols(Count).DefAttr = " DEFAULT " & DefAttr
                                Else
                                    ' Only the N is dropped here. The next two steps remove the
                                    ' outer quotes, so N'abc' becomes abc and is written as "
                                    ' DEFAULT 'abc'".
                                    If Left(DefAttr, 2) = "N'" Then
                                        DefAttr = Right(DefAttr, Len(DefAttr) - 1)
                                    End If
                                    If Left(DefAttr, 1) = "'" Then
                                        DefAttr = Right(DefAttr, Len(DefAttr) - 1)
                                    End If
                                    If Right(DefAttr, 1) = "'" Then
                                        DefAttr = Left(DefAttr, Len(DefAttr) - 1)
                                    End If
                                    ' An unquoted NULL, including one produced from 'NULL' above,
                                    ' is written as the keyword rather than as text.
                                    If DefAttr = "NULL" Then
                                        SDCols(Count).DefAttr = " DEFAULT " & DefAttr
                                    Else
                                        SDCols(Count).DefAttr = " DEFAULT '" & DefAttr & "'"
                                    End If
                                End If
                            End If
                        ElseIf SDB = "ACCESS" Then
                            ' Every occurrence of DQ is removed, and then single quotes are
                            ' doubled for the literals built below.
                            If InStr(DefAttr, DQ) > 0 Then
                                DefAttr = Replace(DefAttr, DQ, "")
                            End If
                            If InStr(DefAttr, "'") > 0 Then
                                DefAttr = Replace(DefAttr, "'", "''")
                            End If
                            ' Boolean defaults match "=No" and "=YES" exactly as written.
                            ' Text-typed destination columns get 'F' or 'T', others get 0 or 1,
                            ' and any other value gives no default.
                            If SDCols(Count).SDtype = "Boolean" Then
                                If DefAttr = "=No" Then
                                    If SDCols(Count).DDType = "Varchar" Or SDCols(Count).DDType = "Varchar2" Or SDCols(Count).DDType = "Char" Or SDCols(Count).DDType = "Text" Then
                                        SDCols(Count).DefAttr = " DEFAULT 'F'"
                                    Else
                                        SDCols(Count).DefAttr = " DEFAULT 0"
                                    End If
                                Else
                                    If DefAttr = "=YES" Then
                                        If SDCols(Count).DDType = "Varchar" Or SDCols(Count).DDType = "Varchar2" Or SDCols(Count).DDType = "Char" Or SDCols(Count).DDType = "Text" Then
                                            SDCols(Count).DefAttr = " DEFAULT 'T'"
                                        Else
                                            SDCols(Count).DefAttr = " DEFAULT 1"
                                        End If
                                    Else
                                        SDCols(Count).DefAttr = ""
                                    End If
                                End If
                            Else
                                ' Only NOW() is translated for date columns, and other date
                                ' defaults leave DefAttr unassigned. A MySQL version of exactly
                                ' 5.6 takes the else path, so only a TIMESTAMP column keeps the
                                ' default there.
                                If SDCols(Count).SDtype = "DateTime" Or SDCols(Count).SDtype = "Date" Then
                                    If UCase(DefAttr) = "NOW()" Then
                                        If DDB_Renamed = "MySQL" Then
                                            If TargetMySQLVer() > 5.6 Then
                                                SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                            Else
                                                If UCase(SDCols(Count).DDType) = "TIMESTAMP" Then
                                                    SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                                Else
                                                    SDCols(Count).DefAttr = ""
                                                End If
                                            End If
                                        ElseIf DDB_Renamed = "ORACLE" Then
                                            SDCols(Count).DefAttr = " DEFAULT SYSDATE"
                                        ElseIf DDB_Renamed = "MSSQL" Then
                                            SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                        End If
                                    End If
                                Else
                                    ' Non-numeric values are quoted, e.g. abc gives " DEFAULT
                                    ' 'abc'" while 12 gives " DEFAULT 12".
                                    SDCols(Count).DefAttr = " DEFAULT " & IIf(IsNumeric(DefAttr), "", "'") & DefAttr & IIf(IsNumeric(DefAttr), "", "'")
                                End If
                            End If

                        ElseIf SDB = "ORACLE" Then
                            ' SYSDATE is matched without regard to case after the trim applied
                            ' while reading.
                            If UCase(DefAttr) = "SYSDATE" Then
                                If DDB_Renamed = "MySQL" Then
                                    If TargetMySQLVer() >= 5.6 Then
                                        SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                    Else
                                        If UCase(SDCols(Count).DDType) = "TIMESTAMP" Then
                                            SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                        Else
                                            SDCols(Count).DefAttr = ""
                                        End If
                                    End If
                                ElseIf DDB_Renamed = "ORACLE" Then
                                    SDCols(Count).DefAttr = " DEFAULT SYSDATE"
                                ElseIf DDB_Renamed = "MSSQL" Then
                                    SDCols(Count).DefAttr = " DEFAULT CURRENT_TIMESTAMP"
                                End If
                            Else
                                ' Defaults that call a sequence's NEXTVAL are not carried over.
                                If InStr(DefAttr, "NEXTVAL") > 0 Then
                                    SDCols(Count).DefAttr = ""
                                Else
                                    If DDB_Renamed = "MySQL" And InStr(UCase(SDCols(Count).DDType), "BLOB") > 0 Then
                                        DefAttr = ""
                                    Else
                                        ' Oracle's default text is copied verbatim, so a literal
                                        ' that is already quoted, such as 'A', stays quoted.
                                        SDCols(Count).DefAttr = " DEFAULT " & DefAttr
                                    End If
                                End If
                            End If
                        ElseIf SDB = "FOXPRO" Then
                            ' Only the exact lowercase text newid() is dropped, and anything else
                            ' is quoted unless numeric.
                            If DefAttr = "newid()" Then
                                SDCols(Count).DefAttr = ""
                            Else
                                SDCols(Count).DefAttr = " DEFAULT " & IIf(IsNumeric(DefAttr), "", "'") & DefAttr & IIf(IsNumeric(DefAttr), "", "'")
                            End If
                        Else
                            ' Other sources use the same rule: bare if numeric, otherwise wrapped
                            ' in single quotes.
                            SDCols(Count).DefAttr = " DEFAULT " & IIf(IsNumeric(DefAttr), "", "'") & DefAttr & IIf(IsNumeric(DefAttr), "", "'")
                        End If
                    Else
                        ' When defaults are not imported, a MySQL auto_increment column becomes
                        ' IDENTITY for an MSSQL destination, and every other column has its
                        ' default cleared.
                        If SDB = "MySQL" And UCase(AutoInc) = "AUTO_INCREMENT" Then
                            If DDB_Renamed = "MSSQL" Then
                                SDCols(Count).DefAttr = " IDENTITY"
                            Else
                                SDCols(Count).DefAttr = ""
                            End If
                        Else
                            SDCols(Count).DefAttr = ""
                        End If
                    End If
                End If
            End If
        Next Count
    End Sub
    ''' <summary>
    ''' Copies seed and increment of SQL Server identity columns into DefAttr. Any error jumps to L0,
    ''' is logged, and the reader and connection are closed.
    ''' </summary>
    Private Sub Get_MSSQL_Identity_Cols(ByVal TabId As Integer, ByVal Pos As Integer)
        ' The handler at L0 closes whatever the reader and DLClass connection have opened.
        On Error GoTo L0
        Dim Count As Integer
        Dim NMLog As New DLClass
        NMLog.OpenConnection(SConn, SConnType, SDB)
        ' Owner and table are matched by name through OBJECT_SCHEMA_NAME and OBJECT_NAME, with
        ' single quotes doubled.
        Dim MyReader As System.Data.IDataReader = NMLog.GetReader("SELECT count(*) FROM sys.identity_columns WHERE OBJECT_SCHEMA_NAME(object_id)='" & Replace(STabs(Pos).OwnName, "'", "''") & "' AND OBJECT_NAME(object_id)='" & Replace(STabs(Pos).TableName, "'", "''") & "'")
        MyReader.Read()
        ' The count query's reader is closed before the second query reuses the same DLClass
        ' connection. When the count is zero, only that first reader is closed below.
        If MyReader(0) > 0 Then
            If MyReader.IsClosed = False Then MyReader.Close()
            MyReader = NMLog.GetReader("SELECT OBJECT_SCHEMA_NAME(object_id) AS USERNAME,OBJECT_NAME(object_id) AS TABLENAME, NAME AS COLUMNNAME,SEED_VALUE,INCREMENT_VALUE FROM sys.identity_columns WHERE OBJECT_SCHEMA_NAME(object_id)='" & Replace(STabs(Pos).OwnName, "'", "''") & "' AND OBJECT_NAME(object_id)='" & Replace(STabs(Pos).TableName, "'", "''") & "'")
            While MyReader.Read
                For Count = 0 To UBound(SDCols)
                    ' The Len check stops an identity from overwriting a default already set, and
                    ' Exit For stops at the first matching entry for each identity row.
                    If SDCols(Count).TabId = TabId And SDCols(Count).SCName = MyReader("ColumnName") And Len(SDCols(Count).DefAttr) = 0 Then
                        ' Seed and increment are concatenated as returned, e.g. seed 1 and
                        ' increment 1 give " IDENTITY (1,1)".
                        SDCols(Count).DefAttr = " IDENTITY (" & MyReader("SEED_VALUE") & "," & MyReader("INCREMENT_VALUE") & ")"
                        Exit For
                    End If
                Next
            End While
        End If
        If MyReader.IsClosed = False Then MyReader.Close()
        NMLog.CloseConnection()
        NMLog = Nothing
        Exit Sub
L0:
        If SQLDump = False Then
            SetLogTxt("E", vbCrLf & "Error occurred in retrieving Identity Columns" & vbCrLf & Err.Description)
        Else
            SetLogTxtSQL("E", vbCrLf & "Error occurred in retrieving Identity Columns" & vbCrLf & Err.Description)
        End If
        If MyReader IsNot Nothing AndAlso MyReader.IsClosed = False Then MyReader.Close()
        If NMLog IsNot Nothing Then NMLog.CloseConnection()
    End Sub
    ''' <summary>
    ''' Returns the destination MySQL version as a number, and 0.0 when it is unknown, so callers
    ''' take the older-version path.
    ''' </summary>
    Private Function TargetMySQLVer() As Double
        'Check if SQLDump, then Get Version from SQLTgt.MySQLVersion
        If SQLDump = True Then
            ' In dump mode only the exact text "5.6" counts, and any other setting, e.g. "8.0",
            ' gives 0.0.
            If SQLTgt.MySQLVersion = "5.6" Then
                TargetMySQLVer = 5.6
            Else
                TargetMySQLVer = 0.0
            End If
        Else
            ' Each call opens its own connection to the destination using DConn and DConnType, and
            ' it runs once for every column that reaches a version check.
            Dim NMLog As New DLClass
            Dim MyReader As System.Data.IDataReader
            Dim s As String
            TargetMySQLVer = 0.0
            Try
                NMLog.OpenConnection(DConn, DConnType, DDB_Renamed)
                MyReader = NMLog.GetReader("SELECT VERSION()")
                MyReader.Read()
                s = MyReader.Item(0)
                ' The first three characters of VERSION() are used, e.g. "8.0.36" gives 8.0 and
                ' "5.7.44-log" gives 5.7. A non-numeric prefix gives 0.
                TargetMySQLVer = IIf(IsNumeric(Left(s, 3)), Val(Left(s, 3)), 0)
                If MyReader IsNot Nothing Then
                    If MyReader.IsClosed = False Then MyReader.Close()
                End If
                NMLog.CloseConnection()
            Catch ex As Exception
                SetLogTxt("E", vbCrLf & "Error occurred in retrieving target MySQL version" & vbCrLf & ex.Message)
                If MyReader IsNot Nothing AndAlso MyReader.IsClosed = False Then MyReader.Close()
                NMLog.CloseConnection()
            End Try
        End If
    End Function
End Module
