' Copies the selected columns of one source table into its paired target table. It uses a SQL
' Server bulk path, an Oracle direct-load path, or a row-by-row DataAdapter path. InsertRows
' builds a target SELECT, a source SELECT and a source count query from the shared STabs, DTabs
' and SDCols arrays at the same index, then streams source rows into DataTable rows that are
' flushed in batches. Failed rows are logged and counted against the table's error allowance, and
' progress is shown on Frm14. WriteToLogFile appends to a log file on file number 1, which a
' "DLOPEN" call opens before any other text is written.
Imports System.Management
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.DataTable
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic.Compatibility
Partial Module Module2

#Region "TableLoading"

    ''' <summary>
    ''' Pos indexes both STabs and DTabs, so source and target tables at the same position form one
    ''' load. The result is True when the row-by-row path finishes, or whatever MSSQLBulkInsertRows
    ''' returns. The Oracle direct path and an abort on too many errors exit without assigning it,
    ''' so the result is False.
    ''' </summary>
    Public Function InsertRows(ByVal Pos As Short) As Boolean

        ' Any runtime error jumps to ErrHand. Below the error allowance, Resume Next continues
        ' with the statement after the failing one, so one bad value or row does not end the load.
        On Error GoTo ErrHand
        Dim PI As Single
        Dim Sql, Tsql, Csql, Dsql, CrName As String
        Dim C1, C2, C3, C4 As String
        Dim WhereCond, TgtTabName As String
        Dim j, K, L As Short
        Dim RowsInserted, i As Integer
        Dim IsUnique As Boolean
        Dim Valency, ErrCount, a, b As Integer
        Dim ParName As String
        Dim PDtype, NumRow As Short
        Dim rcnt As Double
        Dim SrcRS As IDataReader
        Dim TgtAdp As DataAdapter
        Dim TgtDs As DataSet
        Dim TgtDTbl As DataTable
        Dim TgtDrow As DataRow
        Dim SavedLog As String
        Dim ErrRowNo As Long = 0
        Dim CharBuffer() As Char
        Dim BytBuffer() As Byte
        Dim DLBase As DLClass
        Dim HasBinaryField As Boolean
        Dim BatchSize As Integer = GetDLRowBatchSize()
        Dim HasImgFld As Boolean
        Dim DcName As String
        Dim BatchCnt As Integer
        Dim TgtTabTyp As String
        Dim DbA As OleDb.OleDbCommandBuilder
        Dim OdA As Odbc.OdbcCommandBuilder
        Dim OraA As Oracle.DataAccess.Client.OracleCommandBuilder
        Dim IsChar As Boolean
        ' A double-quote character, used to quote Oracle source column names and FoxPro DBF file
        ' paths.
        Dim Q1 As String = Chr(34)
        Dim DRec As Boolean
        Dim Rlen As Double

        SetLogTxt("T", vbCrLf & "About to Insert Rows from " & STabs(Pos).TableName & " to " & DTabs(Pos).TableName)
        Frm14.Label2.Text = ""
        Sql = "INSERT INTO "
        ErrCount = 0
        PDtype = 0

        ' In FoxPro free-table directory mode the target is addressed by its full DBF path. It is
        ' bracketed only when the table name contains a space.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            If InStr(DTabs(Pos).TableName, " ") Then
                Sql = Sql & "[" & DBFPath & DTabs(Pos).TableName & ".dbf] ("
            Else
                Sql = Sql & DBFPath & DTabs(Pos).TableName & ".dbf ("
            End If
        Else
            If DDB_Renamed = "ORACLE" Then
                Sql = Sql & ToOracle(DTabs(Pos).TableName) & " ("
            ElseIf DDB_Renamed = "MySQL" Then
                Sql = Sql & "`" & DTabs(Pos).TableName & "` ("
            ElseIf DDB_Renamed = "MSSQL" Then
                If Len(DTabs(Pos).OwnName) > 0 Then
                    Sql = Sql & "[" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] ("
                Else
                    Sql = Sql & "[" & DTabs(Pos).TableName & "] ("
                End If
            Else
                Sql = Sql & "[" & DTabs(Pos).TableName & "] ("
            End If
        End If

        ' Tsql selects the chosen target columns from the target table. It is given to
        ' GetTgtAdapter, so the filled DataSet has the target's column order and the command
        ' builder can derive inserts from it.
        Tsql = "Select "

        ' Only columns of the target table with SSelected = 1 are listed. Under load option "DROP"
        ' the source column name is used; otherwise the mapped target name is used. Rows are later
        ' copied by position, so column L of the source reader lands in column L of the target
        ' row.
        For K = 0 To UBound(SDCols)
            If SDCols(K).TabId = DTabs(Pos).TabId Then
                If SDCols(K).SSelected = 1 Then
                    If STabs(Pos).LoadOpt <> "DROP" Then
                        DcName = SDCols(K).DCName
                    Else
                        DcName = SDCols(K).SCName
                    End If
                    If DDB_Renamed = "ACCESS" Then
                        Sql = Sql & " [" & DcName & "],"
                        Tsql = Tsql & " [" & DcName & "],"
                    ElseIf DDB_Renamed = "MySQL" Then
                        Sql = Sql & " `" & DcName & "`,"
                        Tsql = Tsql & " `" & DcName & "`,"
                    ElseIf DDB_Renamed = "MSSQL" Then
                        Sql = Sql & " [" & DcName & "],"
                        Tsql = Tsql & " [" & DcName & "],"
                    ElseIf DDB_Renamed = "ORACLE" Then
                        Sql = Sql & ToOracle(DcName) & ","
                        Tsql = Tsql & ToOracle(DcName) & ","
                    Else : Sql = Sql & DcName & ","
                        Tsql = Tsql & DcName & ","
                    End If
                End If
            End If
        Next K

        ' Removes the trailing comma left by the loop, e.g. "Select [A], [B]," becomes "Select
        ' [A], [B]".
        Sql = Left(Sql, Len(Sql) - 1)
        Sql = Sql & ") VALUES ("

        Tsql = Left(Tsql, Len(Tsql) - 1)
        If DDB_Renamed = "ACCESS" Then
            Tsql = Tsql & " FROM [" & DTabs(Pos).TableName & "] "
        ElseIf DDB_Renamed = "MySQL" Then
            Tsql = Tsql & " FROM `" & DTabs(Pos).TableName & "` "
        ElseIf DDB_Renamed = "MSSQL" Then
            If Len(DTabs(Pos).OwnName) > 0 Then
                Tsql = Tsql & " FROM [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] "
            Else
                Tsql = Tsql & " FROM [" & DTabs(Pos).TableName & "] "
            End If
        ElseIf DDB_Renamed = "ORACLE" Then
            Tsql = Tsql & " FROM " & ToOracle(DTabs(Pos).TableName)
        Else
            Tsql = Tsql & " FROM " & DTabs(Pos).TableName
        End If

        Dim SrcFld As String

        ' Csql fetches the selected source columns. Dsql counts rows using the same FROM and WHERE
        ' text, so its count matches the rows Csql returns.
        Csql = "SELECT "
        Dsql = "Select count(*) "

        For K = 0 To UBound(SDCols)
            If SDCols(K).TabId = STabs(Pos).TabId Then
                If SDCols(K).SSelected = 1 Then
                    ' Oracle source columns are double-quoted, which makes Oracle match the names
                    ' case-sensitively.
                    If SDB = "ORACLE" Then
                        Csql = Csql & Q1 & SDCols(K).SCName & Q1 & ","
                    ElseIf SDB = "FOXPRO" Then
                        Csql = Csql & SDCols(K).SCName & ","
                    ElseIf SDB = "MySQL" Then
                        Csql = Csql & "`" & SDCols(K).SCName & "`,"
                    ElseIf SDB = "MSSQL" Then
                        Csql = Csql & "[" & SDCols(K).SCName & "],"
                    Else
                        Csql = Csql & "[" & SDCols(K).SCName & "],"
                    End If
                End If
            End If
        Next

        Csql = Left(Csql, Len(Csql) - 1)

        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                Csql = Csql & " FROM " & STabs(Pos).TableName
                Dsql = Dsql & " FROM " & STabs(Pos).TableName
            Else
                Csql = Csql & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
                Dsql = Dsql & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        ElseIf SDB = "MySQL" Then
            ' For MySQL sources OwnName is always used as the schema qualifier.
            Csql = Csql & " FROM `" & STabs(Pos).OwnName & "`." & "`" & STabs(Pos).TableName & "`"
            Dsql = Dsql & " FROM `" & STabs(Pos).OwnName & "`." & "`" & STabs(Pos).TableName & "`"
        ElseIf SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
            Csql = Csql & " FROM " & Q1 & SrcDBFPath & STabs(Pos).TableName & Q1
            Dsql = Dsql & " FROM " & Q1 & SrcDBFPath & STabs(Pos).TableName & Q1
        ElseIf SDB = "MSSQL" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                Csql = Csql & " FROM [" & STabs(Pos).TableName & "]"
                Dsql = Dsql & " FROM [" & STabs(Pos).TableName & "]"
            Else
                Csql = Csql & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                Dsql = Dsql & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
            End If
        ElseIf SDB = "ODBC" Then
            Csql = Csql & " FROM " & STabs(Pos).TableName
            Dsql = Dsql & " FROM " & STabs(Pos).TableName
        Else
            Csql = Csql & " FROM [" & STabs(Pos).TableName & "]"
            Dsql = Dsql & " FROM [" & STabs(Pos).TableName & "]"
        End If
        ' The stored filter is appended verbatim to both the data query and the count query.
        If Len(STabs(Pos).WhereCond) > 0 Then
            Csql = Csql & " WHERE " & STabs(Pos).WhereCond
            Dsql = Dsql & " WHERE " & STabs(Pos).WhereCond
        End If

        DLBase = New DLClass
        DLBase.OpenConnection(SConn, SConnType, SDB)

        ' The count is read first and that reader is closed before the data reader opens on the
        ' same connection. rcnt drives the progress bar and labels and is passed to the bulk
        ' routines.
        SrcRS = DLBase.GetReader(Dsql)
        SrcRS.Read()
        rcnt = SrcRS.Item(0)
        SrcRS.Close()
        SrcRS = DLBase.GetReader(Csql)

        SavedLog = LogTxt

        ' The SQL Server bulk path is taken only when bulk mode is "Y" and no column is a byte
        ' array. Source and target must also match, unless the target was dropped and recreated.
        ' Otherwise execution falls through to the row-by-row path below.
        If DDB_Renamed = "MSSQL" Then
            If GetMSSQL_Bulk() = "Y" Then
                HasBinaryField = False
                For K = 0 To SrcRS.FieldCount - 1
                    Select Case SrcRS.GetFieldType(K).FullName
                        Case "System.Byte[]"
                            'Microsoft SQL Server bulk load doesn't like the SrcRS.IsDBNull function, so there's no way to track null values with this function.
                            'if we encounter a NULL value through SrcRS.IsDBNull function, a XXX MUST BE DECLARED VARIABLE error will be raised.
                            'As a result Records with Null value is not allowed.
                            'Therefore better handle blob fields as before rather than going for SQL bulk insert.
                            HasBinaryField = True
                        Case Else
                    End Select
                Next
                If HasBinaryField = False Then
                    'Lets us check if the source columns contain any image, binary or geometry data type. 
                    'in that case source and target column names must exactly match else it will go for normal way of insertion
                    If STabs(Pos).LoadOpt = "DROP" Or SrcTgtTableMatch(SrcRS, Pos) Then
                        InsertRows = MSSQLBulkInsertRows(SrcRS, rcnt, Pos, Frm14)
                        ' The reader is closed here only if the bulk routine left it open.
                        If SrcRS.IsClosed = False Then SrcRS.Close()
                        DLBase.CloseConnection()
                        Exit Function
                    End If
                    SetLogTxt("T", vbCrLf & "Using SQL Mode instead of Bulk Insert since Source and Target Table columns are not same or not in order")
                End If
            End If

        End If

        ' Direct load needs an ODAC target connection, Oracle bulk mode "Y" and a non-trial
        ' edition. For SQL Server sources, any Guid column sends the load to the row-by-row path
        ' instead.
        If DDB_Renamed = "ORACLE" And DConnType = "ODAC" And UseOraBulkMode = "Y" Then
            If DLEdition = "T" Then 'Oracle Direct Path Load not available in Trial Edition
                SetLogTxt("T", vbCrLf & "Oracle Direct Insert is not available in Trial Edition")
            Else
                Dim HasGuidField As Boolean
                HasGuidField = False
                If SDB = "MSSQL" Then
                    For K = 0 To SrcRS.FieldCount - 1
                        Select Case SrcRS.GetFieldType(K).FullName
                            Case "System.Guid"
                                HasGuidField = True
                            Case Else
                        End Select
                    Next
                    If HasGuidField Then
                        'Not using Oracle Direct Method since the source table contains GUID columns
                        SetLogTxt("T", vbCrLf & "Not Using Oracle Direct Method since the source table contains GUID columns")
                    Else
                        SetLogTxt("T", vbCrLf & "Using Oracle Direct Load")
                        Call BulkCopyToOracle(Pos, SrcRS, CLng(rcnt))
                        Exit Function
                    End If
                Else
                    SetLogTxt("T", vbCrLf & "Using Oracle Direct Load")
                    Call BulkCopyToOracle(Pos, SrcRS, CLng(rcnt))
                    Exit Function
                End If
            End If
        End If

        RowsInserted = 0
        BatchCnt = 0

        TgtDs = New DataSet
        TgtAdp = GetTgtAdapter(Tsql, DConn)

        ' The command builder attached to the adapter generates the insert command that Update
        ' uses from Tsql's schema. Its quote characters follow the target database, so bracketed
        ' or backticked names are generated correctly.
        If DConnType = "OLEDB" Then
            DbA = New OleDb.OleDbCommandBuilder(TgtAdp)
            If DDB_Renamed = "MySQL" Then
                DbA.QuotePrefix = "`"
                DbA.QuoteSuffix = "`"
            ElseIf DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
                DbA.QuotePrefix = "["
                DbA.QuoteSuffix = "]"
            Else
                DbA.QuotePrefix = ""
                DbA.QuoteSuffix = ""
            End If

        ElseIf DConnType = "ODAC" Then
            OraA = New Oracle.DataAccess.Client.OracleCommandBuilder(TgtAdp)
            OraA.QuotePrefix = ""
            OraA.QuoteSuffix = ""
        Else
            OdA = New Odbc.OdbcCommandBuilder(TgtAdp)
            If DDB_Renamed = "MySQL" Then
                OdA.QuotePrefix = "`"
                OdA.QuoteSuffix = "`"
            ElseIf DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
                OdA.QuotePrefix = "["
                OdA.QuoteSuffix = "]"
            Else
                OdA.QuotePrefix = ""
                OdA.QuoteSuffix = ""
            End If
        End If
        ' Fill gives Tables(0) the target's columns and types, so NewRow matches the target
        ' layout. Rows loaded here stay Unchanged, and Update sends only rows in the Added state.
        TgtAdp.Fill(TgtDs)

        Frm14.RowPro.Minimum = 1
        ' The bar maximum is set only for counts above 1; for 0 or 1 it keeps its previous value.
        If rcnt > 1 Then
            Frm14.RowPro.Maximum = rcnt
        End If
        While SrcRS.Read()
            DRec = True
            TgtDrow = TgtDs.Tables(0).NewRow()

            For L = 0 To SrcRS.FieldCount - 1
                ' Binary and char-array fields are copied as arrays. The exception is FoxPro
                ' DBTYPE_BINARY, which is decoded as UTF-8 text. Nulls become DBNull.
                If SrcRS.GetFieldType(L).FullName = "System.Byte[]" Or SrcRS.GetFieldType(L).FullName = "System.Char[]" Then
                    If SrcRS.IsDBNull(L) = False Then
                        If SDB = "FOXPRO" And SrcRS.GetDataTypeName(L) = "DBTYPE_BINARY" Then
                            TgtDrow.Item(L) = Encoding.UTF8.GetString(SrcRS.Item(L))
                        Else
                            If DDB_Renamed <> "MySQL" Then  'ODBC library does not like returning byte array values
                                BytBuffer = SrcRS.Item(L)
                                TgtDrow.Item(L) = BytBuffer
                            Else
                                TgtDrow.Item(L) = SrcRS.Item(L)
                            End If
                        End If

                    Else
                        TgtDrow.Item(L) = DBNull.Value
                    End If
                ElseIf SrcRS.GetFieldType(L).FullName = "System.Boolean" Then
                    ' Oracle targets receive booleans as the strings "1" and "0".
                    If DDB_Renamed = "ORACLE" Then
                        TgtDrow.Item(L) = IIf(SrcRS.Item(L), "1", "0")
                    Else
                        TgtDrow.Item(L) = SrcRS.Item(L)
                    End If
                ElseIf SrcRS.GetFieldType(L).FullName = "System.String" Then
                    If SrcRS.IsDBNull(L) = True Then
                        TgtDrow.Item(L) = DBNull.Value
                    Else
                        ' An empty source string is written as a single space, so "" becomes " ";
                        ' nulls stay DBNull and other strings are copied unchanged.
                        If Len(SrcRS.Item(L)) = 0 Then
                            TgtDrow.Item(L) = " "
                        Else
                            TgtDrow.Item(L) = SrcRS.Item(L)
                        End If
                    End If
                ElseIf DDB_Renamed = "MSSQL" And (SrcRS.GetFieldType(L).FullName = "System.Date" _
                    Or SrcRS.GetFieldType(L).FullName = "System.DateTime") Then
                    ' For SQL Server targets, dates bound for a string column are formatted as
                    ' "yyyy-MM-dd HH:mm:ss". Other target types receive the same text wrapped in #
                    ' characters.
                    If TgtDs.Tables(0).Columns(L).DataType.Name = "String" Then
                        If IsDBNull(SrcRS.Item(L)) Then
                            TgtDrow.Item(L) = DBNull.Value
                        Else
                            TgtDrow.Item(L) = Format(SrcRS.Item(L), "yyyy-MM-dd HH:mm:ss")
                        End If
                    Else
                        If IsDBNull(SrcRS.Item(L)) Then
                            TgtDrow.Item(L) = DBNull.Value
                        Else
                            TgtDrow.Item(L) = "#" & Format(SrcRS.Item(L), "yyyy-MM-dd HH:mm:ss") & "#"
                        End If
                    End If
                Else
                    TgtDrow.Item(L) = SrcRS.Item(L)
                End If
            Next

            TgtDs.Tables(0).Rows.Add(TgtDrow)

            BatchCnt = BatchCnt + 1
            ' A flush happens every BatchSize rows; with BatchSize 500 that is at rows 500, 1000
            ' and so on. ContinueUpdateOnError makes failing rows record a RowError instead of
            ' throwing, so the rest of the batch is still sent.
            If BatchCnt > 0 And BatchCnt Mod BatchSize = 0 Then
                TgtAdp.ContinueUpdateOnError = True
                TgtAdp.Update(TgtDs)
                If TgtDs.Tables(0).HasErrors Then
                    ' ErrRowNo starts at the first row of the batch. With BatchCnt 1000 and
                    ' BatchSize 500 it starts at 501 and rises by one for each row in the table.
                    ErrRowNo = BatchCnt - BatchSize
                    ErrRowNo = ErrRowNo + 1
                    For Each r As DataRow In TgtDs.Tables(0).Rows
                        If r.HasErrors Then
                            SetLogTxt("E", vbCrLf & "Row " & ErrRowNo & " has error " & r.RowError)
                            If SaveErrRows = "Y" Then
                                PrintErrRowFromDataTable(r)
                            End If
                            ErrCount = ErrCount + 1
                            ' Reaching the allowance leaves the whole read loop, not just this For
                            ' Each. ErrCount is then no longer below ErrAllowed, so the final
                            ' flush is skipped.
                            If ErrCount >= STabs(Pos).ErrAllowed Then
                                SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
                                Exit While
                            End If
                        Else
                            RowsInserted = RowsInserted + 1
                            Frm14.Label2.Text = RowsInserted & " of " & rcnt & " Rows Loaded"
                            Frm14.Label2.Refresh()
                        End If
                        ErrRowNo = ErrRowNo + 1
                    Next
                Else
                    ' With no row errors, the whole batch is counted as inserted.
                    RowsInserted = RowsInserted + BatchSize
                    Frm14.Label2.Text = RowsInserted & " of " & rcnt & " Rows Loaded"
                    Frm14.Label2.Refresh()
                End If
                ' Emptying the table means the next Update sends only the next batch's new rows.
                TgtDs.Tables(0).Clear()
            End If
            If BatchCnt <= Frm14.RowPro.Maximum Then Frm14.RowPro.Value = BatchCnt
            ' Yielding to the UI every 10 rows keeps the form responsive and lets the cancel flags
            ' checked below be set.
            If BatchCnt Mod 10 = 0 Then Application.DoEvents()

            If CancelTable = True Or CancelSession = True Then
                Exit While
            End If

            ' Editions other than "E" stop after MaxRowsLimit rows and show the upgrade button.
            If DLEdition <> "E" Then
                If BatchCnt >= MaxRowsLimit Then
                    SetLogTxt("T", vbCrLf & LimitMsg)
                    Frm14.UpgButton.Visible = True
                    Exit While
                End If
            End If
        End While

        ' Sends the last partial batch, and only while the error allowance has not been reached.
        If TgtDs.Tables(0).Rows.Count > 0 And ErrCount < STabs(Pos).ErrAllowed Then
            TgtAdp.ContinueUpdateOnError = True
            TgtAdp.Update(TgtDs)
            If TgtDs.Tables(0).HasErrors Then
                ' Rewinds to the first row of the partial batch. With BatchCnt 1234 and BatchSize
                ' 500 it gives 1234 - 234 = 1000, then 1001.
                ErrRowNo = BatchCnt - (BatchCnt Mod BatchSize)
                ErrRowNo = ErrRowNo + 1
                For Each r As DataRow In TgtDs.Tables(0).Rows
                    If r.HasErrors Then
                        SetLogTxt("E", vbCrLf & "Row " & ErrRowNo & " has error " & r.RowError)
                        If SaveErrRows = "Y" Then
                            PrintErrRowFromDataTable(r)
                        End If
                    Else
                        RowsInserted = RowsInserted + 1
                        Frm14.Label2.Text = RowsInserted & " of " & rcnt & " Rows Loaded"
                        Frm14.Label2.Refresh()
                    End If
                    ErrRowNo = ErrRowNo + 1
                Next
            Else
                RowsInserted = RowsInserted + TgtDs.Tables(0).Rows.Count
                Frm14.Label2.Text = RowsInserted & " of " & rcnt & " Rows Loaded"
                Frm14.Label2.Refresh()
            End If
            TgtDs.Tables(0).Clear()
        End If
        TgtDs.Dispose()
        SrcRS.Close()
        SetLogTxt("T", vbCrLf & RowsInserted & " Rows Loaded")
        If CancelTable = True Or CancelSession = True Then
            SetLogTxt("T", vbCrLf & "User Requested to cancel loading")
        End If

        InsertRows = True
        DLBase.CloseConnection()

        Exit Function

' The handler logs BatchCnt as the failing row and counts the error. At the allowance it closes
' the source connection and returns False. Otherwise Resume Next continues after the failing
' statement, so a failed field assignment leaves that field unset while the row is still added.
ErrHand:
        DRec = False
        SetLogTxt("E", vbCrLf & "Error Loading Row:" & BatchCnt & vbCrLf & Err.Description)
        ErrCount = ErrCount + 1
        If ErrCount >= STabs(Pos).ErrAllowed Then
            SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
            DLBase.CloseConnection()
            Exit Function
        End If
        Resume Next

    End Function

    Public Function GetParDtype(ByVal Dtype As Short) As Short

    End Function

#End Region

#Region "Logging"
    ''' <summary>
    ''' An empty file name makes every call do nothing. "DLOPEN" opens the file for append as file
    ''' number 1 and writes the start time as an OLE Automation date number. Any other text goes to
    ''' file 1, so a "DLOPEN" call must come first. PrintLine adds its own line end, so the appended
    ''' vbCrLf leaves a blank line after each entry.
    ''' </summary>
    Private Sub WriteToLogFile(ByVal LFile As String, ByVal txt As String)
        If Len(LFile) = 0 Then Exit Sub
        If txt = "DLOPEN" Then
            FileOpen(1, LFile, OpenMode.Append)
            PrintLine(1, "Start Time is :" & Str(Now.ToOADate) & vbCrLf)
        Else
            PrintLine(1, txt & vbCrLf)
        End If

    End Sub

#End Region

End Module
