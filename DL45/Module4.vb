' Copies rows from an open source data reader into a SQL Server or MySQL table by writing them as
' delimited text to a temporary file and handing that file to the server's bulk load in batches.
' Each bulk function reads rows one at a time, turns every field into text by its .NET type, and
' writes one line per row. Whenever the inserted-row count hits a multiple of the batch size, it
' closes the file, loads it, and reopens it empty; after the loop a final load takes what remains.
' Both functions share the module-level form reference for progress and check the cancel flags
' between rows. SrcTgtTableMatch only compares the source reader's column count with the target
' table's.
Option Explicit On
Imports System.IO
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client

Module Module4
    ''' <summary>
    ''' Set from the caller's form at the start of each bulk function, then used for the progress
    ''' label, the progress bar and the upgrade button.
    ''' </summary>
    Dim Frm14 As Form14
    Public Function MSSQLBulkInsertRows(ByRef SRcDR As System.Data.IDataReader, ByVal NoOfRows As Integer, ByVal Pos As Short, ByRef _Frm14 As Form14) As Boolean
        ' Any failure, including one inside the row loop or a batch load, jumps to L1, which
        ' counts it and then resumes.
        On Error GoTo L1
        Dim LineStr, SelSql As String
        Dim RowsBuff As Integer = 0
        Dim NoOfBatches As Long = 0
        Dim ErrCount As Integer = 0
        Dim FldPos As Short
        Dim RowsInserted As Integer
        Dim Inserted As Boolean
        Dim CurRow As Integer
        Dim parms() As String
        Dim RowsBeforeBatch As Integer = GetDLRowBatchSize()
        Dim WorkDir As String
        Dim BkFileName As String
        Dim Qte As String
        Frm14 = _Frm14
        WorkDir = GetMSSQL_WorkDir()
        ' BULK INSERT reads this path on the server side, so the work directory must be one the
        ' SQL Server process can open. A missing trailing backslash is added, so "C:\Work" gives
        ' "C:\Work\DLTmp<stamp>.tmp".
        BkFileName = WorkDir & IIf(WorkDir.EndsWith("\"), "", "\") & "DLTmp" & Now.ToString("yyddMHHmmssfffff") & ".tmp"
        Qte = """"
        SetLogTxt("T", vbCrLf & "Using Bulk Insert Method.")
        RowsBuff = 0
        NoOfBatches = NoOfRows
        RowsInserted = 0
        CurRow = 0
        Dim DLM As New DLClass
        ' This one connection runs every batch's BULK INSERT and is closed at the normal end or on
        ' abort.
        DLM.OpenConnection(DConn, DConnType, DDB_Renamed)
        Frm14.RowPro.Minimum = 1
        If NoOfBatches > 1 Then Frm14.RowPro.Maximum = NoOfBatches
        If NoOfBatches > 0 Then
            ' Closing brackets are doubled so owner and table names containing "]" stay inside the
            ' bracketed identifiers, and quotes in the file path are doubled for the string
            ' literal.
            SelSql = "BULK INSERT [" & Replace(DTabs(Pos).OwnName, "]", "]]") & "].[" & Replace(DTabs(Pos).TableName, "]", "]]") & "]"
            SelSql = SelSql & " FROM '" & Replace(BkFileName, "'", "''") & "'"
            ' These options must match how lines are written below: "widechar" fits the UTF-16
            ' StreamWriter, and the row terminator is the field terminator followed by a newline.
            ' KEEPIDENTITY is added only when EnableMSSQLIdIns is "Y", so identity values come
            ' from the file.
            SelSql = SelSql & "  WITH (FIELDTERMINATOR =N'<|>',"
            SelSql = SelSql & "     CODEPAGE='" & GetMSSQL_CodePage() & " ', "
            If EnableMSSQLIdIns = "Y" Then SelSql = SelSql & "   KEEPIDENTITY,  "
            SelSql = SelSql & "       DATAFILETYPE ='widechar', "
            SelSql = SelSql & "        MAXERRORS=" & STabs(Pos).ErrAllowed & ","
            SelSql = SelSql & "          ROWTERMINATOR = N'<|>\n', TABLOCK  )"
            Dim sw As New StreamWriter(BkFileName, False, System.Text.Encoding.Unicode) 'False for overwrite
            ' One slot per source column, reused for every row, so a slot keeps the previous row's
            ' value until it is overwritten.
            ReDim parms(SRcDR.FieldCount - 1)
            While SRcDR.Read
                Inserted = True 'True Row has been Inserted
                For FldPos = 0 To SRcDR.FieldCount - 1
                    Select Case SRcDR.GetFieldType(FldPos).FullName
                        Case "System.String", "System.Char[]"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = ""
                            Else
                                parms(FldPos) = Trim(SRcDR.Item(FldPos))
                            End If
                        Case "System.Boolean"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                ' Nothing joins as an empty field, the same as the other null
                                ' cases in this function.
                                parms(FldPos) = Nothing
                            Else
                                ' Booleans are written as 1 or 0.
                                If SRcDR.Item(FldPos) = True Then
                                    parms(FldPos) = 1
                                Else
                                    parms(FldPos) = 0
                                End If
                            End If
                        Case "System.Guid"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = ""
                            Else
                                parms(FldPos) = SRcDR.GetGuid(FldPos).ToString
                            End If
                        Case "System.DateTime", "System.Date"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = ""
                            Else
                                ' The fixed pattern drops fractional seconds, so 5 March 2021
                                ' 14:07:09.250 becomes "2021-03-05 14:07:09".
                                parms(FldPos) = Format(SRcDR.Item(FldPos), "yyyy-MM-dd HH:mm:ss")
                            End If
                        Case "System.Double", "System.Int", "System.Int16", "System.Int32", "System.Int64", "System.Decimal", "System.Single"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = ""
                            Else
                                ' The number is turned into text in the current culture, then a
                                ' decimal comma is changed to a dot, so 3.5 shown as "3,5" is
                                ' written as "3.5".
                                parms(FldPos) = Replace(SRcDR.Item(FldPos), ",", ".")
                            End If
                        Case Else
                            parms(FldPos) = IIf(IsDBNull(SRcDR.Item(FldPos)), "", SRcDR.Item(FldPos))
                    End Select
                Next
                ' A trailing terminator is added after the last field, so the fields "a" and 1
                ' give "a<|>1<|>". WriteLine then adds the newline that completes the row
                ' terminator.
                LineStr = Join(parms, "<|>") & "<|>"
                ' A row with a field that failed to convert is not written, as its field would
                ' still hold the previous row's value.
                If Inserted Then sw.WriteLine(LineStr)
                If RowsInserted Mod 100 = 0 Then System.Windows.Forms.Application.DoEvents()
                ' RowsInserted is checked before it counts the current row. With a batch size of
                ' 1000, the first load runs once row 1001 is written and holds 1001 rows; each
                ' later load holds 1000.
                If RowsInserted Mod RowsBeforeBatch = 0 And RowsInserted > 0 Then
                    ' The writer is closed so its buffer is flushed and the file is free for the
                    ' server. Reopening it with append False then truncates it for the next batch.
                    sw.Close()
                    System.Windows.Forms.Application.DoEvents()
                    Dim Cmdr3 As System.Data.IDbCommand
                    Cmdr3 = DLM.GetCommand(SelSql)
                    Cmdr3.ExecuteNonQuery()
                    sw = New StreamWriter(BkFileName, False, System.Text.Encoding.Unicode) 'False for overwrite
                    If Inserted Then
                        Frm14.Label2.Text = RowsInserted & " of " & NoOfBatches & " Rows Loaded"
                        Frm14.Label2.Refresh()
                    End If
                    ' The value is set only while it fits in the bar's range.
                    If RowsInserted + 1 <= Frm14.RowPro.Maximum Then Frm14.RowPro.Value = RowsInserted + 1
                End If
                ' Cancelling happens after the current row has been written, so that row is still
                ' loaded by the final step.
                If CancelTable Or CancelSession Then Exit While
                If Inserted Then RowsInserted = RowsInserted + 1
                CurRow = CurRow + 1
                ' Outside edition "E", the loop stops once RowsInserted reaches MaxRowsLimit. Rows
                ' already in the file are still loaded after the loop.
                If DLEdition <> "E" Then
                    If RowsInserted >= MaxRowsLimit Then
                        SetLogTxt("T", vbCrLf & LimitMsg)
                        Frm14.UpgButton.Visible = True
                        Exit While
                    End If
                End If
            End While
            If SRcDR.IsClosed = False Then
                SRcDR.Close()
            End If
            ' The writer created the file when it opened, so this final load also runs when no
            ' rows were written since the last batch. The file is deleted afterwards.
            If My.Computer.FileSystem.FileExists(BkFileName) Then
                sw.Close()
                Dim Cmdr3 As System.Data.IDbCommand
                Cmdr3 = DLM.GetCommand(SelSql)
                Cmdr3.ExecuteNonQuery()
                Kill(BkFileName)
            End If
        End If
        Frm14.Label2.Text = ""
        SetLogTxt("T", vbCrLf & Str(RowsInserted) & " Rows Loaded")
        If CancelTable Or CancelSession Then
            SetLogTxt("T", vbCrLf & "User Requested to cancel loading")
        End If
        ' Only this path sets True; the abort path in L1 leaves the result False.
        MSSQLBulkInsertRows = True
        DLM.CloseConnection()
        Exit Function
L1:
        Inserted = False
        SetLogTxt("E", vbCrLf & "Error Loading Row:" & CurRow & _
                  vbCrLf & Erl() & vbCrLf & Err.Description)
        ErrCount = ErrCount + 1
        ' ErrCount covers every failure in this call, whether from field conversion or from a
        ' batch load. With ErrAllowed 3, the third error stops the table, and with 0 the first one
        ' does.
        If ErrCount >= STabs(Pos).ErrAllowed Then
            SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
            If Not DLM Is Nothing Then DLM.CloseConnection()
            Exit Function
        End If

        ' Resumes after the failing statement, so the loop goes on with the rest of the row.
        ' Inserted is False, so that row is not written or counted.
        Resume Next
    End Function
    ''' <summary>
    ''' A separate connection selects from the target table only to read its column count; column
    ''' names and types are not compared. For any other target type TestDR stays Nothing, so the
    ''' FieldCount access fails and L0 returns False, as it does for any other error.
    ''' </summary>
    Public Function SrcTgtTableMatch(ByRef SRcDR As System.Data.IDataReader, ByVal Pos As Integer) As Boolean
        On Error GoTo L0
        Dim TestDL As New DLClass
        Dim SelSql As String
        Dim TestDR As IDataReader
        SrcTgtTableMatch = False
        TestDL.OpenConnection(DConn, DConnType, DDB_Renamed)
        If DDB_Renamed = "MSSQL" Then
            SelSql = "select * from [" & Replace(DTabs(Pos).OwnName, "]", "]]") & "].[" & Replace(DTabs(Pos).TableName, "]", "]]") & "]"
            TestDR = TestDL.GetReader(SelSql)
        ElseIf DDB_Renamed = "MySQL" Then
            SelSql = "select * from `" & Replace(DTabs(Pos).TableName, "`", "``") & "`"
            TestDR = TestDL.GetReader(SelSql)
        End If
        If SRcDR.FieldCount = TestDR.FieldCount Then
            SrcTgtTableMatch = True
        Else
            SrcTgtTableMatch = False
        End If
        If TestDR.IsClosed = False Then
            TestDR.Close()
        End If
        TestDL.CloseConnection()
        Exit Function
L0:
        Exit Function

    End Function
    ''' <summary>
    ''' Works like the SQL Server version, but the file is UTF-8 in the system temp folder, NULLs
    ''' are written as \N, and each batch opens its own connection and loads through
    ''' MySqlBulkLoader.
    ''' </summary>
    Public Function MySQLBulkInsertRows(ByRef SRcDR As System.Data.IDataReader, ByVal NoOfRows As Integer, ByVal Pos As Short, ByRef _Frm14 As Form14) As Boolean
        On Error GoTo L1
        Dim LineStr As String
        Dim RowsBuff As Integer = 0
        Dim NoOfBatches As Long = 0
        Dim ErrCount As Integer = 0
        Dim FldPos As Short
        Dim RowsInserted As Integer
        Dim Inserted As Boolean
        Dim CurRow As Integer
        Dim parms() As String
        Dim RowsBeforeBatch As Integer = GetDLRowBatchSize()
        Dim BkFileName As String
        Dim Qte As String
        Frm14 = _Frm14
        BkFileName = IO.Path.GetTempPath()
        BkFileName = BkFileName & IIf(BkFileName.EndsWith("\"), "", "\") & "DLTmp" & Now.ToString("yyddMHHmmssfffff") & ".tmp"
        ' MySQL string literals treat backslash as an escape, so the path is switched to forward
        ' slashes, which Windows also accepts.
        BkFileName = Replace(BkFileName, "\", "/")
        Qte = """"
        SetLogTxt("T", vbCrLf & "Using Bulk Load Method.")
        RowsBuff = 0
        NoOfBatches = NoOfRows
        RowsInserted = 0
        CurRow = 0
        Frm14.RowPro.Minimum = 1
        If NoOfBatches > 1 Then Frm14.RowPro.Maximum = NoOfBatches
        If NoOfBatches > 0 Then
            Dim sw As New StreamWriter(BkFileName, False, System.Text.UTF8Encoding.UTF8) 'False for overwrite
            ReDim parms(SRcDR.FieldCount - 1)
            While SRcDR.Read
                Inserted = True 'True Row has been Inserted
                For FldPos = 0 To SRcDR.FieldCount - 1
                    Select Case SRcDR.GetFieldType(FldPos).FullName
                        Case "System.String", "System.Char[]"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                ' \N is the null marker that MySQL's LOAD DATA reads from a data
                                ' file.
                                parms(FldPos) = "\N"
                            Else
                                ' Backslash is LOAD DATA's escape character, so doubling it keeps
                                ' a value such as "a\b" literal.
                                parms(FldPos) = Replace(Trim(SRcDR.Item(FldPos)), "\", "\\")
                            End If
                        Case "System.Date", "System.DateTime", "System.TimeStamp", "System.Time"
                            If IsDBNull(SRcDR.Item(FldPos)) = False Then
                                ' Dashes separate every date part, so 5 March 2021 14:07:09 is
                                ' written as "2021-03-05-14-07-09".
                                parms(FldPos) = Format(SRcDR.Item(FldPos), "yyyy-MM-dd-HH-mm-ss")
                            Else
                                parms(FldPos) = "\N"
                            End If
                        Case "System.Boolean"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = "\N"
                            Else
                                If SRcDR.Item(FldPos) = True Then
                                    parms(FldPos) = 1
                                Else
                                    parms(FldPos) = 0
                                End If
                            End If
                        Case "System.Guid"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = "\N"
                            Else
                                parms(FldPos) = SRcDR.GetGuid(FldPos).ToString
                            End If
                        Case "System.Double", "System.Int", "System.Int16", "System.Int32", "System.Int64", "System.Decimal", "System.Single"
                            If IsDBNull(SRcDR.Item(FldPos)) Then
                                parms(FldPos) = "\N"
                            Else
                                parms(FldPos) = Replace(SRcDR.Item(FldPos), ",", ".")
                            End If
                        Case Else
                            parms(FldPos) = IIf(IsDBNull(SRcDR.Item(FldPos)), "\N", SRcDR.Item(FldPos))
                    End Select
                Next
                ' Each line is prefix, fields, "%%" and a newline, so the fields "a" and NULL give
                ' "<<|>>a<|>\N%%". These strings match the LinePrefix, FieldTerminator and
                ' LineTerminator set on the loader.
                LineStr = "<<|>>" & Join(parms, "<|>") & "%%" & vbLf
                If Inserted Then sw.Write(LineStr)
                If RowsInserted Mod 100 = 0 Then System.Windows.Forms.Application.DoEvents()
                ' Batches follow the same timing as the SQL Server version, so the first load
                ' holds one row more than the batch size.
                If RowsInserted Mod RowsBeforeBatch = 0 And RowsInserted <> 0 Then
                    sw.Close()
                    System.Windows.Forms.Application.DoEvents()
                    Dim DBConn As New MySql.Data.MySqlClient.MySqlConnection
                    ' The client sends the local file only when the connection allows it.
                    DBConn.ConnectionString = DConn & ";AllowLoadLocalInfile=true"
                    Dim bulk As New MySql.Data.MySqlClient.MySqlBulkLoader(DBConn)
                    ' With Local True the client reads the file and sends it, so the temporary
                    ' path only has to exist on this machine.
                    bulk.Local = True
                    bulk.TableName = "`" & Replace(DTabs(Pos).TableName, "`", "``") & "`"
                    bulk.FieldTerminator = "<|>"
                    bulk.LineTerminator = "%%\n"
                    bulk.LinePrefix = "<<|>>"
                    bulk.FileName = BkFileName
                    bulk.Timeout = GetCmdTimeout()
                    DBConn.Open()
                    ' When MySQLFKCheck is 1, foreign key checks are turned off for this session
                    ' only, around the load, and turned back on after it.
                    Dim com As New MySql.Data.MySqlClient.MySqlCommand("set foreign_key_checks=0", DBConn)
                    If MySQLFKCheck = 1 Then com.ExecuteNonQuery() 'set for fkn
                    bulk.Load()
                    If MySQLFKCheck = 1 Then
                        com.CommandText = "set foreign_key_checks=1"
                        com.ExecuteNonQuery() 'set for fkn
                        com.Dispose()
                    End If
                    DBConn.Close()
                    ' Reopening with append False empties the file for the next batch.
                    sw = New StreamWriter(BkFileName, False, System.Text.UTF8Encoding.UTF8) 'False for overwrite
                    If Inserted Then
                        Frm14.Label2.Text = RowsInserted & " of " & NoOfBatches & " Rows Loaded"
                        Frm14.Label2.Refresh()
                    End If
                    If RowsInserted + 1 <= Frm14.RowPro.Maximum Then Frm14.RowPro.Value = RowsInserted + 1
                End If
                If CancelTable Or CancelSession Then Exit While
                If Inserted Then RowsInserted = RowsInserted + 1
                CurRow = CurRow + 1
                If DLEdition <> "E" Then
                    If RowsInserted >= MaxRowsLimit Then
                        SetLogTxt("T", vbCrLf & LimitMsg)
                        Frm14.UpgButton.Visible = True
                        Exit While
                    End If
                End If
            End While
            If SRcDR.IsClosed = False Then
                SRcDR.Close()
            End If
            ' Dir returns an empty string when the file is missing. Otherwise the rows written
            ' since the last batch are loaded and the file is deleted.
            If Dir(BkFileName) <> "" Then
                sw.Close()
                Dim DBConn As New MySql.Data.MySqlClient.MySqlConnection
                DBConn.ConnectionString = DConn & ";AllowLoadLocalInfile=true"
                Dim bulk As New MySql.Data.MySqlClient.MySqlBulkLoader(DBConn)
                bulk.Local = True
                bulk.TableName = "`" & Replace(DTabs(Pos).TableName, "`", "``") & "`"
                bulk.FieldTerminator = "<|>"
                bulk.LineTerminator = "%%\n"
                bulk.LinePrefix = "<<|>>"
                bulk.FileName = BkFileName
                bulk.Timeout = GetCmdTimeout()
                DBConn.Open()
                Dim com As New MySql.Data.MySqlClient.MySqlCommand("set foreign_key_checks=0", DBConn)
                If MySQLFKCheck = 1 Then com.ExecuteNonQuery() 'set for fkn
                bulk.Load()
                If MySQLFKCheck = 1 Then
                    com.CommandText = "set foreign_key_checks=1"
                    com.ExecuteNonQuery() 'set for fkn
                    com.Dispose()
                End If
                DBConn.Close()
                Kill(BkFileName)
            End If
        End If
        Frm14.Label2.Text = ""
        SetLogTxt("T", vbCrLf & Str(RowsInserted) & " Rows Loaded")
        If CancelTable Or CancelSession Then
            SetLogTxt("T", vbCrLf & "User Requested to cancel loading")
        End If
        ' Only this path sets True; the abort path in L1 leaves the result False.
        MySQLBulkInsertRows = True
        Exit Function
L1:
        Inserted = False
        ' Only this exact server message gets the extra hint about enabling local-infile; every
        ' other error is logged plainly.
        If Err.Description = "The used command is not allowed with this MySQL version" Then
            SetLogTxt("E", vbCrLf & "Error Loading Row:" & CurRow & _
                  vbCrLf & Erl() & vbCrLf & Err.Description)
            SetLogTxt("T", vbCrLf & "The Bulk Loading option is disabled in your MySQL Server." & vbCrLf & _
                      "Please retry after enabling local-infile=1 in MySQL Configuration file" & vbCrLf & _
                      "OR Uncheck Use Bulk Load option in Data Loader")
        Else
            SetLogTxt("E", vbCrLf & "Error Loading Row:" & CurRow & _
                      vbCrLf & Erl() & vbCrLf & Err.Description)
        End If
        ErrCount = ErrCount + 1
        ' The error count works as in the SQL Server version: once it reaches the table's
        ' ErrAllowed, the function stops with False.
        If ErrCount >= STabs(Pos).ErrAllowed Then
            SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
            Exit Function
        End If

        Resume Next
    End Function
End Module
