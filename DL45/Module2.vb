' Runs one load session: StartLoading walks STabs in order and, for each table, makes the
' destination ready by dropping and recreating it, clearing its rows, or keeping it, then copies
' rows with InsertRows, MySQLInsertRows or UPSERT.UpSertRows. Progress goes to Form14's bar and
' labels and to the log through SetLogTxt. Unless the session is cancelled, constraints and
' indexes are imported after the loop. The session row and tables created on first load are then
' updated in the SQL Compact repository. DoDropTable and DoDeleteRows build SQL for the
' DDB_Renamed dialect; on failure they return False and set SessionFlag.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.SqlServerCe
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports OraTypes = Oracle.DataAccess.Types
Imports System.Net.Mail
Imports System.Data.Common
Imports System.Deployment.Application
Imports Microsoft.VisualBasic.Devices

#End Region

Partial Module Module2
#Region "StartLoad"
    Dim LogTxt As String
    Dim LogFname As String
    Dim StartTime As DateTime
    Dim EndTime As DateTime
    Dim STime As DateTime
    Dim ETime As DateTime
    ''' <summary>
    ''' Set from the caller's argument at the start of StartLoading; the progress bar, labels and
    ''' timer are driven through it.
    ''' </summary>
    Dim Frm14 As Form14
    Private WithEvents OraBulkCopy As OracleBulkCopy
    Dim DLRuntime As Boolean = False
    Dim NoRowsCopied As Long = 0

#End Region

    Public Sub StartLoading(ByVal LogFn As String, ByRef _Frm14 As Form14)
        Frm14 = _Frm14

        Dim i As Int16
        Dim isCopied As Boolean
        Dim isDeleted As Boolean
        Dim isCreated As Boolean
        Dim quo As String = Chr(34)
        Dim BulkSucceeded As Boolean

        SessionFlag = False
        CancelSession = False
        CancelTable = False
        LogFname = LogFn
        StartTime = Now

        SetLogTxt("TB", "Started loading at :" & Now)
        SetLogTxt("L", "")
        My.Application.DoEvents()
        ' Sized to match STabs so index i lines up in both arrays; an entry keeps its default
        ' values unless that table's FirstTimeLoadOpt is CREATE.
        ReDim FirstDLTabs(UBound(STabs))

        Frm14.TabProgBar.Minimum = 0
        ' Maximum is the table count; for an empty STabs, UBound is -1, so Maximum is left as it
        ' was and the loop body never runs.
        If UBound(STabs) >= 0 Then Frm14.TabProgBar.Maximum = UBound(STabs) + 1

        For i = 0 To UBound(STabs)

            ' Per-table state is reset so a cancel or success from the previous table does not
            ' carry over.
            CancelTable = False
            BulkSucceeded = False
            STime = Now
            Frm14.Label3.Text = "Loading Table " & i + 1 & " of " & UBound(STabs) + 1

            ' isCreated means the table is ready to receive rows. An existing table with DROP is
            ' dropped and recreated, with DELETE it is emptied, and with any other option it is
            ' kept. A missing table is created.
            If STabs(i).TableExists = True Then
                If STabs(i).LoadOpt = "DROP" Then
                    isDeleted = DoDropTable(i)
                    My.Application.DoEvents()
                    If isDeleted = True Then
                        isCreated = DoCreateTable(i)
                        My.Application.DoEvents()
                    Else
                        isCreated = False
                    End If
                ElseIf STabs(i).LoadOpt = "DELETE" Then
                    isDeleted = DoDeleteRows(i)
                    My.Application.DoEvents()
                    If isDeleted = True Then
                        isCreated = True
                    Else
                        isCreated = False
                    End If
                Else
                    isCreated = True
                End If
            Else
                isCreated = DoCreateTable(i)
                My.Application.DoEvents()
            End If
            ' TabCreated is "Y" when the table was newly built in this run, either because it was
            ' missing or because it was dropped and recreated.
            If isCreated = True Then
                If STabs(i).TableExists = False Then
                    STabs(i).TabCreated = "Y"
                ElseIf STabs(i).TableExists = True And STabs(i).LoadOpt = "DROP" Then
                    STabs(i).TabCreated = "Y"
                Else
                    STabs(i).TabCreated = "N"
                End If
                If STabs(i).FirstTimeLoadOpt = "CREATE" Then
                    FirstDLTabs(i).TabId = STabs(i).TabId
                    FirstDLTabs(i).TableName = STabs(i).TableName
                    FirstDLTabs(i).FirstTimeLoadOpt = "CREATED"
                End If

                ' A table created in this run has nothing to merge, so UPSERT and INSERT only
                ' insert into it. An existing table goes through UpSertRows. Every other LoadOpt
                ' inserts.
                If STabs(i).LoadOpt = "UPSERT" Or STabs(i).LoadOpt = "INSERT" Then
                    If STabs(i).TableExists = False Then
                        If DDB_Renamed = "MySQL" Then
                            BulkSucceeded = MySQLInsertRows(i)
                        Else
                            BulkSucceeded = InsertRows(i)
                        End If
                    Else
                        'sqlite is always in memory other db's are tmp tabs
                        BulkSucceeded = UPSERT.UpSertRows(i, Frm14)
                    End If
                Else
                    If DDB_Renamed = "MySQL" Then
                        BulkSucceeded = MySQLInsertRows(i)
                    Else
                        BulkSucceeded = InsertRows(i)
                    End If
                End If
                ETime = Now
                ' The per-table elapsed time is logged only when the table was ready; a table that
                ' failed to drop, clear or create gets no timing line.
                SetLogTxt("T", ControlChars.CrLf & "Time Elapsed :" & MyTime("h", STime, ETime) & " Hrs " & MyTime("n", STime, ETime) & " Min " & MyTime("s", STime, ETime) & " Sec")
            End If

            ' For a TEXTPOLL source the file is renamed only after a successful copy, so files
            ' that failed stay in place.
            If SDB = "TEXTPOLL" Then
                If BulkSucceeded = True Then
                    DLRenameFile(STabs(i).TableName)
                End If
            End If

            ' Cancel is checked only after the current table finishes, and the progress bar is not
            ' advanced for that table.
            If CancelSession = True Then Exit For

            SetLogTxt("L", "")

            If i + 1 <= Frm14.TabProgBar.Maximum Then
                Frm14.TabProgBar.Value = i + 1
                Frm14.TabProgBar.Refresh()
            End If

        Next

        ' Constraints and indexes are imported only when the session was not cancelled, with
        ' Timer1 running only during that call.
        If CancelSession = False Then
            Frm14.Timer1.Enabled = True
            ConstraintsIndexes.ImportConsInd("")
            Frm14.Timer1.Enabled = False
        End If

        ' The repository is updated only for a saved session, identified by FSesId > 0.
        If FSesId > 0 Then
            Dim DLRep As New DLClass
            Dim cmd As DbCommand

            DLRep.OpenConnection(RepConnection, "SQLCE", "SQLCompact")

            ' SessionError becomes 1 if any step set SessionFlag. The backslash in HH\:mm\:ss
            ' makes the colon literal, so the time text does not depend on the culture's time
            ' separator.
            cmd = DLRep.GetCommand("update sessions set LastRunDate='" & Date.Now.ToString("yyyy-MM-dd") & "',LastRunTime='" & Date.Now.ToString("HH\:mm\:ss") & "',SessionError=" & IIf(SessionFlag, "1", "0") & " where sessionid=" & FSesId)
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            If DDB_Renamed <> "TEXT" Then
                For i = 0 To UBound(FirstDLTabs)
                    If FirstDLTabs(i).FirstTimeLoadOpt = "CREATED" Then
                        ' Clearing FirstTimeLoadOpt and setting TableExists=1 makes the next run
                        ' treat the table as existing.
                        cmd = DLRep.GetCommand("Update dltabs set TableExists=1,FirstTimeLoadOpt='' where dltabs.SessionId=" & FSesId & " and dltabs.tabid=" & FirstDLTabs(i).TabId)
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                    End If
                Next
            End If

            DLRep.CloseConnection()
        End If

        EndTime = Now

        Frm14.Label2.Text = ""
        SetLogTxt("TB", ControlChars.CrLf & "End Time is :" & Now)
        SetLogTxt("TB", ControlChars.CrLf & "Total Time Elapsed for Session:" & MyTime("h", StartTime, EndTime) & " Hrs " & MyTime("n", StartTime, EndTime) & " Min " & MyTime("s", StartTime, EndTime) & " Sec")
        SetLogTxt("TB", ControlChars.CrLf & "*******( F.I.N.I.S.H )*********")
    End Sub

    ''' <summary>
    ''' Pos is the STabs index passed by StartLoading and is used here to index DTabs, so the two
    ''' arrays must line up by position.
    ''' </summary>
    Public Function DoDropTable(ByVal Pos As Int16) As Boolean

        Dim sqlstmt, BOraDriver As String
        Dim DL As DLClass
        Dim Cmd As System.Data.IDbCommand

        sqlstmt = ""
        DL = New DLClass

        Try

            SetLogTxt("T", ControlChars.CrLf & "About to Drop Table :" & DTabs(Pos).TableName)

            ' Builds the statement for the destination dialect. FoxPro in DIR mode names the .dbf
            ' file by path. Oracle uses CASCADE CONSTRAINTS. MySQL, MSSQL and Access first call a
            ' cascade helper before the plain drop. For MSSQL, OwnName "dbo" with TableName
            ' "Orders" gives drop table [dbo].[Orders].
            If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
                sqlstmt = "drop table " & "[" & DBFPath & DTabs(Pos).TableName & ".dbf]"
            ElseIf DDB_Renamed = "ORACLE" Then
                sqlstmt = "drop table " & ToOracle(DTabs(Pos).TableName) & " CASCADE CONSTRAINTS"
            ElseIf DDB_Renamed = "MySQL" Then
                DropMySQLTableCascade(DTabs(Pos).TableName)
                sqlstmt = "drop table `" & DTabs(Pos).TableName & "`"
            ElseIf DDB_Renamed = "MSSQL" Then
                DropMSSQLTableCascade(IIf(Len(DTabs(Pos).OwnName) = 0, "", DTabs(Pos).OwnName), DTabs(Pos).TableName)
                If Len(DTabs(Pos).OwnName) <= 0 Then
                    sqlstmt = "drop table " & "[" & DTabs(Pos).TableName & "]"
                Else
                    sqlstmt = "drop table " & "[" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "]"
                End If
            ElseIf DDB_Renamed = "ACCESS" Then
                DropTableCascadeOLEDB(DTabs(Pos).TableName)
                sqlstmt = "drop table " & "[" & DTabs(Pos).TableName & "]"
            ElseIf DDB_Renamed = "FOXPRO" And VFPDirDBC = "DBC" Then
                sqlstmt = "drop table " & "[" & DTabs(Pos).TableName & "]"
            Else
                sqlstmt = "drop table " & "[" & DTabs(Pos).TableName & "]"
            End If

            DL.OpenConnection(DConn, DConnType, DDB_Renamed)

            Cmd = DL.GetCommand(sqlstmt)
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()

            DoDropTable = True

            SetLogTxt("T", ControlChars.CrLf & DTabs(Pos).TableName & " Table dropped")

        Catch ex As Exception
            SetLogTxt("E", ControlChars.CrLf & DTabs(Pos).TableName & " Table Cannot be Dropped" & ControlChars.CrLf & ex.Message)
            DoDropTable = False
            SessionFlag = True
        Finally
            DL.CloseConnection()
            DL = Nothing
        End Try

    End Function

    Public Function DoDeleteRows(ByVal Pos As Int16) As Boolean
        Dim i As Int16
        Dim Cmd As System.Data.IDbCommand
        Dim Sql, DelTrunc As String
        Dim pfx As String
        Dim DL As DLClass

        Sql = ""
        pfx = ""
        DelTrunc = ""

        ' TruncDel is read from settings only when DLR is False; otherwise the value already held
        ' is used.
        If DLR = False Then
            TruncDel = My.Settings.TruncDel
        End If

        ' Only MySQL, MSSQL and Oracle can truncate, and they do so for any TruncDel value other
        ' than "D". Every other destination always uses delete.
        If DDB_Renamed = "MySQL" Or DDB_Renamed = "MSSQL" Or DDB_Renamed = "ORACLE" Then
            If TruncDel = "D" Then
                pfx = "delete from "
                SetLogTxt("T", ControlChars.CrLf & "About to delete existing rows from " & DTabs(Pos).TableName)
                DelTrunc = "delete"
            Else
                pfx = "Truncate table "
                SetLogTxt("T", ControlChars.CrLf & "About to truncate existing rows from " & DTabs(Pos).TableName)
                DelTrunc = "truncate"
            End If
        Else
            pfx = "delete from "
            SetLogTxt("T", ControlChars.CrLf & "About to delete existing rows from " & DTabs(Pos).TableName)
            DelTrunc = "delete"
        End If

        ' Table naming follows the same per-dialect rules as DoDropTable, except that the Oracle
        ' name is used as given.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            Sql = pfx & "[" & DBFPath & DTabs(Pos).TableName & ".dbf]"
        ElseIf DDB_Renamed = "ORACLE" Then
            Sql = pfx & DTabs(Pos).TableName
        ElseIf DDB_Renamed = "MySQL" Then
            Sql = pfx & "`" & DTabs(Pos).TableName & "`"
        ElseIf DDB_Renamed = "MSSQL" Then
            If Len(DTabs(Pos).OwnName) <= 0 Then
                Sql = pfx & "[" & DTabs(Pos).TableName & "]"
            Else
                Sql = pfx & "[" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "]"
            End If
        Else
            Sql = pfx & "[" & DTabs(Pos).TableName & "]"
        End If

        ' The connection is opened before the Try, so a failure to connect propagates to the
        ' caller instead of returning False.
        DL = New DLClass
        DL.OpenConnection(DConn, DConnType, DDB_Renamed)
        Cmd = DL.GetCommand(Sql)

        Try
            Cmd.ExecuteNonQuery()
            ' Appending "d" turns DelTrunc into "deleted" or "truncated" in the message.
            SetLogTxt("T", ControlChars.CrLf & "Existing Rows " & DelTrunc & "d succesfully from table " & DTabs(Pos).TableName)
            DoDeleteRows = True
        Catch ex As Exception
            SetLogTxt("E", ControlChars.CrLf & "Error " & IIf(DelTrunc = "truncate", "truncating", "deleting") & " rows from table " & DTabs(Pos).TableName & ControlChars.CrLf & Err.Description)
            DoDeleteRows = False
            SessionFlag = True
        Finally
            Cmd.Dispose()
            DL.CloseConnection()
            If DL IsNot Nothing Then DL = Nothing
        End Try

    End Function


End Module
