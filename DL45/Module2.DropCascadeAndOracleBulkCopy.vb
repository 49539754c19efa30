' Drops the foreign-key constraints that point at a given table, in three ways: a MySQL
' information_schema query, the Access MsysRelationships system table, and the OLE DB foreign-key
' schema rowset. It bulk-loads a source reader into an Oracle table through the module-level
' OraBulkCopy object, and writes rows that failed to the log. BulkCopyToOracle resets
' NoRowsCopied, and the OracleRowsCopied handler then updates it along with the Frm14 progress
' controls. The error handler in BulkCopyToOracle reads NoRowsCopied to tell a reached row limit
' apart from a real failure. The drop routines share the DConn, DConnType and DDB_Renamed
' connection settings.
Imports System.IO
Imports System.Data.Common

Imports System.Data.OleDb
Imports System.Data.SqlServerCe

Imports MySql.Data.MySqlClient

' ** Added 12/02/2009 for Oracle
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Imports System.Char

Imports Microsoft.SqlServer.Server


Partial Module Module2


#Region "global variables declarations"

    ''' <summary>
    ''' Lists every constraint in MySQLDestDB that references TabName and drops each one with ALTER
    ''' TABLE ... DROP FOREIGN KEY. Each ALTER runs on its own freshly opened DLClass connection, so
    ''' it does not share tConn1 while FTDr is still reading from it.
    ''' </summary>
    Private Sub DropMySQLTableCascade(ByVal TabName As String)

        ' Any error jumps to L0, which logs it and closes whatever is open, so no exception
        ' reaches the caller.
        On Error GoTo L0

        Dim FTDr As System.Data.Common.DbDataReader

        Dim tCmd As System.Data.Common.DbCommand = Nothing
        Dim tConn11 As DLClass = Nothing

        Dim FTSql As String
        FTSql = ""
        Dim tConn1 As New DLClass

        tConn1.OpenConnection(DConn, DConnType, DDB_Renamed)

        FTSql = "select table_schema,table_name,constraint_name from information_schema.key_column_usage  "
        ' Backslashes and single quotes are doubled so the name fits inside a MySQL string
        ' literal; for example a'b becomes a''b.
        FTSql = FTSql + "     where REFERENCED_TABLE_NAME='" & Replace(Replace(TabName, "\", "\\"), "'", "''") & "' and "
        FTSql = FTSql + "              REFERENCED_TABLE_SCHEMA='" & Replace(Replace(MySQLDestDB, "\", "\\"), "'", "''") & "'"

        FTDr = tConn1.GetReader(FTSql)
        If FTDr.HasRows Then
            SetLogTxt("T", vbCrLf & "Droping referencing Foreign Key constraints")
            Do While FTDr.Read
                ' Reader columns 0, 1 and 2 are schema, table and constraint name, each wrapped in
                ' backticks.
                FTSql = " ALTER TABLE `" & FTDr(0) & "`.`" & FTDr(1) & "` DROP FOREIGN KEY `" & FTDr(2) & "`"
                tConn11 = New DLClass
                tConn11.OpenConnection(DConn, DConnType, DDB_Renamed)
                tCmd = tConn11.GetCommand(FTSql)
                tCmd.ExecuteNonQuery()
                tCmd.Dispose()
                tCmd = Nothing
                tConn11.CloseConnection()
                tConn11 = Nothing
            Loop

        End If

        If Not FTDr.IsClosed Then FTDr.Close()
        tConn1.CloseConnection()
        Exit Sub

' No Resume here, so after the first failed drop the remaining constraints are skipped and the sub
' ends.
L0:
        SetLogTxt("E", vbCrLf & "Error in dropping Referencing Foreign keys." & vbCrLf & Err.Description)
        If tCmd IsNot Nothing Then tCmd.Dispose()
        If tConn11 IsNot Nothing Then tConn11.CloseConnection()
        If FTDr IsNot Nothing AndAlso Not FTDr.IsClosed Then FTDr.Close()
        tConn1.CloseConnection()

    End Sub

    ''' <summary>
    ''' Reads the relationships whose referenced object is TabName from MsysRelationships and drops
    ''' each one as a constraint on the referencing table. Both the reader and the ALTER commands
    ''' use tConn1. Errors are not caught: Finally closes the reader and connection, and the
    ''' exception still propagates.
    ''' </summary>
    Private Sub DropAccessTableCascade(ByVal TabName As String)

        Dim tConn1 As New DLClass
        Dim tCmd As System.Data.Common.DbCommand

        Dim FTDr As System.Data.Common.DbDataReader
        Dim FTSql As String
        FTSql = ""

        tConn1.OpenConnection(DConn, DConnType, DDB_Renamed)

        ' DISTINCT collapses repeated relationship/object pairs, so each constraint is dropped
        ' only once.
        FTSql = "select distinct szRelationship,szObject from MsysRelationships where szReferencedObject='" & Replace(TabName, "'", "''") & "'"
        Try
            FTDr = tConn1.GetReader(FTSql)
            If FTDr.HasRows Then
                SetLogTxt("T", vbCrLf & "Droping referencing Foreign Key constraints")
                Do While FTDr.Read
                    ' Item(1) is the referencing table (szObject) and Item(0) is the relationship
                    ' name, used as the constraint name.
                    FTSql = " ALTER TABLE `" & FTDr.Item(1) & "` DROP CONSTRAINT [" & FTDr.Item(0) & "]"
                    tCmd = tConn1.GetCommand(FTSql)
                    Try
                        tCmd.ExecuteNonQuery()
                    Finally
                        tCmd.Dispose()
                    End Try

                Loop

            End If

        Finally
            ' FTDr is still Nothing if GetReader threw, which is why it is tested before closing.
            If FTDr IsNot Nothing AndAlso Not FTDr.IsClosed Then FTDr.Close()
            tConn1.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the full OLE DB foreign-key schema rowset, since every restriction is Nothing, and
    ''' keeps the keys whose PK_Table_Name equals TabName. It then drops each one on its FK table
    ''' with a bracketed ALTER TABLE ... DROP CONSTRAINT.
    ''' </summary>
    Private Sub DropTableCascadeOLEDB(ByVal TabName As String)

        Dim sCommand As String                                  '   SQL command
        sCommand = ""

        Dim sBracketStart As String = "["
        Dim sBracketEnd As String = "]"
        ' Connect to Access database.
        Dim sourceConnection As New OleDbConnection()

        sourceConnection.ConnectionString = DConn
        sourceConnection.Open()
        ' Create a collection to hold the schema information and retrieve 
        ' the collection from the Access database.
        Dim _
                restrictions(5) As String
        ' Return foreign keys.
        Dim schemaTable As DataTable = _
            sourceConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Foreign_Keys, _
                                                 restrictions)

        ' Set the columns.
        Dim ColumnNames(2) As String

        ColumnNames(0) = "FK_Name"
        ColumnNames(1) = "FK_Table_Name"
        ColumnNames(2) = "PK_Table_Name"
        Dim InList() As DataRow

        Dim FWdTab As DataTable
        ' ToTable(True, ...) keeps only distinct name/table triples, so a key returned as several
        ' rows yields one drop.
        FWdTab = schemaTable.DefaultView.ToTable(True, ColumnNames)
        Dim tCommand As OleDbCommand
        ' Search datatable's primary key column.
        InList = FWdTab.Select("PK_Table_Name='" & Replace(TabName, "'", "''") & "'")
        Try
            For Each row As DataRow In InList

                SetLogTxt("T", vbCrLf & "Droping Referencing Foreign Keys")

                sCommand = "Alter Table " & sBracketStart & row("FK_Table_Name") & sBracketEnd & " Drop CONSTRAINT " & sBracketStart & row("FK_Name") & sBracketEnd
                tCommand = sourceConnection.CreateCommand()
                tCommand.CommandText = sCommand
                tCommand.ExecuteNonQuery()

            Next
        Finally
            ' The connection is closed even when an ALTER fails, and the exception still
            ' propagates to the caller.
            If sourceConnection IsNot Nothing Then sourceConnection.Close()
        End Try

    End Sub

    ' ** Added 12/02/2009 for Oracle

    Private Sub OraBulkCopy_OracleRowsCopied(ByVal sender As Object, ByVal eventArgs As OracleRowsCopiedEventArgs) Handles OraBulkCopy.OracleRowsCopied
        ' Fires every NotifyAfter rows, and RowsCopied is the cumulative count for the whole
        ' WriteToServer call.
        Frm14.Label2.Text = CStr(eventArgs.RowsCopied) & " Rows Loaded"
        ' Guarded because a ProgressBar throws if Value is set above Maximum.
        If eventArgs.RowsCopied <= Frm14.RowPro.Maximum Then
            Frm14.RowPro.Value = eventArgs.RowsCopied
        End If
        Frm14.RowPro.Refresh()
        ' Lets the form repaint while WriteToServer blocks the UI thread.
        Application.DoEvents()

        NoRowsCopied = eventArgs.RowsCopied                     ' ** Total

        ' ** Added 105/27/2007
        If DLEdition <> "E" Then
            ' When the edition is not "E", setting Abort once the running total reaches
            ' MaxRowsLimit stops the load. BulkCopyToOracle's error handler checks the same
            ' condition so the stop is not logged as an error.
            If (NoRowsCopied >= MaxRowsLimit) Then
                'Abort the WriteToServer operation if the row limit is reached
                SetLogTxt("T", vbCrLf & LimitMsg)
                Frm14.UpgButton.Visible = True
                eventArgs.Abort = True
            End If
        End If

    End Sub

    ' ** Added 12/02/2009 for Oracle Bulk Copy
    Private Sub BulkCopyToOracle(ByVal pos As Integer, ByRef SrcDR As System.Data.Common.DbDataReader, ByVal RowsCnt As Long)

        On Error GoTo L0

        Dim CRflag As Boolean
        CRflag = False
        Dim i As Long
        ' Maximum is changed only when RowsCnt > 1, so for 0 or 1 rows the bar keeps its previous
        ' Maximum.
        Frm14.RowPro.Minimum = 1
        If RowsCnt > 1 Then
            Frm14.RowPro.Maximum = RowsCnt
        End If
        ' ** Added 09/01/2010
        ' ** Changed oledbconnection to oracleconnection
        Dim tcon12 As New Oracle.DataAccess.Client.OracleConnection
        tcon12.ConnectionString = DConn
        tcon12.Open()

        ' Assigning the module-level OraBulkCopy is what connects this load to the
        ' OracleRowsCopied handler.
        OraBulkCopy = New OracleBulkCopy(tcon12)
        ' Set DestinationTableName
        OraBulkCopy.DestinationTableName = ToOracle(DTabs(pos).TableName)
        OraBulkCopy.BulkCopyTimeout = GetCmdTimeout()

        ' ** Added 10/17/2009
        ' ** Added 11/19/2009 for Oracle
        If STabs(pos).LoadOpt <> "DROP" And STabs(pos).TableExists Then
            ' ** Added 10/15/2009 for Oracle
            ' ** If destination table exists, Clear Destination Column Mappings in case
            '    the source table has had a column removed.
            OraBulkCopy.ColumnMappings.Clear()

            For i = 0 To UBound(SDCols)

                ' Only the columns of this table that are marked selected are mapped, from source
                ' name to the Oracle-converted destination name.
                If SDCols(i).TabId = STabs(pos).TabId And SDCols(i).SSelected = 1 Then
                    OraBulkCopy.ColumnMappings.Add((SDCols(i).SCName), ToOracle(SDCols(i).DCName))

                End If

            Next

        End If

        NoRowsCopied = 0                                        ' ** 12/16/2009
        ' For example, RowsCnt 250 gives one notification after 250 rows, while 5000 gives one
        ' every 1000 rows, five in all.
        If RowsCnt < 1000 Then
            OraBulkCopy.NotifyAfter = RowsCnt
        Else
            OraBulkCopy.NotifyAfter = 1000
        End If
        OraBulkCopy.WriteToServer(SrcDR)

        OraBulkCopy.Close()
        tcon12.Close()
        tcon12.Dispose()

        SrcDR.Close()
        SrcDR.Dispose()
        ' ** Changed on 11/02/2011
        If Not CRflag Then                                      ' ** 12/16/2009
            SetLogTxt("T", vbCrLf & RowsCnt & " Rows Loaded")
        Else
            SetLogTxt("T", vbCrLf & NoRowsCopied & " Rows Loaded")
        End If

        Exit Sub

' Resume Next continues after the failing statement, so the close and dispose lines and the final
' log still run. CRflag ends up True in both branches.
L0:
        ' ** Version 3.5.4 on 05/27/2006
        If DLEdition <> "E" And NoRowsCopied >= MaxRowsLimit Then
            CRflag = True
        Else
            SetLogTxt("E", vbCrLf & "Error occurred in Direct Loading" & vbCrLf & Err.Description)

        End If

        CRflag = True
        Resume Next

    End Sub

#Region "Log Files"

    ''' <summary>
    ''' Logs the current reader row as comma-separated text, with byte and char arrays shown as
    ''' [LOB] and DBNull as NULL. For example, a row of 5, DBNull and a byte array gives
    ''' "5,NULL,[LOB],", keeping the trailing comma. A Nothing or closed reader logs nothing.
    ''' </summary>
    Public Sub PrintDLErrorRow(ByVal SrcDr As DbDataReader)
        On Error GoTo L0
        Dim I As Integer
        ' ** Version 3.5.6
        Dim ErrRow As String
        ErrRow = ""
        If Not SrcDr Is Nothing Then
            If Not SrcDr.IsClosed Then
                For I = 0 To SrcDr.FieldCount - 1
                    ' ** Version 1.0.12
                    If SrcDr.GetFieldType(I).FullName = "System.Byte[]" Or SrcDr.GetFieldType(I).FullName = "System.Char[]" Then
                        ' ** Build line with placeholder for LOB datatype
                        ErrRow = ErrRow + "[LOB]" & ","
                    Else
                        ' ** Build line with data to check for goofy characters....advance to code in SMSS.
                        If Not IsDBNull(SrcDr.Item(I)) Then
                            ErrRow = ErrRow & SrcDr.GetValue(I).ToString & ","
                        Else
                            ErrRow = ErrRow + "NULL" & ","
                        End If
                    End If
                Next

                SetLogTxt("T", "Error Row:" + ErrRow)
            End If
        End If

        Exit Sub

L0:
        SetLogTxt("E", "Not Able to Print Error Row")
        ' Resumes at the statement after the failure, so later fields are still tried after the
        ' message is logged.
        Resume Next

    End Sub

    'A new function to convert the Top index row of Datatable into a string for logging in case of Error in Retrieving one of the Row from Source
    'We cannot possibly use datareader row textual info for this.

    Public Sub PrintErrRowFromDataTable(ByVal ErrRow As DataRow)
        ' Like PrintDLErrorRow, but it wraps String, Date and DateTime values in single quotes,
        ' trims the last comma, and appends the row to an -ErrRows.log file as well as the main
        ' log.
        On Error GoTo L0
        ' ** Version 3.7.2 on 09/04/2006
        Dim ErrRowstr As String
        ErrRowstr = ""
        Dim I As Integer
        For I = 0 To ErrRow.Table.Columns.Count - 1
            ' ** Version 1.0.12
            If ErrRow.Table.Columns(I).DataType.FullName = "System.Byte[]" Or ErrRow.Table.Columns(I).DataType.FullName = "System.Char[]" Then
                ' ** Build line with placeholder for LOB datatype
                ErrRowstr = ErrRowstr + "[LOB]" & ","
            Else
                ' ** Build line with data to check for goofy characters....advance to code in SMSS.
                If Not IsDBNull(ErrRow.Item(I)) Then
                    If ErrRow.Table.Columns(I).DataType.FullName = "System.String" Or ErrRow.Table.Columns(I).DataType.FullName = "System.Date" Or ErrRow.Table.Columns(I).DataType.FullName = "System.DateTime" Then
                        ErrRowstr = ErrRowstr & "'" & ErrRow.Item(I).ToString & "'" & ","
                    Else
                        ErrRowstr = ErrRowstr & ErrRow.Item(I).ToString & ","
                    End If
                Else
                    ErrRowstr = ErrRowstr + "NULL" & ","
                End If
            End If
        Next
        ' Drops the trailing comma, so "1,'abc',NULL," becomes "1,'abc',NULL". A table with no
        ' columns makes the length negative and goes to L0.
        ErrRowstr = ErrRowstr.Substring(0, ErrRowstr.Length - 1)

        'write ErrRowstr to logfile(-ErrRows.log)
        Dim LogFileErrRows As String
        ' Cuts the last four characters of LogFname, so run.log becomes run-ErrRows.log. A
        ' LogFname shorter than four characters raises an error and goes to L0.
        LogFileErrRows = LogFname.Substring(0, LogFname.Length - 4) & "-ErrRows.log"
        If LogFileErrRows.Length > 0 Then
            ' True opens the file in append mode, so each failed row adds one line.
            Dim f1 As New StreamWriter(LogFileErrRows, True)
            f1.WriteLine(ErrRowstr)
            f1.Close()
        End If

        SetLogTxt("T", vbCrLf & "Source Row:" & vbCrLf & ErrRowstr)
        Exit Sub

L0:
        SetLogTxt("E", "Not Able to Print Error Row")
        Resume Next

    End Sub

#End Region

    ' ** 07/18/2011 Added form declaration 'Frm14'


#End Region

End Module
