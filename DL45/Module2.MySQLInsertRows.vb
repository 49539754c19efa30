' Copies one table's rows from a source database into a MySQL target table, choosing one of three
' load paths. It first builds three queries over the selected columns: a target INSERT prefix, a
' SELECT on the target that returns no rows, and a source SELECT and COUNT quoted for the source
' database type. It then counts the source rows and opens a reader on them. If no column is binary
' and bulk mode is on, and the target matches the source or is recreated, the reader goes to
' MySQLBulkInsertRows. Otherwise rows are sent either as multi-row INSERT text in batches of
' GetDLRowBatchSize rows, or through a DataSet and MySqlDataAdapter in the same batch size with
' per-row error logging. Progress is shown on Frm14, and the cancel flags and the row limit for
' non-E editions end the read loop early.
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient

Imports System.Data.Common
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports VB = Microsoft.VisualBasic

Partial Module Module2


    ''' <summary>
    ''' Returns True when the load ends normally or is cancelled, and the bulk routine's result on
    ''' the bulk path. It exits with the default False when trapped errors exceed ErrAllowed. Pos
    ''' indexes both STabs and DTabs, so both arrays must describe the same table at that position.
    ''' </summary>
    Public Function MySQLInsertRows(ByVal Pos As Short) As Boolean
        ' Any runtime error jumps to RecErr, which logs it and resumes at the next statement until
        ' ErrCount passes ErrAllowed. A failed batch send is therefore counted and skipped rather
        ' than ending the load.
        On Error GoTo RecErr
        Dim ErrCount As Integer

        Dim CQry As String = ""
        Dim SelQ As String = "Select "
        Dim SQry As String = ""

        Dim SQry1 As String
        ' s holds one double-quote character, used to quote Oracle column names and FoxPro file
        ' paths.
        Dim s As String = """"
        Dim s2 As String
        Dim I, RowCtr As Integer
        Dim SrcRecs As Double
        Dim BlobCount As Short
        Dim FirstRow As Boolean
        Dim TotalRows As Long = 0
        Dim RowCount As Long = 0
        ' Rows per multi-row INSERT statement on the text path, and rows per adapter Update on the
        ' DataSet path.
        Dim RowsInLoop As Integer = GetDLRowBatchSize()
        ' Set True when each row starts and reset False by the error handler, so a row that raised
        ' an error skips the Label2 progress text update.
        Dim FKCheck As Boolean = False

        SetLogTxt("T", vbCrLf & "About to Insert Rows in " & DTabs(Pos).TableName & " Table")
        ErrCount = 0
        ' CQry becomes the shared prefix, for example INSERT INTO `t` ( `a`, `b`) VALUES, to which
        ' each batch appends its value tuples.
        CQry = "INSERT INTO `" & DTabs(Pos).TableName & "` ("
        SelQ = "Select "
        For I = 0 To UBound(SDCols)
            If SDCols(I).TabId = STabs(Pos).TabId Then
                Dim SColName As String
                If SDCols(I).SSelected = 1 Then
                    ' When the target is recreated (DROP), its columns carry the source names;
                    ' otherwise the mapped target names are used.
                    If STabs(Pos).LoadOpt <> "DROP" Then
                        SColName = SDCols(I).DCName
                    Else
                        SColName = SDCols(I).SCName
                    End If
                    CQry = CQry & " `" & SColName & "`,"
                    ' SelQ lists the same columns in the same order, so the adapter's DataTable
                    ' lines up with the INSERT column list.
                    SelQ = SelQ & " `" & SColName & "`,"
                End If
            End If
        Next I
        ' Cuts the trailing comma left by the loop; with no selected column this would cut the
        ' opening parenthesis instead.
        CQry = VB.Left(CQry, VB.Len(CQry) - 1)
        CQry = CQry & ") VALUES "
        SelQ = VB.Left(SelQ, VB.Len(SelQ) - 1)
        ' WHERE 1=2 returns no rows, so Fill only brings the target column schema, and the command
        ' builder derives its INSERT from this SELECT.
        SelQ = SelQ & " FROM `" & DTabs(Pos).TableName & "` WHERE 1=2 "
        SQry = "SELECT "
        ' SQry1 counts exactly the rows SQry reads, sharing its FROM and WHERE, and sets the
        ' progress maximum.
        SQry1 = "Select Count(*) "

        For I = 0 To UBound(SDCols)
            If SDCols(I).TabId = DTabs(Pos).TabId Then
                If SDCols(I).SSelected = 1 Then
                    ' Column quoting follows the source type: double quotes for Oracle, backticks
                    ' for MySQL, brackets for MSSQL and unlisted types, none for FoxPro and ODBC.
                    If SDB = "ORACLE" Then
                        SQry = SQry & s & SDCols(I).SCName & s & ","
                    ElseIf SDB = "FOXPRO" Then
                        SQry = SQry & SDCols(I).SCName & ","
                    ElseIf SDB = "MySQL" Then
                        SQry = SQry & "`" & SDCols(I).SCName & "`" & ","
                    ElseIf SDB = "MSSQL" Then
                        SQry = SQry & "[" & SDCols(I).SCName & "]" & ","
                    ElseIf SDB = "ODBC" Then
                        SQry = SQry & SDCols(I).SCName & ","
                    Else
                        SQry = SQry & "[" & SDCols(I).SCName & "]" & ","
                    End If
                End If
            End If
        Next I
        SQry = VB.Left(SQry, VB.Len(SQry) - 1)

        ' The owner prefix is added only where the source type uses one; FoxPro in DIR mode reads
        ' from the file path, and FoxPro in other modes falls to the bracket form.
        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SQry = SQry & " FROM " & STabs(Pos).TableName
                SQry1 = SQry1 & " FROM " & STabs(Pos).TableName
            Else
                SQry = SQry & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
                SQry1 = SQry1 & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        ElseIf SDB = "MySQL" Then
            SQry = SQry & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
            SQry1 = SQry1 & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
        ElseIf SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
            SQry = SQry & " FROM " & s & SrcDBFPath & STabs(Pos).TableName & s
            SQry1 = SQry1 & " FROM " & s & SrcDBFPath & STabs(Pos).TableName & s
        ElseIf SDB = "MSSQL" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SQry = SQry & " FROM [" & STabs(Pos).TableName & "]"
                SQry1 = SQry1 & " FROM [" & STabs(Pos).TableName & "]"
            Else
                SQry = SQry & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                SQry1 = SQry1 & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
            End If
        ElseIf SDB = "ODBC" Then
            SQry = SQry & " FROM " & STabs(Pos).TableName
            SQry1 = SQry1 & " FROM " & STabs(Pos).TableName
        Else
            SQry = SQry & " FROM [" & STabs(Pos).TableName & "]"
            SQry1 = SQry1 & " FROM [" & STabs(Pos).TableName & "]"
        End If

        '*** Add Where Condition 

        If Len(STabs(Pos).WhereCond) > 0 Then
            ' The same WhereCond text is appended to both queries, so the count and the data cover
            ' the same rows.
            SQry = SQry & " WHERE " & STabs(Pos).WhereCond
            SQry1 = SQry1 & " WHERE " & STabs(Pos).WhereCond
        End If

        Dim MyDL As New DLClass
        MyDL.OpenConnection(SConn, SConnType, SDB)
        '*** Get Source Records Count

        Dim SReader As IDataReader
        SReader = MyDL.GetReader(SQry1)
        SReader.Read()
        ' The count is held as a Double and converted with CInt for the progress bar and the bulk
        ' routine.
        SrcRecs = SReader.Item(0)
        SReader.Close()

        '*** Get Source Table Data

        SReader = MyDL.GetReader(SQry)

        SQry1 = LogTxt

        ''''''''''''''''''''''' Check for LOB Column

        FirstRow = False
        BlobCount = 0
        For I = 0 To SReader.FieldCount - 1
            Select Case SReader.GetFieldType(I).FullName
                Case "System.Byte[]"
                    FirstRow = True
                    BlobCount = BlobCount + 1
            End Select
        Next I
        '***   Use BulkInsert if Table has No LOB Field and Use Bulk Load is 'Y' in INI
        If Not FirstRow And UseMySQLBulkMode = "Y" Then
            ' Bulk mode needs the target recreated from the source (DROP) or SrcTgtTableMatch
            ' confirming the same columns in the same order; the bulk routine reads the reader
            ' itself.
            If STabs(Pos).LoadOpt = "DROP" Or SrcTgtTableMatch(SReader, Pos) Then
                MySQLInsertRows = MySQLBulkInsertRows(SReader, CInt(SrcRecs), Pos, Frm14)
                If Not SReader.IsClosed Then
                    SReader.Close()
                End If
                ' Closes the source connection before the early exit; the other paths close it at
                ' the end.
                MyDL.CloseConnection()
                Exit Function
            Else
                SetLogTxt("T", vbCrLf & "Using SQL Mode instead of Bulk Insert since Source and Target Table columns are not same or not in order")
            End If
        End If


        '*** Check if Target Tab is Blob and Src Realdb is MsSQL

        If Not FirstRow And GetMySQL_Bulk() = "Y" Then

            Dim MyDL1 As New DLClass
            MyDL1.OpenConnection(DConn, DConnType, DDB_Renamed)

            ' Turns off foreign key checks on this target session, so rows can load before their
            ' parent rows; they are turned back on after the loop.
            If MySQLFKCheck = 1 Then
                Dim sqlcmd1 As DbCommand = MyDL1.GetCommand("set foreign_key_checks=0")
                sqlcmd1.ExecuteNonQuery()
            End If

            SQry1 = LogTxt

            RowCtr = 0
            Dim Rowval As String = ""

            Frm14.RowPro.Maximum = CInt(SrcRecs)

            ' Each row is appended to Rowval as a tuple followed by a comma, for example
            ' ('ab',NULL,3.5),
            While SReader.Read

                Rowval = Rowval & "("
                FKCheck = True

                For I = 0 To SReader.FieldCount - 1
                    Select Case SReader.GetFieldType(I).FullName
                        Case "System.String", "System.Char[]"
                            ' Strings with a quote or backslash get quotes doubled and backslashes
                            ' doubled, as MySQL string literals need, so O'Re\x becomes
                            ' 'O''Re\\x'.
                            If InStr(IIf(IsDBNull(SReader.Item(I)), "", SReader.Item(I)), "'") > 0 Or InStr(IIf(IsDBNull(SReader.Item(I)), "", SReader.Item(I)), "\") > 0 Then
                                s2 = Replace(SReader.Item(I), "'", "''")
                                s2 = Replace(s2, "\", "\\")
                            Else
                                ' A null string becomes the text NULL, which the next line writes
                                ' without quotes; other strings are wrapped in single quotes.
                                s2 = CStr(IIf(IsDBNull(SReader.Item(I)), "NULL", SReader.Item(I)))
                            End If
                            Rowval = Rowval + IIf(s2 <> "NULL", "'", "") & s2 & IIf(s2 <> "NULL", "',", ",")

                        Case "System.Date", "System.DateTime", "System.TimeStamp", "System.Time"
                            If Not IsDBNull(SReader.Item(I)) Then
                                ' Dates are written as quoted text in a fixed pattern, and nulls
                                ' as unquoted NULL.
                                s2 = Format(SReader.Item(I), "yyyy-MM-dd-HH-mm-ss")
                                Rowval = Rowval & "'" & s2 & "',"
                            Else
                                s2 = "NULL"
                                Rowval = Rowval & s2 & ","
                            End If


                        Case "System.Byte"
                            If Not IsDBNull(SReader.Item(I)) Then
                                Rowval = Rowval & "'" & SReader.Item(I) & "',"
                            Else
                                Rowval = Rowval & "NULL,"
                            End If

                        Case "System.Guid"
                            If Not IsDBNull(SReader.Item(I)) Then
                                Rowval = Rowval & "'" & SReader.GetGuid(I).ToString & "',"
                            Else
                                Rowval = Rowval & "NULL,"
                            End If

                        ' Numbers are written unquoted, with any comma changed to a dot, so a
                        ' value shown as 2,5 under a comma-decimal locale is sent as 2.5.
                        Case "System.Double", "System.Int", "System.Int16", "System.Int32", "System.Int64", "System.Decimal", "System.Single"
                            If Not IsDBNull(SReader.Item(I)) Then
                                Rowval = Rowval & Replace(SReader.Item(I), ",", ".", , , vbBinaryCompare) & ","
                            Else
                                Rowval = Rowval & "NULL,"
                            End If

                        ' All other types are written unquoted in their default string form.
                        Case Else
                            If Not IsDBNull(SReader.Item(I)) Then
                                Rowval = Rowval & SReader.Item(I) & ","
                            Else
                                Rowval = Rowval & "NULL,"
                            End If
                    End Select

                Next I
                ' Removes the last field's comma and closes the tuple, leaving a trailing comma
                ' before the next row.
                Rowval = VB.Left(Rowval, VB.Len(Rowval) - 1)
                Rowval = Rowval & "),"

                RowCtr = RowCtr + 1
                ' With a batch size of 1000, rows 1 to 1000 go in one INSERT when RowCtr reaches
                ' 1000, after which Rowval starts empty again.
                If RowCtr Mod RowsInLoop = 0 Then

                    Rowval = VB.Left(Rowval, Len(Rowval) - 1)

                    Dim sqlcmd1 As IDbCommand = MyDL1.GetCommand(CQry & Rowval & ";")
                    sqlcmd1.ExecuteNonQuery()

                    Rowval = ""

                    ' The progress bar moves in interactive mode, or in runtime mode only when
                    ' output is shown, and never beyond the counted maximum.
                    If Not DLRuntime Then
                        If RowCtr <= Frm14.RowPro.Maximum Then
                            Frm14.RowPro.Value = RowCtr
                        End If
                    Else
                        If DLShowOutput Then

                            If RowCtr <= Frm14.RowPro.Maximum Then
                                Frm14.RowPro.Value = RowCtr
                            End If
                        End If
                    End If
                    ' DoEvents keeps the form responsive and lets the cancel controls set
                    ' CancelTable or CancelSession, which the next line checks.
                    System.Windows.Forms.Application.DoEvents()

                    ' On cancel, rows built since the last batch stay unsent, because the final
                    ' flush also checks the cancel flags.
                    If CancelTable Or CancelSession Then Exit While
                    If FKCheck Then
                        Frm14.Label2.Text = CStr(RowCtr) & " of " & CStr(SrcRecs) & " Rows Loaded"
                        Frm14.Label2.Refresh()
                    End If

                End If

                ' Editions other than E stop at MaxRowsLimit, after sending the rows built since
                ' the last batch.
                If DLEdition <> "E" Then
                    ' Checked after every row, so at most MaxRowsLimit rows are loaded.
                    If RowCtr >= MaxRowsLimit Then
                        If Len(Rowval) > 0 Then
                            Rowval = VB.Left(Rowval, Len(Rowval) - 1)

                            Dim sqlcmd1 As IDbCommand = MyDL1.GetCommand(CQry & Rowval & ";")
                            sqlcmd1.ExecuteNonQuery()

                        End If

                        SetLogTxt("T", vbCrLf & LimitMsg)
                        Frm14.UpgButton.Visible = True

                        Rowval = ""

                        Exit While
                    End If
                End If

                System.Windows.Forms.Application.DoEvents()

            End While

            ' Sends the final partial batch; with 2350 rows and a batch size of 1000, the last 350
            ' go here.
            If Len(Rowval) > 0 And Not CancelSession And Not CancelTable Then

                Rowval = VB.Left(Rowval, Len(Rowval) - 1)

                Dim sqlcmd1 As IDbCommand = MyDL1.GetCommand(CQry & Rowval)
                sqlcmd1.ExecuteNonQuery()

                Rowval = ""
            Else
                Rowval = ""
            End If

            If FKCheck Then
                Frm14.Label2.Text = CStr(RowCtr) & " of " & CStr(SrcRecs) & " Rows Loaded"
                Frm14.Label2.Refresh()
            End If

            ' Turns foreign key checks back on, sets unique checks and autocommit on, and
            ' re-enables keys on the target table.
            If MySQLFKCheck = 1 Then
                Dim sqlcmd1 As DbCommand = MyDL1.GetCommand("set foreign_key_checks=1")
                sqlcmd1.ExecuteNonQuery()
                sqlcmd1 = MyDL1.GetCommand("SET UNIQUE_CHECKS = 1")
                sqlcmd1.ExecuteNonQuery()
                sqlcmd1 = MyDL1.GetCommand("SET AUTOCOMMIT = 1")
                sqlcmd1.ExecuteNonQuery()
                sqlcmd1.CommandText = "alter table `" & DTabs(Pos).TableName & "` enable keys"
                sqlcmd1.ExecuteNonQuery()
                sqlcmd1.Dispose()
            End If

            MyDL1.CloseConnection()
        Else

            ' On this path RowCtr counts rows the adapter inserted and TotalRows counts rows read
            ' from the source.
            RowCtr = 0
            TotalRows = 0

            Dim dt1 As New Data.DataSet
            Dim sqlda As DataAdapter
            Dim dr As Data.DataRow

            Dim ocb2 As OleDbCommandBuilder
            Dim ocb3 As Odbc.OdbcCommandBuilder
            Dim ocb4 As MySqlCommandBuilder

            Dim MySQL1 As New MySql.Data.MySqlClient.MySqlConnection
            MySQL1.ConnectionString = DConn
            MySQL1.Open()
            ' The command is always created, runs only when MySQLFKCheck is 1, and is reused after
            ' the loop to turn checks back on.
            Dim cmd As MySqlCommand = New MySqlCommand("set foreign_key_checks=0", MySQL1)
            If MySQLFKCheck = 1 Then
                cmd.ExecuteNonQuery()
            End If

            ' The adapter is always a MySqlDataAdapter. A command builder picked by DConnType
            ' generates the INSERT that Update runs, with backtick quoting.
            sqlda = New MySqlDataAdapter(SelQ, MySQL1)

            If DConnType = "OLEDB" Then
                ocb2 = New OleDbCommandBuilder(sqlda)
                ocb2.QuotePrefix = "`"
                ocb2.QuoteSuffix = "`"
            ElseIf DConnType = "MYSQLNET" Then
                ocb4 = New MySqlCommandBuilder(sqlda)
                ocb4.QuotePrefix = "`"
                ocb4.QuoteSuffix = "`"
            ElseIf DConnType = "ODBC" Then
                ocb3 = New Odbc.OdbcCommandBuilder(sqlda)
                ocb3.QuotePrefix = "`"
                ocb3.QuoteSuffix = "`"
            End If

            ' Fill with the 1=2 query gives an empty table with the target columns. Rows are
            ' filled by position I, so reader columns must follow SelQ order.
            sqlda.Fill(dt1)

            Frm14.RowPro.Minimum = 1
            If SrcRecs > 1 Then Frm14.RowPro.Maximum = CInt(SrcRecs)

            While SReader.Read

                FKCheck = True
                dr = dt1.Tables(0).NewRow

                For I = 0 To SReader.FieldCount - 1
                    Select Case SReader.GetFieldType(I).FullName
                        Case "System.Byte"
                            If Not IsDBNull(SReader.Item(I)) Then
                                dr(I) = SReader.Item(I)
                            Else
                                dr(I) = DBNull.Value
                            End If

                        Case "System.Byte[]"
                            If Not IsDBNull(SReader.Item(I)) Then
                                ' FoxPro binary fields are decoded as UTF-8 text before they are
                                ' stored.
                                If SDB = "FOXPRO" And SReader.GetDataTypeName(I) = "DBTYPE_BINARY" Then
                                    Dim enc As System.Text.Encoding = System.Text.Encoding.UTF8
                                    dr(I) = enc.GetString(SReader.Item(I))
                                Else
                                    dr(I) = SReader.Item(I)
                                End If
                            Else
                                dr(I) = DBNull.Value
                            End If
                        Case "System.Boolean"
                            dr(I) = SReader.Item(I)
                        ' Dates are stored as text formatted yyyy-MM-dd HH:mm:ss, and a null date
                        ' stores the reader's DBNull.
                        Case "System.Date", "System.DateTime", "System.TimeStamp", "System.Time"
                            If Not IsDBNull(SReader.Item(I)) Then
                                If SDB = "FOXPRO" Then
                                    s2 = Format(SReader.Item(I), "yyyy-MM-dd HH:mm:ss")
                                Else
                                    s2 = Format(SReader.Item(I), "yyyy-MM-dd HH:mm:ss")
                                End If
                                dr(I) = s2
                            Else
                                s2 = "NULL"
                                dr(I) = SReader.Item(I)
                            End If
                        Case Else
                            dr(I) = SReader.Item(I)
                    End Select

                Next I

                dt1.Tables(0).Rows.Add(dr)
                TotalRows = TotalRows + 1

                ' DoEvents runs only every 10 rows, keeping the UI alive without slowing each row.
                If TotalRows Mod 10 = 0 Then
                    System.Windows.Forms.Application.DoEvents()
                End If

                If TotalRows Mod RowsInLoop = 0 Then

                    ' ContinueUpdateOnError marks failed rows with RowError instead of raising, so
                    ' the rest of the batch is still inserted.
                    sqlda.ContinueUpdateOnError = True
                    sqlda.Update(dt1)

                    If dt1.Tables(0).HasErrors() Then
                        ' Rebuilds the 1-based source number of the batch's first row: at
                        ' TotalRows 2000 with batch 1000 it starts at 1001 and rises by one per
                        ' row.
                        RowCount = TotalRows - RowsInLoop
                        RowCount = RowCount + 1
                        For Each dr In dt1.Tables(0).Rows
                            If dr.HasErrors = True Then
                                SetLogTxt("E", vbCrLf & "Row " & RowCount & " has error " & dr.RowError)
                                ErrCount = ErrCount + 1
                                If SaveErrRows = "Y" Then PrintErrRowFromDataTable(dr)

                                ' Reaching ErrAllowed jumps to AbortTable, where the final flush
                                ' is skipped because ErrCount is no longer below ErrAllowed.
                                If ErrCount >= STabs(Pos).ErrAllowed Then
                                    SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
                                    GoTo AbortTable
                                End If
                            Else
                                RowCtr = RowCtr + 1
                                Frm14.Label2.Text = CStr(RowCtr) & " of " & CStr(SrcRecs) & " Rows Loaded"
                                Frm14.Label2.Refresh()
                            End If
                            RowCount = RowCount + 1
                        Next dr
                    Else
                        ' With no errors, the whole batch counts as loaded.
                        RowCtr = RowCtr + RowsInLoop

                        Frm14.Label2.Text = CStr(RowCtr) & " of " & CStr(SrcRecs) & " Rows Loaded"
                        Frm14.Label2.Refresh()

                    End If

                    ' Empties the table so the next batch holds only new rows.
                    dt1.Tables(0).Clear()
                End If

                If TotalRows <= Frm14.RowPro.Maximum Then
                    Frm14.RowPro.Value = CInt(TotalRows)
                End If

                If CancelTable Or CancelSession Then Exit While

                If DLEdition <> "E" Then
                    If TotalRows >= MaxRowsLimit Then
                        SetLogTxt("T", vbCrLf & LimitMsg)
                        Frm14.UpgButton.Visible = True
                        Exit While
                    End If
                End If

            End While

' Reached when the loop ends or when the error limit is hit.
AbortTable:

            If dt1.Tables(0).Rows.Count > 0 And ErrCount < STabs(Pos).ErrAllowed Then

                sqlda.ContinueUpdateOnError = True
                sqlda.Update(dt1)

                If dt1.Tables(0).HasErrors() Then
                    ' Leftover rows start after the last full batch; at TotalRows 2350 with batch
                    ' 1000, numbering starts at 2001.
                    RowCount = TotalRows - (TotalRows Mod RowsInLoop)
                    RowCount = RowCount + 1
                    For Each dr In dt1.Tables(0).Rows
                        If dr.HasErrors = True Then
                            SetLogTxt("E", vbCrLf & "Row " & RowCount & " has error " & dr.RowError)
                            ' Errors in this final batch are logged but not added to ErrCount.
                            If SaveErrRows = "Y" Then PrintErrRowFromDataTable(dr)
                        Else
                            RowCtr = RowCtr + 1
                            Frm14.Label2.Text = CStr(RowCtr) & " of " & CStr(SrcRecs) & " Rows Loaded"
                            Frm14.Label2.Refresh()
                        End If
                        RowCount = RowCount + 1
                    Next dr
                Else
                    RowCtr = RowCtr + dt1.Tables(0).Rows.Count
                    Frm14.Label2.Text = CStr(RowCtr) & " of " & CStr(SrcRecs) & " Rows Loaded"
                    Frm14.Label2.Refresh()
                End If
                dt1.Tables(0).Clear()
            End If

            dt1.Dispose()

            If Not SReader.IsClosed Then
                SReader.Close()
            End If

            If MySQLFKCheck = 1 Then
                cmd.CommandText = "set foreign_key_checks=1"
                cmd.ExecuteNonQuery()
            End If

            cmd.Dispose()

            If MySQL1 IsNot Nothing Then
                MySQL1.Close()
                MySQL1.Dispose()
            End If
        End If

        ' RowCtr reports rows sent or confirmed inserted, not rows read.
        SetLogTxt("T", vbCrLf & RowCtr & " Rows Loaded")

        If CancelTable Or CancelSession Then
            SetLogTxt("T", vbCrLf & "User Requested to cancel loading")
        End If

        ' True is returned even after a cancel, which is only logged.
        MySQLInsertRows = True

        MyDL.CloseConnection()
        Exit Function


RecErr:
        FKCheck = False
        ' TotalRows only advances on the DataAdapter path, so on the text path the logged row
        ' number stays 0.
        SetLogTxt("E", vbCrLf & "Error Loading Row:" & TotalRows & vbCrLf & Err.Description & vbCrLf)
        ErrCount = ErrCount + 1
        ' After more than ErrAllowed errors the function exits returning False; otherwise Resume
        ' Next continues after the failing statement.
        If ErrCount > STabs(Pos).ErrAllowed Then
            SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
            Exit Function
        Else
            Resume Next
        End If

    End Function


End Module
