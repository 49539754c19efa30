Imports DL45.DLClass
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

Partial Module Module2

    ''' <summary>
    ''' Truncates to 30 characters first, then replaces characters one for one, so the result is
    ''' never longer than 30. Example: " My.Col" becomes "_My_Col" and then "My_Col".
    ''' </summary>
    Public Function ToOracle(ByVal TCName As String) As String
        'Converts Table or Column name to Proper Oracle Format
        Dim RetCName As String

        If Len(TCName) > 30 Then RetCName = Left(TCName, 30) Else RetCName = TCName

        RetCName = Replace(Replace(RetCName, " ", "_"), ".", "_")
        RetCName = Replace(RetCName, "'", "_")
        ' Only one leading underscore is removed. The dash and bracket replacements come after
        ' this check, so a name starting with "(" or "-" keeps a leading underscore.
        If Left(RetCName, 1) = "_" Then RetCName = Right(RetCName, Len(RetCName) - 1)
        RetCName = Replace(RetCName, "-", "_")
        RetCName = Replace(RetCName, "(", "_")
        RetCName = Replace(RetCName, ")", "_")
        ToOracle = RetCName
    End Function

    ''' <summary>
    ''' TextMode is "E" for an error, "T" for text, "TB" for bold text and "L" for a separator line.
    ''' Any other mode appends nothing, but Msg is still written to the log file.
    ''' </summary>
    Public Sub SetLogTxt(ByVal TextMode As String, ByVal Msg As String)

        ' Any error, including one from the file write, jumps to L0 and ends the sub without
        ' raising.
        On Error GoTo L0

        If TextMode = "E" Then 'Set Text to Bold Red
            ' For these Oracle codes the form shows a skip notice instead of Msg, but the file
            ' below still receives the original Msg.
            If UCase(DDB_Renamed) = "ORACLE" And (InStr(Msg, "ORA-01408") > 0 Or InStr(Msg, "ORA-02261") > 0) Then
                'Error creating such Unique Composite Index. Do not flag as error
                Frm14.LogTxt.AppendText(vbCrLf & "Skipping Index since such Unique or Primary Key Index already exist")
            Else
                'MSSQL does not allow load to Identity Column. Do not flag as error
                If UCase(DDB_Renamed) = "MSSQL" And InStr(Msg, "does not have the identity property") > 0 Then Exit Sub

                ' The previous colour is restored so that later appends are not red.
                Dim C As Color = Frm14.LogTxt.SelectionColor
                Frm14.LogTxt.SelectionColor = Color.Red
                Frm14.LogTxt.AppendText(Msg)
                Frm14.LogTxt.SelectionColor = C
            End If
        ElseIf TextMode = "T" Then 'Normal Text
            Frm14.LogTxt.AppendText(Msg)
        ElseIf TextMode = "TB" Then 'Set Text to Bold
            ' The previous font is restored so that only this message is bold.
            Dim F As Font = Frm14.LogTxt.SelectionFont
            Frm14.LogTxt.SelectionFont = New Font("Arial", 8, FontStyle.Bold)
            Frm14.LogTxt.AppendText(Msg)
            Frm14.LogTxt.SelectionFont = F
        ElseIf TextMode = "L" Then 'Log Line
            Frm14.LogTxt.AppendText(vbCrLf & "___________________________________________________" & vbCrLf)
        End If
        Frm14.LogTxt.ScrollToCaret()


        ' The file is opened in append mode and closed again for every message, so each line is on
        ' disk before the next call.
        If LogFname.Length > 0 Then
            Dim ErrFile As System.IO.StreamWriter
            ErrFile = New System.IO.StreamWriter(LogFname, True)
            ErrFile.WriteLine(Msg)
            ErrFile.Close()
        End If
        Exit Sub
L0:
        'Resume Next
    End Sub


    ''' <summary>
    ''' Copies the selected columns of table Pos from the source to the target, one insert per row.
    ''' The target column list and the source select must hold the same columns in the same order,
    ''' because parameters are filled by position. Returns True only when the source has no rows;
    ''' after a load it returns False, whatever the row errors were.
    ''' </summary>
    Public Function NewInsertRows(ByVal Pos As Long) As Boolean
        'The Idea here is this. Get each row from the source DB, set SQL statement with params. Execute this with Parameters
        'To be accurate the insert statement and select statement could have insert values. But this Select statement 
        'would be from that Source DB, and the values would be in those DBs format and therefor must be retrieved as selected and sent
        'as Parameter. Before the insert statement can be created configured the param data must be created as follows.
        'Get the source Row from the Source Table, read all Columns and create new Params with the same property as the values from the Source
        'Source and target data types may differ. 
        '       For target Oracle, ODac sql engine must know that datetype is Date when setting to 
        '           since even though datetype of some Source these rows may really be Varchar and will then be invalid date.
        'Once done the param values can be set to the source row values and then inserts executed.This round about way is to protect certain Datatypes
        'and their presentation 

        Dim SLoadCmd, PLoadCmd, CSQL, InsStmt, SSQL As String
        Dim SRCol As Short
        Dim P As Integer

        NewInsertRows = False
        SetLogTxt("T", vbCrLf & "About to Insert Rows from " & STabs(Pos).TableName & " to " & DTabs(Pos).TableName)

        P = 0
        Dim EncQ As String = Chr(34)

        'Set target insert Statement
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            If InStr(DTabs(Pos).TableName, " ") <> 0 Then
                InsStmt = "INSERT INTO [" & DBFPath & DTabs(Pos).TableName & ".dbf] ("
            Else
                InsStmt = "INSERT INTO " & DBFPath & DTabs(Pos).TableName & ".dbf ("
            End If

        ElseIf DDB_Renamed = "ORACLE" Then
            InsStmt = "INSERT INTO " & ToOracle(DTabs(Pos).TableName) & " ("
        ElseIf DDB_Renamed = "MySQL" Then
            InsStmt = "INSERT INTO `" & DTabs(Pos).TableName & "` ("
        ElseIf DDB_Renamed = "MSSQL" Then
            'Check if owner
            If Len(DTabs(Pos).OwnName) <= 0 Then
                InsStmt = "INSERT INTO [" & DTabs(Pos).TableName & "] ("
            Else
                InsStmt = "INSERT INTO [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] ("
            End If
        Else
            InsStmt = "INSERT INTO [" & DTabs(Pos).TableName & "] ("
        End If

        SSQL = "Select "
        'Select statements

        For SRCol = 0 To UBound(SDCols)
            ' Both column loops walk SDCols in the same order and keep only SSelected = 1. That is
            ' what keeps insert columns and source values aligned.
            If SDCols(SRCol).TabId = DTabs(Pos).TabId Then
                If SDCols(SRCol).SSelected = 1 Then
                    'Check if rename
                    If STabs(Pos).LoadOpt <> "DROP" Then
                        CSQL = SDCols(SRCol).DCName
                    Else
                        CSQL = SDCols(SRCol).SCName
                    End If

                    If DDB_Renamed = "ACCESS" Then
                        InsStmt &= " [" & CSQL & "],"
                        SSQL &= " [" & CSQL & "],"
                    ElseIf DDB_Renamed = "MySQL" Then
                        InsStmt &= " `" & CSQL & "`,"
                        SSQL &= " `" & CSQL & "`,"
                    ElseIf DDB_Renamed = "MSSQL" Then
                        InsStmt &= " [" & CSQL & "],"
                        SSQL &= " [" & CSQL & "],"
                    ElseIf DDB_Renamed = "ORACLE" Then
                        InsStmt &= ToOracle(CSQL) & ","
                        SSQL &= ToOracle(CSQL) & ","
                    Else
                        InsStmt &= CSQL & ","
                        SSQL &= CSQL & ","
                    End If

                End If
            End If
        Next
        ' Removes the trailing comma, so at least one selected column is expected.
        InsStmt = Left(InsStmt, Len(InsStmt) - 1) & ") VALUES (" 'Get value for insert statement
        'Encap for Insert Statement removed since values are pass from params
        SSQL = Left(SSQL, Len(SSQL) - 1)

        'Complete statement
        If DDB_Renamed = "ACCESS" Then
            SSQL &= " FROM [" & DTabs(Pos).TableName & "] "
        ElseIf DDB_Renamed = "MySQL" Then
            SSQL &= " FROM `" & DTabs(Pos).TableName & "` "
        ElseIf DDB_Renamed = "MSSQL" Then
            'Check if owner
            If Len(DTabs(Pos).OwnName) <= 0 Then
                SSQL &= " FROM [" & DTabs(Pos).TableName & "] "
            Else
                SSQL &= " FROM [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] "
            End If
        ElseIf DDB_Renamed = "ORACLE" Then
            SSQL &= " FROM " & ToOracle(DTabs(Pos).TableName)
        Else
            SSQL &= " FROM " & DTabs(Pos).TableName
        End If

        'Set Insert (and Select) Statement for Saving Table into Export file since Data Insert statement must follow same structure and order
        SLoadCmd = "SELECT "
        PLoadCmd = "Select count(*) "

        'Select statements
        For SRCol = 0 To UBound(SDCols)
            If SDCols(SRCol).TabId = STabs(Pos).TabId Then
                If SDCols(SRCol).SSelected = 1 Then
                    If SDB = "ORACLE" Then
                        SLoadCmd &= EncQ & SDCols(SRCol).SCName & EncQ & ","
                    ElseIf SDB = "FOXPRO" Then
                        SLoadCmd &= SDCols(SRCol).SCName & ","
                    ElseIf SDB = "MySQL" Then
                        SLoadCmd &= "`" & SDCols(SRCol).SCName & "`,"
                    ElseIf SDB = "MSSQL" Then
                        SLoadCmd &= "[" & SDCols(SRCol).SCName & "],"
                    Else
                        SLoadCmd &= "[" & SDCols(SRCol).SCName & "],"
                    End If
                End If
            End If
        Next
        ' Source names are quoted in the source's own style. Oracle uses double quotes, so the
        ' names are matched case-sensitively.
        SLoadCmd = Left(SLoadCmd, Len(SLoadCmd) - 1)
        'Add Table Name and owner name if this exist
        'Add Where Condition
        '_=Oracle | ~=MySQL | !=Foxpro | %=MsSQL | $=ODBC | &=Oledb
        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SLoadCmd &= " FROM " & STabs(Pos).TableName
                PLoadCmd &= " FROM " & STabs(Pos).TableName
            Else
                SLoadCmd &= " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
                PLoadCmd &= " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        ElseIf SDB = "MySQL" Then
            SLoadCmd &= " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
            PLoadCmd &= " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
        ElseIf SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
            SLoadCmd &= " FROM " & EncQ & SrcDBFPath & STabs(Pos).TableName & EncQ
            PLoadCmd &= " FROM " & EncQ & SrcDBFPath & STabs(Pos).TableName & EncQ

        ElseIf SDB = "MSSQL" Then
            'Check if owner
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SLoadCmd &= " FROM [" & STabs(Pos).TableName & "]"
                PLoadCmd &= " FROM [" & STabs(Pos).TableName & "]"
            Else
                SLoadCmd &= " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                PLoadCmd &= " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
            End If
        ElseIf SDB = "ODBC" Then
            SLoadCmd &= " FROM " & STabs(Pos).TableName
            PLoadCmd &= " FROM " & STabs(Pos).TableName
        Else
            SLoadCmd &= " FROM [" & STabs(Pos).TableName & "]"
            PLoadCmd &= " FROM [" & STabs(Pos).TableName & "]"
        End If

        ' The same filter goes into the count and the data query, so the count matches the rows
        ' read unless the data changes between the two queries.
        If Len(STabs(Pos).WhereCond) > 0 Then
            SLoadCmd &= " WHERE " & STabs(Pos).WhereCond
            PLoadCmd &= " WHERE " & STabs(Pos).WhereCond
        End If


        'Get Count first
        Dim DLC = New DLClass

        Dim SDR As Data.IDataReader
        Dim RowsCnt As Double
        Dim InsDLC As DLClass
        Dim RowPos As Short

        DLC.OpenConnection(SConn, SConnType, SDB)

        SDR = DLC.GetReader(PLoadCmd)
        SDR.Read()
        ' RowsCnt also serves as the progress bar maximum. CInt overflows above Integer.MaxValue
        ' rows.
        RowsCnt = SDR(0)
        SDR.Close()
        If RowsCnt = 0 Then
            SetLogTxt("T", vbCrLf & "No Rows found")
            NewInsertRows = True
            Exit Function
        End If

        Frm14.RowPro.Minimum = 1
        Frm14.RowPro.Maximum = CInt(RowsCnt)

        SDR = DLC.GetReader(SLoadCmd)

        Dim LogTxt4Row1 As String
        Dim EncChr As String

        InsDLC = New DLClass
        Dim IDLC As Data.IDbCommand = Nothing
        Dim Param1 As Data.IDbDataParameter = Nothing
        Dim TgtSelSQL As Data.IDataReader
        EncChr = "?"

        InsDLC.OpenConnection(DConn, DConnType, DDB_Renamed)
        ' WHERE 1=2 returns no rows. It only opens a reader on the target's column layout.
        TgtSelSQL = InsDLC.GetReader(SSQL & " WHERE 1=2")
        LogTxt4Row1 = LogTxt

        Dim RCnt As Integer = 0
        Dim RowCnt As Integer = 0

        While SDR.Read
            RowCnt += 1

            ' The first row builds the placeholders and creates one parameter per column. Later
            ' rows only overwrite the values by index.
            If RowCnt = 1 Then
                For RowPos = 0 To SDR.FieldCount - 1
                    ' SqlClient needs named @ parameters. OLE DB and ODBC bind "?" markers by
                    ' position, so the text after "?" does not affect binding there.
                    If UCase(DConnType) = "SQLCONNECTION" Then
                        EncChr = "@"
                    ElseIf UCase(DConnType) = "MYSQL" Then
                        EncChr = "?"
                    Else
                        'oled, ODBC AND oracle are the same
                        EncChr = "?"
                    End If
                    ' Placeholder names come from the source column names with spaces turned into
                    ' underscores, which matches the names given to the parameters below.
                    InsStmt &= EncChr & Replace(SDR.GetName(RowPos), " ", "_") & ","
                Next
                InsStmt = Left(InsStmt, Len(InsStmt) - 1) & ")" 'Get value for insert statement
                'Now with Row1  get Parameter types
                IDLC = InsDLC.GetCommand(InsStmt)
                TgtSelSQL.Read()

                For RowPos = 0 To SDR.FieldCount - 1
                    Param1 = IDLC.CreateParameter
                    Param1.ParameterName = EncChr & Replace(SDR.GetName(RowPos), " ", "_")

                    If IsDBNull(SDR.GetValue(RowPos)) Then
                        Param1.Value = DBNull.Value
                    ElseIf SDR.GetFieldType(RowPos).FullName = "System.Date" Then
                        If DDB_Renamed = "MySQL" Or DDB_Renamed = "MSSQL" Then
                            Param1.Value = Format(SDR.GetValue(RowPos), "yyyy-MM-dd")
                        Else
                            ' Targets other than MySQL and MSSQL receive the day-month-year text
                            ' form, and they must accept that string for a date column.
                            Param1.Value = Format(SDR.GetValue(RowPos), "dd-MM-yyyy")
                        End If

                    ElseIf SDR.GetFieldType(RowPos).FullName = "System.DateTime" Then
                        If DDB_Renamed = "MySQL" Or DDB_Renamed = "MSSQL" Then
                            Param1.Value = Format(SDR.GetValue(RowPos), "yyyy-MM-dd HH:mm:ss")
                        Else
                            Param1.Value = Format(SDR.GetValue(RowPos), "dd-MM-yyyy HH:mm:ss")
                        End If
                    Else
                        Param1.Value = SDR.GetValue(RowPos)
                    End If
                    IDLC.Parameters.Add(Param1)
                Next
                ' This reader is closed before the first ExecuteNonQuery on the same connection.
                ' Providers such as SqlClient, without multiple active result sets, refuse a
                ' command while a reader is open.
                TgtSelSQL.Close()
            Else
                'Set Params value
                For RowPos = 0 To SDR.FieldCount - 1
                    If Not IsDBNull(SDR(RowPos)) Then
                        If SDR.GetFieldType(RowPos).FullName = "System.Date" Then
                            If DDB_Renamed = "MySQL" Or DDB_Renamed = "MSSQL" Then
                                IDLC.Parameters(RowPos).Value = Format(SDR(RowPos), "yyyy-MM-dd")
                            Else
                                IDLC.Parameters(RowPos).Value = Format(SDR(RowPos), "dd-MM-yyyy")
                            End If

                        ElseIf SDR.GetFieldType(RowPos).FullName = "System.DateTime" Then
                            If DDB_Renamed = "MySQL" Or DDB_Renamed = "MSSQL" Then
                                IDLC.Parameters(RowPos).Value = Format(SDR(RowPos), "yyyy-MM-dd HH:mm:ss")
                            Else
                                IDLC.Parameters(RowPos).Value = Format(SDR(RowPos), "dd-MM-yyyy HH:mm:ss")
                            End If
                        Else
                            IDLC.Parameters(RowPos).Value = SDR(RowPos)
                        End If
                    Else
                        'Null values are passed on as Null
                        IDLC.Parameters(RowPos).Value = DBNull.Value
                    End If
                Next
            End If


            Try
                IDLC.ExecuteNonQuery()
                RCnt += 1
                ' The guard keeps the value within range when more rows arrive than were counted.
                If RCnt <= Frm14.RowPro.Maximum Then Frm14.RowPro.Value = RCnt
                Frm14.Label2.Text = RCnt & " of " & RowsCnt & " Rows Loaded"
                ' Pumps the message loop so the form repaints progress during a long load.
                Application.DoEvents()

            Catch ex As Exception
                'Log the failed row and continue with the next row
                SetLogTxt("E", "Error in Loading Row :" & RowCnt & vbCrLf)
                SetLogTxt("E", ex.Message & vbCrLf & ex.ToString)
            End Try


        End While


        SetLogTxt("T", vbCrLf & RCnt & " of " & RowsCnt & " Rows Loaded")


        InsDLC.CloseConnection()
        DLC.CloseConnection()

        If Not DLC Is Nothing Then
            DLC = Nothing
        End If
        If Not InsDLC Is Nothing Then
            InsDLC = Nothing
        End If

        NewInsertRows = False
    End Function

    Private Function GetDateValue(ByVal FDType As String, ByVal FVal As Object) As String
        GetDateValue = Nothing
        If IsDBNull(FVal) Then
            GetDateValue = Nothing
            Exit Function
        End If
        'Checks if field is date and return value should it be of date type, where time removed
        If FDType = "System.Date" Then
            If DDB_Renamed = "MySQL" Then
                GetDateValue = Format(FVal, "yyyy-MM-dd")
            Else
                GetDateValue = Format(FVal, "dd-MM-yyyy")
            End If

        ElseIf FDType = "System.DateTime" Then
            If DDB_Renamed = "MySQL" Then
                GetDateValue = Format(FVal, "yyyy-MM-dd HH:mm:ss")
            Else
                GetDateValue = Format(FVal, "dd-MM-yyyy HH:mm:ss")
            End If
        End If
    End Function

    ''' <summary>
    ''' Maps a CLR type name to a DbType through its converter. Byte[] is converted as "Byte". If
    ''' conversion fails, P1 is returned unchanged.
    ''' </summary>
    Private Function GetDBType(ByVal P1 As System.Data.DbType, ByVal theType As System.Type) As System.Data.DbType
        Dim typeConverter2 As TypeConverter = TypeDescriptor.GetConverter(P1)
        If typeConverter2.CanConvertFrom(theType) Then
            P1 = typeConverter2.ConvertFrom(theType.Name)
        Else
            Try
                If theType.Name = "Byte[]" Then
                    P1 = typeConverter2.ConvertFrom("Byte")
                Else
                    P1 = typeConverter2.ConvertFrom(theType.Name)
                End If
            Catch ex As System.Exception
            End Try
        End If
        GetDBType = P1
    End Function

    ''' <summary>
    ''' Oracle, FoxPro, ODBC and OLE DB targets get no identifier enclosure.
    ''' </summary>
    Private Function GetEncCharLeft() As String
        GetEncCharLeft = ""
        If DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
            GetEncCharLeft = "["
        ElseIf DDB_Renamed = "MYSQL" Then
            GetEncCharLeft = "`"
        Else
            '_=Oracle | ~=MySQL | !=Foxpro | %=MsSQL | $=ODBC | &=Oledb

            GetEncCharLeft = ""
        End If
    End Function

    Private Function GetEncCharRight() As String
        GetEncCharRight = ""
        If DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
            GetEncCharRight = "]"
        ElseIf DDB_Renamed = "MYSQL" Then
            GetEncCharRight = "`"
        Else
            '_=Oracle | ~=MySQL | !=Foxpro | %=MsSQL | $=ODBC | &=Oledb

            GetEncCharRight = ""
        End If
    End Function

    ''' <summary>
    ''' WHERE 1=2 makes the adapter return the schema only. The MySQL adapter is built from the
    ''' statement as given.
    ''' </summary>
    Public Function GetTgtAdapter(ByVal SQLStmt As String, ByVal DConn As String) As DbDataAdapter

        Dim DA As Data.IDbDataAdapter
        If DConnType = "OLEDB" Then
            DA = New OleDbDataAdapter(SQLStmt & " WHERE 1=2", DConn)

        ElseIf DConnType = "ODAC" Then
            DA = New OracleDataAdapter(SQLStmt & " WHERE 1=2", DConn)

        ElseIf DConnType = "MYSQLNET" Then
            DA = New MySqlDataAdapter(SQLStmt, DConn)

        Else
            DA = New OdbcDataAdapter(SQLStmt & " WHERE 1=2", DConn)
        End If
        GetTgtAdapter = DA
    End Function

    ''' <summary>
    ''' Drops every foreign key that references a primary key of OwnName.TabName, so that the table
    ''' can then be dropped. Quotes in names are doubled to keep the SQL literals intact.
    ''' </summary>
    Public Sub DropMSSQLTableCascade(ByVal OwnName As String, ByVal TabName As String)
        Dim DLCObj As DLClass
        Dim Cmd As DbCommand
        Dim PKRdr As DbDataReader = Nothing
        Dim FKRdr As DbDataReader = Nothing
        Dim SqlStmt As String
        'Get the Primary Key constraint of the table, then all Foreign Key constraints referencing it,
        'and drop each of them with ALTER TABLE [Owner].[Table] DROP CONSTRAINT [Constraint]

        SqlStmt = ""
        DLCObj = New DLClass
        DLCObj.OpenConnection(DConn, DConnType, DDB_Renamed)
        Try
            ' Both lists are read into tables first, as a connection without multiple active result
            ' sets refuses a second reader or a command while a reader is open.
            Dim PKs As New DataTable
            PKs.Load(DLCObj.GetReader("select CONSTRAINT_NAME from INFORMATION_SCHEMA.TABLE_CONSTRAINTS where TABLE_NAME='" & Replace(TabName, "'", "''") & "' AND TABLE_SCHEMA='" & Replace(OwnName, "'", "''") & "' AND CONSTRAINT_TYPE='PRIMARY KEY'"))
            PKRdr = PKs.CreateDataReader()
            ' The first Read happens before the loop, so PKRdr(0) is valid on entry. The loop ends
            ' when the next Read returns False.
            PKRdr.Read()

            If PKRdr.HasRows Then
                While True

                    SqlStmt = "select FK.TABLE_SCHEMA, FK.TABLE_NAME,FK.CONSTRAINT_NAME from INFORMATION_SCHEMA.TABLE_CONSTRAINTS FK,"
                    SqlStmt &= "          INFORMATION_SCHEMA.REFERENTIAL_CONSTRAINTS RF"
                    SqlStmt &= "       where RF.UNIQUE_CONSTRAINT_SCHEMA = FK.TABLE_SCHEMA and"
                    SqlStmt &= "          RF.CONSTRAINT_NAME=FK.CONSTRAINT_NAME and"
                    ' Referencing keys are matched through the name of the referenced primary key
                    ' constraint.
                    SqlStmt &= "   RF.UNIQUE_CONSTRAINT_NAME='" & Replace(CStr(PKRdr(0)), "'", "''") & "'"

                    Dim FKs As New DataTable
                    FKs.Load(DLCObj.GetReader(SqlStmt))
                    FKRdr = FKs.CreateDataReader()

                    If FKRdr.HasRows Then
                        'do this. there may be several
                        SetLogTxt("T", vbCrLf & "Droping referencing Foreign Key constraints")
                        While FKRdr.Read
                            ' The schema, table and constraint come from INFORMATION_SCHEMA and are
                            ' bracketed as identifiers.
                            SqlStmt = " ALTER TABLE [" & FKRdr(0) & "].[" & FKRdr(1) & "] DROP CONSTRAINT [" & FKRdr(2) & "]"
                            Cmd = DLCObj.GetCommand(SqlStmt)
                            Cmd.ExecuteNonQuery()
                            Cmd.Dispose()
                        End While
                    End If
                    ' The inner reader is closed before the next key's query opens a new one.
                    If Not FKRdr.IsClosed Then FKRdr.Close()

                    If Not PKRdr.Read() Then Exit While
                End While
            End If
        Finally
            If FKRdr IsNot Nothing AndAlso Not FKRdr.IsClosed Then FKRdr.Close()
            If PKRdr IsNot Nothing AndAlso Not PKRdr.IsClosed Then PKRdr.Close()
            DLCObj.CloseConnection()
        End Try

    End Sub


End Module
