Option Explicit On
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client

''' <summary>
''' Copies the selected columns of one source table into its destination table row by row. For each
''' row it counts destination rows that match up to four key columns, then runs an INSERT or an
''' UPDATE. Afterwards it can delete destination rows whose keys no longer occur in the source. Both
''' procedures take the same Pos index into the parallel STabs and DTabs arrays and report through
''' the same form. Text key values travel as command parameters through the KeyParam and KeyCmd
''' pair.
''' </summary>
Module UPSERT
    ''' <summary>
    ''' Form that shows progress and counts. Both UpSertRows and DeleteNonExistingRows reassign it
    ''' from their form parameter before using RowPro, Label2 or UpgButton.
    ''' </summary>
    Dim Frm14 As Form14
    ''' <summary>
    ''' Result of the TableHasIdentity lookup for the current destination table. It is refreshed
    ''' only when the target is MSSQL and EnableMSSQLIdIns is "Y". Each later read repeats that same
    ''' condition, so a value left over from an earlier table is not acted on without being
    ''' refreshed first.
    ''' </summary>
    Dim MSSQLTableHasIdentityCol As Boolean = False
    ''' <summary>
    ''' Loads the table at Pos. It builds the column lists and the parameterised INSERT and UPDATE
    ''' texts, then walks the source reader. For each row it fills both commands' parameters by
    ''' ordinal, counts matching destination rows and runs one of the two commands. It returns True
    ''' when the loop ends normally, which includes cancellation, the row limit and the
    ''' no-updatable-columns skip. When ErrCount reaches STabs(Pos).ErrAllowed, the handler exits
    ''' without assigning a result, so the Boolean default False comes back.
    ''' </summary>
    Public Function UpSertRows(Pos As Int16, ByRef _Frm14 As DL45.Form14) As Boolean
        Dim NRows As Int32
        Dim FmtString As String
        Dim FldName As Int16
        Dim RowPro As Int16
        Dim RowInserted As Boolean
        Dim RowCount As Integer
        Dim RowNo As Integer
        Dim FldNo As Int16
        Dim ColTypeArr As String
        Dim InsIntoSQL As String
        Dim InsValSQL As String
        Dim UpdSQL As String
        Dim ColName As String
        Dim ColArr() As String
        Dim ColTypArr() As String
        Dim ColCnt As Integer
        Dim SrcSQL As String
        Dim Col1Val As String
        Dim Col1UpdVal As String
        Dim Col2Type As String
        Dim Col3Type As String
        Dim Col4Type As String
        Dim Col2Val As String
        Dim Col3Val As String
        Dim Col4Val As String
        Dim Col1UpdSQL As String
        Dim Col1CName As String
        Dim Col2CName As String
        Dim Col3CName As String
        Dim Col4CName As String
        Dim SrcCnRs As DLClass
        Dim SrcCnt As DbDataReader
        Dim SrcRecRows As Double
        Dim SrcTabDC As DLClass
        Dim DBCnt As DLClass
        Dim DChkCmd As DbCommand
        Dim DUpdCmd As DbCommand
        Dim RecExists As DbDataReader
        Dim RowOpStatus As String
        Dim DBValCnt As String
        Dim MSSQLIdIns As String = ""
        Dim Icmd As DbCommand = Nothing
        Dim UpdateCount As Long
        Dim SkipCount As Long
        Dim BinVal() As Byte
        ' Every runtime error from here on jumps to L40. Below the ErrAllowed limit the handler
        ' uses Resume Next, so execution picks up at the statement after the one that failed,
        ' usually inside the same row, and the load carries on instead of stopping at the first
        ' bad row.
        On Error GoTo L40
        Frm14 = _Frm14
        ' Chr(34) is the double quote, used below to quote ORACLE source column names and FOXPRO
        ' source file paths.
        Dim QChar = Chr(34)
        Dim FldNum As Integer
        Dim ProType As String = "Inserting"
        SetLogTxt("L", "")
        ' Builds the verb by dropping the last three characters of ProType: "Inserting" has nine
        ' characters, so Substring(0, 6) gives "Insert" in the log message.
        SetLogTxt("T", vbCrLf & "About to " & ProType.Substring(0, ProType.Length - 3) & " Rows from " & STabs(Pos).TableName & " to " & DTabs(Pos).TableName)

        Dim ErrCount As Integer = 0
        Dim ParamID As String = "?"
        ' Parameter names are ParamID plus the column name. ParamID is "@" when the destination
        ' kind, compared case-insensitively, is MSSQL, and "?" for every other kind. The prefix
        ' matters later, because the MSSQL identity path removes key parameters by rebuilding the
        ' same ParamID-plus-column-name string.
        If UCase(DDB_Renamed) = "MSSQL" Then
            ParamID = "@"
        ElseIf UCase(DDB_Renamed) = "MYSQL" Then
            ParamID = "?"
        Else
            ParamID = "?"
        End If
        ' PMVal and PMType are parallel arrays with one entry per selected destination column, in
        ' SDCols order. They hold the parameter name and the declared destination type. Both start
        ' with one slot, so the first column needs no ReDim.
        Dim PMVal(0) As String
        Dim PMType(0) As String
        ' The target table name is quoted per destination kind. FOXPRO in DIR mode addresses the
        ' .dbf file under DBFPath directly and brackets it only when the name contains a space.
        ' ORACLE passes the name through ToOracle and MySQL uses backticks. MSSQL brackets the
        ' name and adds the owner as a prefix when OwnName is set; any other kind is bracketed.
        ' These comparisons are case-sensitive, so DDB_Renamed must match "MySQL", "MSSQL" or
        ' "ORACLE" exactly.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            If InStr(DTabs(Pos).TableName, " ") Then
                InsIntoSQL = "INSERT INTO [" & DBFPath & DTabs(Pos).TableName & ".dbf] ("
                UpdSQL = "UPDATE [" & DBFPath & DTabs(Pos).TableName & ".dbf] SET"
            Else
                InsIntoSQL = "INSERT INTO " & DBFPath & DTabs(Pos).TableName & ".dbf ("
                UpdSQL = "UPDATE " & DBFPath & DTabs(Pos).TableName & ".dbf SET "
            End If
        Else
            If DDB_Renamed = "ORACLE" Then
                InsIntoSQL = "INSERT INTO " & ToOracle(DTabs(Pos).TableName) & " ("
                UpdSQL = "UPDATE " & ToOracle(DTabs(Pos).TableName) & " SET "

            ElseIf DDB_Renamed = "MySQL" Then
                InsIntoSQL = "INSERT INTO `" & DTabs(Pos).TableName & "` ("
                UpdSQL = "UPDATE `" & DTabs(Pos).TableName & "` SET "

            ElseIf DDB_Renamed = "MSSQL" Then
                If Not Len(DTabs(Pos).OwnName) > 0 Then
                    InsIntoSQL = "INSERT INTO [" & DTabs(Pos).TableName & "] ("
                    UpdSQL = "UPDATE [" & DTabs(Pos).TableName & "] SET "
                Else
                    InsIntoSQL = "INSERT INTO [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] ("
                    UpdSQL = "UPDATE [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] SET "
                End If
            Else
                InsIntoSQL = "INSERT INTO [" & DTabs(Pos).TableName & "] ("
                UpdSQL = "UPDATE [" & DTabs(Pos).TableName & "] SET "
            End If
        End If
        InsValSQL = "Select "

        ColCnt = 0
        ' One pass over all SDCols collects the selected columns of this table. This order fixes
        ' the INSERT column list, the SET list, PMVal/PMType and the parameters created later. The
        ' source SELECT below walks SDCols in the same order, and row values are bound by field
        ' ordinal. So the Nth selected source column must line up with the Nth entry collected
        ' here.
        For FldName = 0 To UBound(SDCols)
            If SDCols(FldName).TabId = DTabs(Pos).TabId Then  ' foxids and access id are differnt for values to copy over
                If SDCols(FldName).SSelected = 1 Then
                    ' Unless the table is loaded with the DROP option, the destination column name
                    ' and type (DCName, DDType) are used; with DROP, the source name and type
                    ' (SCName, SDtype) are used instead.
                    If Not STabs(Pos).LoadOpt = "DROP" Then
                        ColName = SDCols(FldName).DCName
                        ColTypeArr = SDCols(FldName).DDType
                    Else
                        ColName = SDCols(FldName).SCName
                        ColTypeArr = SDCols(FldName).SDtype
                    End If

                    ' Each column is appended with the quoting of the target kind and a trailing
                    ' comma, which is cut off after the loop. The SET list gets a positional "?"
                    ' per column for every target except ORACLE. ORACLE gets ":" plus the bare
                    ' column name, so CUST_ID gives "CUST_ID=:CUST_ID,".
                    If DDB_Renamed = "ACCESS" Then
                        InsIntoSQL = InsIntoSQL & " [" & ColName & "],"
                        InsValSQL = InsValSQL & " [" & ColName & "],"
                        UpdSQL = UpdSQL & " [" & ColName & "]=?,"
                    Else
                        If DDB_Renamed = "MySQL" Then
                            InsIntoSQL = InsIntoSQL & " `" & ColName & "`,"
                            InsValSQL = InsValSQL & " `" & ColName & "`,"
                            UpdSQL = UpdSQL & " `" & ColName & "`=?,"
                        ElseIf DDB_Renamed = "MSSQL" Then
                            InsIntoSQL = InsIntoSQL & " [" & ColName & "],"
                            InsValSQL = InsValSQL & " [" & ColName & "],"
                            UpdSQL = UpdSQL & " [" & ColName & "]=?,"
                        ElseIf DDB_Renamed = "ORACLE" Then
                            InsIntoSQL = InsIntoSQL & ColName & ","
                            UpdSQL = UpdSQL & ColName & "=" & ":" & ColName & ","
                            InsValSQL = InsValSQL & ColName & ","
                        Else
                            InsIntoSQL = InsIntoSQL & ColName & ","
                            UpdSQL = UpdSQL & ColName & "=?,"
                            InsValSQL = InsValSQL & ColName & ","
                        End If
                    End If
                    ' The arrays grow only from the second column on, so after N selected columns
                    ' both hold exactly N entries, with upper bound N-1.
                    If ColCnt > 0 Then
                        ReDim Preserve PMVal(UBound(PMVal) + 1)
                        ReDim Preserve PMType(UBound(PMType) + 1)
                    End If
                    ' Spaces become underscores in the parameter name: a column named "Order Date"
                    ' gives "@Order_Date" on an MSSQL target and "?Order_Date" on any other.
                    PMVal(ColCnt) = ParamID & Replace(ColName, " ", "_")
                    ' The type always comes from DDType, even when the DROP branch above took the
                    ' column name from the source.
                    PMType(ColCnt) = SDCols(FldName).DDType
                    ColCnt = ColCnt + 1
                End If
            End If
        Next

        ' to update on col validation
        Col1CName = STabs(Pos).DCName1  ' if nothing then overwite
        ' Key names 2 to 4 for the destination are copied only when set, so unused ones stay
        ' Nothing. Col1CName is copied unconditionally because every WHERE clause below starts
        ' with it.
        If Len(STabs(Pos).DCName2) > 0 Then Col2CName = STabs(Pos).DCName2
        If Len(STabs(Pos).DCName3) > 0 Then Col3CName = STabs(Pos).DCName3
        If Len(STabs(Pos).DCName4) > 0 Then Col4CName = STabs(Pos).DCName4

        ' Removes the trailing comma left by the column loop and opens the VALUES list. For
        ' example, "INSERT INTO [t] ( [a], [b]," becomes "INSERT INTO [t] ( [a], [b]) VALUES (".
        ' The SET list gets the same trim just below.
        InsIntoSQL = Left(InsIntoSQL, Len(InsIntoSQL) - 1)
        InsIntoSQL = InsIntoSQL & ") VALUES ("

        UpdSQL = Left(UpdSQL, Len(UpdSQL) - 1)
        ' The UPDATE ends with the first key column and "=" but no value. Each row later appends
        ' its rendered key value: a "?" marker for text keys and a literal otherwise, plus AND
        ' terms for any further keys.
        If DDB_Renamed = "MSSQL" Or DDB_Renamed = "ACCESS" Then
            UpdSQL = UpdSQL & " WHERE [" & Col1CName & "]="
        Else
            If DDB_Renamed = "MySQL" Then
                UpdSQL = UpdSQL & " WHERE `" & Col1CName & "`="
            Else
                UpdSQL = UpdSQL & " WHERE " & Col1CName & "="
            End If
        End If
        ' Adds one marker per PMVal entry. ORACLE gets named markers made by dropping the first
        ' character of the parameter name, so "?CUST_ID" becomes ":CUST_ID". Every other target
        ' gets a positional "?", which relies on the parameters being added in PMVal order.
        For FldName = 0 To UBound(PMVal)
            If DDB_Renamed = "ORACLE" Then
                InsIntoSQL = InsIntoSQL & ":" & Mid(PMVal(FldName), 2) & ","
            Else
                InsIntoSQL = InsIntoSQL & "?,"
            End If
        Next
        InsIntoSQL = Left(InsIntoSQL, Len(InsIntoSQL) - 1)
        InsIntoSQL = InsIntoSQL & ")"

        InsValSQL = Left(InsValSQL, Len(InsValSQL) - 1)
        If DDB_Renamed = "ACCESS" Then
            InsValSQL = InsValSQL & " FROM [" & DTabs(Pos).TableName & "] "

        ElseIf DDB_Renamed = "MySQL" Then
            InsValSQL = InsValSQL & " FROM `" & DTabs(Pos).TableName & "` "
        Else
            If DDB_Renamed = "MSSQL" Then
                If Not Len(DTabs(Pos).OwnName & "") > 0 Then
                    InsValSQL = InsValSQL & " FROM [" & DTabs(Pos).TableName & "] "
                Else
                    InsValSQL = InsValSQL & " FROM [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] "
                End If
            Else
                InsValSQL = InsValSQL & " FROM " & DTabs(Pos).TableName
            End If
        End If
        ' The source SELECT lists the same selected columns, quoted for the source kind SDB.
        ' ORACLE uses double quotes, FOXPRO bare names, MySQL backticks, and MSSQL and all other
        ' kinds brackets. With the filter on STabs(Pos).TabId, this has to give the columns in the
        ' same order as the destination list, because values are copied by ordinal.
        SrcSQL = "SELECT "
        ' swap and read from the Source and write in Dest as per each row
        DBValCnt = "Select count(*) "
        For FldName = 0 To UBound(SDCols)
            If SDCols(FldName).TabId = STabs(Pos).TabId Then
                If SDCols(FldName).SSelected = 1 Then
                    If SDB = "ORACLE" Then
                        SrcSQL = SrcSQL & " " & QChar & SDCols(FldName).SCName & QChar & ","
                    ElseIf SDB = "FOXPRO" Then   ' Crashes if the fox table if mistakenly added to PK combo
                        SrcSQL = SrcSQL & SDCols(FldName).SCName & ","
                    ElseIf SDB = "MySQL" Then   ' Crashes if the fox table if mistakenly added to PK combo
                        SrcSQL = SrcSQL & "`" & SDCols(FldName).SCName & "`,"
                    ElseIf SDB = "MSSQL" Then
                        SrcSQL = SrcSQL & "[" & SDCols(FldName).SCName & "],"
                    Else
                        SrcSQL = SrcSQL & "[" & SDCols(FldName).SCName & "],"
                    End If
                End If
            End If
        Next
        SrcSQL = Left(SrcSQL, Len(SrcSQL) - 1)
        ' The FROM clause for the data query and its count uses the owner as schema where
        ' available. ORACLE and MSSQL add it only when OwnName is non-blank after Trim; MySQL
        ' always writes `owner`.`table`. FOXPRO in DIR mode uses the double-quoted path under
        ' SrcDBFPath, ODBC uses the bare name, and other kinds use brackets.
        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SrcSQL = SrcSQL & " FROM " & STabs(Pos).TableName
                DBValCnt = DBValCnt & " FROM " & STabs(Pos).TableName
            Else
                SrcSQL = SrcSQL & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
                DBValCnt = DBValCnt & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        ElseIf SDB = "MySQL" Then
            SrcSQL = SrcSQL & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
            DBValCnt = DBValCnt & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
        ElseIf SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
            ' Need to Open Databsae and Table
            SrcSQL = SrcSQL & " FROM " & QChar & SrcDBFPath & STabs(Pos).TableName & QChar
            DBValCnt = DBValCnt & " FROM " & QChar & SrcDBFPath & STabs(Pos).TableName & QChar
        ElseIf SDB = "MSSQL" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SrcSQL = SrcSQL & " FROM [" & STabs(Pos).TableName & "]"
                DBValCnt = DBValCnt & " FROM [" & STabs(Pos).TableName & "]"
            Else
                SrcSQL = SrcSQL & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                DBValCnt = DBValCnt & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
            End If
        ElseIf SDB = "ODBC" Then
            SrcSQL = SrcSQL & " FROM " & STabs(Pos).TableName
            DBValCnt = DBValCnt & " FROM " & STabs(Pos).TableName
        Else
            SrcSQL = SrcSQL & " FROM [" & STabs(Pos).TableName & "]"
            DBValCnt = DBValCnt & " FROM [" & STabs(Pos).TableName & "]"
        End If


        ' The same optional filter goes on both the data query and the count, so the total shown
        ' in the label matches the rows the loop will read. WhereCond is inserted exactly as
        ' written.
        If Len(STabs(Pos).WhereCond) > 0 Then
            SrcSQL = SrcSQL & " WHERE " & STabs(Pos).WhereCond
            DBValCnt = DBValCnt & " WHERE " & STabs(Pos).WhereCond
        End If
        ' The source count is read on its own reader, and that reader is closed before the data
        ' reader is opened on the same SrcCnRs connection further down.
        SrcCnRs = New DLClass
        SrcCnRs.OpenConnection(SConn, SConnType, SDB)
        SrcCnt = SrcCnRs.GetReader(DBValCnt)
        SrcCnt.Read()
        SrcRecRows = SrcCnt.GetValue(0)
        If Not SrcCnt.IsClosed Then
            SrcCnt.Close()
        End If
        ' Two separate destination connections are used. SrcTabDC runs the INSERT, UPDATE and
        ' IDENTITY_INSERT commands. DBCnt runs the per-row existence count, whose reader is still
        ' open while the insert or update executes. This way the two never share a connection.
        SrcTabDC = New DLClass ' cant reuse existing class
        DBCnt = New DLClass
        SrcTabDC.OpenConnection(DConn, DConnType, DDB_Renamed)
        DBCnt.OpenConnection(DConn, DConnType, DDB_Renamed)
        ' DChkCmd carries the UPDATE text and DUpdCmd the INSERT text, both on the SrcTabDC
        ' connection. They are created once and reused for every row. Only the parameter values
        ' change per row, plus the WHERE part for the UPDATE.
        DChkCmd = SrcTabDC.GetCommand2
        DUpdCmd = SrcTabDC.GetCommand2
        DChkCmd.CommandType = CommandType.Text
        DUpdCmd.CommandType = CommandType.Text

        ' With identity insertion enabled for an MSSQL target, OBJECTPROPERTY with
        ' 'TableHasIdentity' reports 1 when the table has an identity column. The owner is
        ' prefixed as owner.table when set. The lookup uses its own short-lived connection, DCls,
        ' which is closed straight after.
        If DDB_Renamed = "MSSQL" And EnableMSSQLIdIns = "Y" Then
            Dim StrTmp As String = ""
            If Not Len(DTabs(Pos).OwnName) > 0 Then
                StrTmp = "SELECT OBJECTPROPERTY( OBJECT_ID(N'" & DTabs(Pos).TableName & "'), 'TableHasIdentity')"
            Else
                StrTmp = "SELECT OBJECTPROPERTY( OBJECT_ID(N'" & DTabs(Pos).OwnName & "." & DTabs(Pos).TableName & "'), 'TableHasIdentity')"
            End If
            Dim DCls As New DLClass
            DCls.OpenConnection(DConn, DConnType, DDB_Renamed)
            Dim drCls As DbDataReader = DCls.GetReader(StrTmp)
            drCls.Read()
            If drCls.GetInt32(0) = 1 Then
                MSSQLTableHasIdentityCol = True
            Else
                MSSQLTableHasIdentityCol = False
            End If
            drCls.Close()
            DCls.CloseConnection()
            ' SET IDENTITY_INSERT applies per session, so it is issued through a command from
            ' SrcTabDC, the connection that runs the inserts. Icmd is kept so the matching OFF can
            ' be sent on that same connection after the loop or in the error handler.
            If MSSQLTableHasIdentityCol Then
                Icmd = SrcTabDC.GetCommand2
                If Not Len(DTabs(Pos).OwnName) > 0 Then
                    Icmd.CommandText = "SET IDENTITY_INSERT [" & DTabs(Pos).TableName & "] ON"
                Else
                    Icmd.CommandText = "SET IDENTITY_INSERT [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] ON"
                End If
                Icmd.ExecuteNonQuery()
            End If
        End If


        ' The UPDATE text set here is only a base, since each row overwrites CommandText with its
        ' own WHERE values. The INSERT text stays fixed for the whole table.
        DChkCmd.CommandText = UpdSQL
        DUpdCmd.CommandText = InsIntoSQL
        Dim pX1, pX2 As DbParameter
        ' Both commands get one parameter per PMVal entry, in the same order and with the same
        ' names, so a value goes to the same index on each. Only the INSERT parameters get an
        ' explicit DbType: Boolean for BIT/BOOLEAN columns and Binary for IMAGE columns. All other
        ' parameters take their type from the value assigned per row.
        For FldName = 0 To UBound(PMVal)  ' Set ParamList USe in ADO.net while executing query
            pX2 = DUpdCmd.CreateParameter()
            pX1 = DChkCmd.CreateParameter()
            pX1.ParameterName = PMVal(FldName)
            pX2.ParameterName = PMVal(FldName)
            If UCase(PMType(FldName)) = "BIT" Or UCase(PMType(FldName)) = "BOOLEAN" Then
                pX2.DbType = DbType.Boolean
            ElseIf UCase(PMType(FldName)) = "IMAGE" Then  ' use a seciify type
                pX2.DbType = DbType.Binary  ' blob
            End If
            DChkCmd.Parameters.Add(pX1)
            DUpdCmd.Parameters.Add(pX2)
        Next

        ' Opens the data reader on the source connection. It stays open for the whole loop and is
        ' closed in the cleanup after it.
        SrcCnt = SrcCnRs.GetReader(SrcSQL)
        RowInserted = False
        FldNo = 0
        Dim RowsDone As Boolean = True

        ' RowPro starts at 1. Its Maximum is set only for two or more source rows; with 0 or 1
        ' rows the previous Maximum stays. The per-row update below checks against Maximum before
        ' setting Value.
        Frm14.RowPro.Minimum = 1

        If SrcRecRows > 1 Then
            Frm14.RowPro.Maximum = SrcRecRows
        End If
        RowCount = 0
        RowNo = 0
        UpdateCount = 0
        SkipCount = 0
        ' One iteration per source row. It renders the key values and builds the row's UPDATE and
        ' existence query. It then copies every field into both commands' parameters and inserts,
        ' updates or leaves the row, depending on whether the destination already has it.
        While SrcCnt.Read()
            RowInserted = True
            RowNo = RowNo + 1
            Col1Val = ""
            Col2Val = ""
            Col3Val = ""
            Col4Val = ""
            ' A fresh list per row collects the text key values in the order key 1 to key 4. That
            ' order matches the order of their "?" markers in the WHERE clauses, which is how
            ' KeyCmd binds them.
            Dim KeyVals As New List(Of String)

            ' Each key value is turned into SQL text according to the source field's .NET type.
            ' Text and byte-array keys become a "?" marker via KeyParam. Dates become a literal in
            ' the target's date syntax. Anything else, such as a number, is inlined as its string
            ' form, with DBNull written as NULL. Keys 2 to 4 follow the same rules.
            Select Case SrcCnt.GetFieldType(SrcCnt.GetOrdinal(STabs(Pos).SCName1)).FullName
                Case "System.Char[]", "System.String"
                    ' A DBNull text key is written as the empty-string literal '' instead of a
                    ' marker. Nothing is added to KeyVals for it, so the marker count stays in
                    ' step with the list.
                    If Not IsDBNull(SrcCnt.Item((STabs(Pos).SCName1).ToString)) Then
                        Col1Val = KeyParam(KeyVals, SrcCnt.Item(STabs(Pos).SCName1))
                    Else
                        Col1Val = "''"
                    End If
                ' Byte-array keys are decoded as ASCII text and then passed like text keys.
                Case "System.Byte[]"
                    Col1Val = System.Text.Encoding.ASCII.GetString(SrcCnt.Item(STabs(Pos).SCName1))
                    Col1Val = KeyParam(KeyVals, Col1Val)
                ' Dates are formatted as yyyy-MM-dd HH:mm:ss and wrapped for the destination kind.
                ' ACCESS gets #...#, FOXPRO gets (...), and ORACLE gets To_Date('...','yyyy-mm-dd
                ' HH24:mi:ss'). Every other kind gets single quotes.
                Case "System.DateTime", "System.Date", "System.TimeStamp"
                    If DDB_Renamed = "ACCESS" Then
                        Col1Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName1)), "NULL", "#" & Format(SrcCnt.Item(STabs(Pos).SCName1), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                    Else
                        If DDB_Renamed = "FOXPRO" Then
                            Col1Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName1)), "NULL", "(" & Format(SrcCnt.Item(STabs(Pos).SCName1), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                        ElseIf DDB_Renamed = "ORACLE" Then
                            Col1Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName1)), "NULL", "To_Date('" & Format(SrcCnt.Item(STabs(Pos).SCName1), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                        Else
                            Col1Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName1)), "NULL", "'" & Format(SrcCnt.Item(STabs(Pos).SCName1), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string

                        End If
                    End If
                ' Other types are concatenated as they are, so an integer key 42 produces
                ' "[id]=42" in the WHERE text.
                Case Else
                    Col1Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName1)), "NULL", SrcCnt.Item(STabs(Pos).SCName1))    ' else it will be string

            End Select
            ' Keys 2 to 4 are rendered only when the matching source key name SCName2..4 is set;
            ' otherwise their value stays an empty string.
            If Len(STabs(Pos).SCName2) > 0 Then
                Select Case SrcCnt.GetFieldType(SrcCnt.GetOrdinal(STabs(Pos).SCName2)).FullName
                    Case "System.Char[]", "System.String"
                        If Not IsDBNull(SrcCnt.Item((STabs(Pos).SCName2).ToString)) Then
                            Col2Val = KeyParam(KeyVals, SrcCnt.Item(STabs(Pos).SCName2))
                        Else
                            Col2Val = "''"
                        End If
                    Case "System.Byte[]"
                        Col2Val = System.Text.Encoding.ASCII.GetString(SrcCnt.Item(STabs(Pos).SCName2))
                        Col2Val = KeyParam(KeyVals, Col2Val)
                    Case "System.DateTime", "System.Date", "System.TimeStamp", "System.Time"
                        If DDB_Renamed = "ACCESS" Then
                            Col2Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName2)), "NULL", "#" & Format(SrcCnt.Item(STabs(Pos).SCName2), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                        Else
                            If DDB_Renamed = "FOXPRO" Then
                                Col2Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName2)), "NULL", "(" & Format(SrcCnt.Item(STabs(Pos).SCName2), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                            ElseIf DDB_Renamed = "ORACLE" Then
                                Col2Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName2)), "NULL", "To_Date('" & Format(SrcCnt.Item(STabs(Pos).SCName2), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                            Else
                                Col2Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName2)), "NULL", "'" & Format(SrcCnt.Item(STabs(Pos).SCName2), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                            End If
                        End If
                    Case Else
                        Col2Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName2)), "NULL", SrcCnt.Item(STabs(Pos).SCName2))    ' else it will be string
                End Select
            End If
            If Len(STabs(Pos).SCName3) > 0 Then
                Select Case SrcCnt.GetFieldType(SrcCnt.GetOrdinal(STabs(Pos).SCName3)).FullName
                    Case "System.Char[]", "System.String"
                        If Not IsDBNull(SrcCnt.Item((STabs(Pos).SCName3).ToString)) Then
                            Col3Val = KeyParam(KeyVals, SrcCnt.Item(STabs(Pos).SCName3))
                        Else
                            Col3Val = "''"
                        End If
                    Case "System.Byte[]"
                        Col3Val = System.Text.Encoding.ASCII.GetString(SrcCnt.Item(STabs(Pos).SCName3))
                        Col3Val = KeyParam(KeyVals, Col3Val)
                    Case "System.DateTime", "System.Date", "System.TimeStamp", "System.Time"
                        If DDB_Renamed = "ACCESS" Then
                            Col3Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName3)), "NULL", "#" & Format(SrcCnt.Item(STabs(Pos).SCName3), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                        Else
                            If DDB_Renamed = "FOXPRO" Then
                                Col3Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName3)), "NULL", "(" & Format(SrcCnt.Item(STabs(Pos).SCName3), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                            ElseIf DDB_Renamed = "ORACLE" Then
                                Col3Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName3)), "NULL", "To_Date('" & Format(SrcCnt.Item(STabs(Pos).SCName3), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                            Else
                                Col3Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName3)), "NULL", "'" & Format(SrcCnt.Item(STabs(Pos).SCName3), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                            End If
                        End If
                    Case Else
                        Col3Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName3)), "NULL", SrcCnt.Item(STabs(Pos).SCName3))    ' else it will be string
                End Select
            End If
            If Len(STabs(Pos).SCName4) > 0 Then
                Select Case SrcCnt.GetFieldType(SrcCnt.GetOrdinal(STabs(Pos).SCName4)).FullName
                    Case "System.Char[]", "System.String"
                        If Not IsDBNull(SrcCnt.Item((STabs(Pos).SCName4).ToString)) Then
                            Col4Val = KeyParam(KeyVals, SrcCnt.Item(STabs(Pos).SCName4))
                        Else
                            Col4Val = "''"
                        End If
                    Case "System.Byte[]"
                        Col4Val = System.Text.Encoding.ASCII.GetString(SrcCnt.Item(STabs(Pos).SCName4))
                        Col4Val = KeyParam(KeyVals, Col4Val)
                    Case "System.DateTime", "System.Date", "System.TimeStamp", "System.Time"
                        If DDB_Renamed = "ACCESS" Then
                            Col4Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName4)), "NULL", "#" & Format(SrcCnt.Item(STabs(Pos).SCName4), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                        Else
                            If DDB_Renamed = "FOXPRO" Then
                                Col4Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName4)), "NULL", "(" & Format(SrcCnt.Item(STabs(Pos).SCName4), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                            ElseIf DDB_Renamed = "ORACLE" Then
                                Col4Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName4)), "NULL", "To_Date('" & Format(SrcCnt.Item(STabs(Pos).SCName4), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                            Else
                                Col4Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName4)), "NULL", "'" & Format(SrcCnt.Item(STabs(Pos).SCName4), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                            End If
                        End If
                    Case Else
                        Col4Val = IIf(IsDBNull(SrcCnt.Item(STabs(Pos).SCName4)), "NULL", SrcCnt.Item(STabs(Pos).SCName4))    ' else it will be string
                End Select
            End If

            ' Completes the row's UPDATE by appending the rendered key 1 value to the base text.
            ' Each following If rebuilds the whole string from UpdSQL, so only the one for the
            ' highest configured key takes effect. For example, a text key 1 plus a numeric key 2
            ' of 7 on column code gives "... WHERE [id]=? AND code=7". The tests use SCName2..4
            ' while the names come from DCName2..4, so both sets must be configured together.
            Col1UpdSQL = UpdSQL & Col1Val

            If Len(STabs(Pos).SCName2) > 0 Then
                Col1UpdSQL = UpdSQL & Col1Val & " AND " & Col2CName & "=" & Col2Val
            End If
            If Len(STabs(Pos).SCName3) > 0 Then
                Col1UpdSQL = UpdSQL & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
            End If
            If Len(STabs(Pos).SCName4) > 0 Then
                Col1UpdSQL = UpdSQL & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
            End If
            ' The existence query counts destination rows that match all configured keys. The
            ' branch is chosen by the highest destination key name set: DCName4, then 3, then 2,
            ' otherwise key 1 only. The table is quoted per target kind as for the INSERT. It
            ' reuses DBValCnt, which earlier held the source count query.
            If Len(STabs(Pos).DCName4) > 0 Then
                If DDB_Renamed = "ACCESS" Then
                    DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                Else
                    If DDB_Renamed = "MSSQL" Then
                        If Not Len(DTabs(Pos).OwnName) > 0 Then
                            DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                        Else
                            DBValCnt = "select count(*) from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                        End If
                    Else
                        If DDB_Renamed = "MySQL" Then
                            DBValCnt = "select count(*) from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val & " AND `" & Col3CName & "`=" & Col3Val & " AND `" & Col4CName & "`=" & Col4Val
                        Else
                            If DDB_Renamed = "ORACLE" Then
                                DBValCnt = "select count(*) from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
                            Else
                                DBValCnt = "select count(*) from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
                            End If
                        End If
                    End If
                End If
            Else
                If Len(STabs(Pos).DCName3) > 0 Then
                    If DDB_Renamed = "ACCESS" Then
                        DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                    Else
                        If DDB_Renamed = "MSSQL" Then
                            If Not Len(DTabs(Pos).OwnName) > 0 Then
                                DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                            Else
                                DBValCnt = "select count(*) from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                            End If
                        Else
                            If DDB_Renamed = "MySQL" Then
                                DBValCnt = "select count(*) from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val & " AND `" & Col3CName & "`=" & Col3Val
                            Else
                                If DDB_Renamed = "ORACLE" Then
                                    DBValCnt = "select count(*) from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
                                Else
                                    DBValCnt = "select count(*) from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
                                End If
                            End If
                        End If
                    End If
                Else
                    If Len(STabs(Pos).DCName2) > 0 Then
                        If DDB_Renamed = "ACCESS" Then
                            DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                        Else
                            If DDB_Renamed = "MSSQL" Then
                                If Not Len(DTabs(Pos).OwnName) > 0 Then
                                    DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                                Else
                                    DBValCnt = "select count(*) from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                                End If
                            Else
                                If DDB_Renamed = "MySQL" Then
                                    DBValCnt = "select count(*) from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val
                                Else
                                    If DDB_Renamed = "ORACLE" Then
                                        DBValCnt = "select count(*) from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val
                                    Else
                                        DBValCnt = "select count(*) from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val
                                    End If
                                End If
                            End If
                        End If
                    Else
                        If DDB_Renamed = "ACCESS" Then
                            DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                        Else
                            If DDB_Renamed = "MSSQL" Then
                                If Not Len(DTabs(Pos).OwnName) > 0 Then
                                    DBValCnt = "select count(*) from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                                Else
                                    DBValCnt = "select count(*) from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                                End If
                            Else
                                If DDB_Renamed = "MySQL" Then
                                    DBValCnt = "select count(*) from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val
                                Else
                                    If DDB_Renamed = "ORACLE" Then
                                        DBValCnt = "select count(*) from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val
                                    Else
                                        DBValCnt = "select count(*) from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Installs this row's UPDATE text before the parameters are set. KeyCmd later appends
            ' the key parameters after the column parameters, matching the WHERE clause that
            ' follows the SET list.
            DChkCmd.CommandText = Col1UpdSQL
            ' Copies every source field, by ordinal, into the parameter at the same index on both
            ' commands, so the source field count must not exceed the number of PMVal parameters.
            ' The ORACLE branch turns booleans into "1"/"0" and passes dates as DateTime, or
            ' Nothing when null. It passes strings unchanged, and MySQL BIT source values as 1/0.
            If DDB_Renamed = "ORACLE" Then
                ' USE PARAMETERS
                For FldName = 0 To SrcCnt.FieldCount - 1  ' Set ParamList USe in ADO.net while executing query
                    ' Booleans become the strings "1" and "0" for an ORACLE target; True gives
                    ' "1".
                    If SrcCnt.GetFieldType(FldName).FullName = "System.Boolean" Then
                        DChkCmd.Parameters.Item(FldName).Value = IIf(CBool(SrcCnt.Item(FldName)), "1", "0")
                        DUpdCmd.Parameters.Item(FldName).Value = IIf(CBool(SrcCnt.Item(FldName)), "1", "0")
                    Else
                        If SrcCnt.GetFieldType(FldName).FullName = "System.DateTime" Or SrcCnt.GetFieldType(FldName).FullName = "System.Date" Or SrcCnt.GetFieldType(FldName).FullName = "System.TimeStamp" Then
                            If IsDBNull(SrcCnt.Item(FldName)) Then
                                DChkCmd.Parameters.Item(FldName).Value = Nothing
                                DUpdCmd.Parameters.Item(FldName).Value = Nothing
                            Else
                                DChkCmd.Parameters.Item(FldName).Value = SrcCnt.GetDateTime(FldName)
                                DUpdCmd.Parameters.Item(FldName).Value = SrcCnt.GetDateTime(FldName)
                            End If
                        Else
                            If SrcCnt.GetFieldType(FldName).FullName = "System.String" Then
                                DChkCmd.Parameters.Item(FldName).Value = (SrcCnt.Item(FldName))
                                DUpdCmd.Parameters.Item(FldName).Value = (SrcCnt.Item(FldName))
                            Else
                                ' When the source is MySQL, a BIT field equal to 1 is passed as 1
                                ' and any other value as 0.
                                If SDB = "MySQL" And SrcCnt.GetDataTypeName(FldName) = "BIT" Then
                                    DChkCmd.Parameters.Item(FldName).Value = IIf(SrcCnt.Item(FldName) = 1, 1, 0)
                                    DUpdCmd.Parameters.Item(FldName).Value = IIf(SrcCnt.Item(FldName) = 1, 1, 0)
                                Else
                                    DChkCmd.Parameters.Item(FldName).Value = (SrcCnt.Item(FldName))
                                    DUpdCmd.Parameters.Item(FldName).Value = (SrcCnt.Item(FldName))
                                End If
                            End If
                        End If
                    End If
                Next
            Else
                ' Every other target uses the same ordinal copy. Null dates, UInt64 values and
                ' byte arrays are passed as DBNull.Value when null.
                For FldName = 0 To SrcCnt.FieldCount - 1  ' Set ParamList USe in ADO.net while executing query
                    ' Boolean handling applies only when all three hold: the target is ACCESS or
                    ' MSSQL; the source is ACCESS, TEXT, TEXTPOL or MSSQL; and the field is
                    ' Boolean by .NET type or BOOLEAN/BIT by destination type. The value is then
                    ' normalised through CBool to True or False. The test reads PMType by the
                    ' source ordinal, which again assumes the two column orders match.
                    If ((DDB_Renamed = "ACCESS" Or DDB_Renamed = "MSSQL") And (SDB = "ACCESS" Or SDB = "TEXT" Or SDB = "TEXTPOL" Or SDB = "MSSQL") And (SrcCnt.GetFieldType(FldName).FullName = "System.Boolean" Or UCase(PMType(FldName)) = "BOOLEAN" Or UCase(PMType(FldName)) = "BIT")) Then
                        DChkCmd.Parameters.Item(FldName).Value = IIf(CBool(SrcCnt.Item(FldName)), True, False)
                        DUpdCmd.Parameters.Item(FldName).Value = IIf(CBool(SrcCnt.Item(FldName)), True, False)
                    Else
                        If SrcCnt.GetFieldType(FldName).FullName = "System.DateTime" Or SrcCnt.GetFieldType(FldName).FullName = "System.Date" Or SrcCnt.GetFieldType(FldName).FullName = "System.TimeStamp" Then
                            If IsDBNull(SrcCnt.Item(FldName)) Then
                                DChkCmd.Parameters.Item(FldName).Value = DBNull.Value
                                DUpdCmd.Parameters.Item(FldName).Value = DBNull.Value
                            Else
                                DChkCmd.Parameters.Item(FldName).Value = SrcCnt.GetDateTime(FldName)
                                DUpdCmd.Parameters.Item(FldName).Value = SrcCnt.GetDateTime(FldName)
                            End If
                        Else
                            ' UInt64 fields are read with GetInt64 and passed as a signed 64-bit
                            ' value.
                            If SrcCnt.GetFieldType(FldName).FullName = "System.UInt64" Then
                                If Not IsDBNull(SrcCnt.Item(FldName)) Then
                                    DChkCmd.Parameters.Item(FldName).Value = SrcCnt.GetInt64(FldName)
                                    DUpdCmd.Parameters.Item(FldName).Value = SrcCnt.GetInt64(FldName)
                                Else
                                    DChkCmd.Parameters.Item(FldName).Value = DBNull.Value
                                    DUpdCmd.Parameters.Item(FldName).Value = DBNull.Value
                                End If
                            Else
                                ' Byte arrays are passed through, with a null turned into
                                ' DBNull.Value. The non-MySQL branch goes through BinVal first,
                                ' while the MySQL branch assigns the reader item directly.
                                If SrcCnt.GetFieldType(FldName).FullName = "System.Byte[]" Then
                                    If Not IsDBNull(SrcCnt.Item(FldName)) Then
                                        If Not DDB_Renamed = "MySQL" Then
                                            BinVal = SrcCnt.Item(FldName)
                                            DChkCmd.Parameters.Item(FldName).Value = BinVal
                                            DUpdCmd.Parameters.Item(FldName).Value = BinVal
                                        Else
                                            DChkCmd.Parameters.Item(FldName).Value = SrcCnt.Item(FldName)
                                            DUpdCmd.Parameters.Item(FldName).Value = SrcCnt.Item(FldName)
                                        End If
                                    Else
                                        DChkCmd.Parameters.Item(FldName).Value = DBNull.Value
                                        DUpdCmd.Parameters.Item(FldName).Value = DBNull.Value
                                    End If
                                Else
                                    DChkCmd.Parameters.Item(FldName).Value = SrcCnt.Item(FldName)
                                    DUpdCmd.Parameters.Item(FldName).Value = SrcCnt.Item(FldName)
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            ' Runs the existence count on the DBCnt connection, with this row's text keys bound by
            ' KeyCmd. A count of 0 means the row is new. The reader stays open until after the
            ' insert or update.
            RecExists = KeyCmd(DBCnt.GetCommand(DBValCnt), KeyVals).ExecuteReader()
            RecExists.Read()
            If RecExists.Item(0) = 0 Then
                ' For an UPSERT limited to updates (JustUpdate = "Y"), missing rows are not
                ' inserted. The empty branch leaves them alone, and the row is still tagged "I",
                ' which the summary reports as not found.
                If STabs(Pos).LoadOpt = "UPSERT" And STabs(Pos).JustUpdate = "Y" Then
                Else
                    ' Runs the INSERT with the values set above. The INSERT has no key markers, so
                    ' KeyVals is not bound to it.
                    DUpdCmd.ExecuteNonQuery()
                End If
                RowOpStatus = "I"
            Else
                ' Existing rows are updated only when LoadOpt is UPSERT. For any other option the
                ' row is left alone but still tagged "U", which the counters report as skipped.
                If STabs(Pos).LoadOpt = "UPSERT" Then
                    ' With identity insertion on for MSSQL, the key columns are taken out of the
                    ' UPDATE before it runs. Their parameters are removed by name (ParamID plus
                    ' column name, e.g. "@id"), and their "[col]=?" terms are stripped from the
                    ' SET list by removeIdCol. This leaves only the WHERE part referring to them,
                    ' and it happens whether or not the lookup found an identity column.
                    If DDB_Renamed = "MSSQL" And EnableMSSQLIdIns = "Y" Then
                        DChkCmd.Parameters.RemoveAt(ParamID & Col1CName)
                        Col1UpdSQL = removeIdCol(Col1UpdSQL, Col1CName)
                        If Len(STabs(Pos).SCName2) > 0 Then
                            DChkCmd.Parameters.RemoveAt(ParamID & Col2CName)
                            Col1UpdSQL = removeIdCol(Col1UpdSQL, Col2CName)
                        End If
                        If Len(STabs(Pos).SCName3) > 0 Then
                            DChkCmd.Parameters.RemoveAt(ParamID & Col3CName)
                            Col1UpdSQL = removeIdCol(Col1UpdSQL, Col3CName)
                        End If
                        If Len(STabs(Pos).SCName4) > 0 Then
                            DChkCmd.Parameters.RemoveAt(ParamID & Col4CName)
                            Col1UpdSQL = removeIdCol(Col1UpdSQL, Col4CName)
                        End If
                        DChkCmd.CommandText = Col1UpdSQL
                        ' If removing the key columns left no parameters, there is nothing to set.
                        ' The message is logged and the whole row loop ends, so the remaining rows
                        ' of this table are not processed either.
                        If DChkCmd.Parameters.Count = 0 Then
                            SetLogTxt("T", vbCrLf & "No Non-Primary Columns are there to Update. Skipping table")
                            Exit While
                        End If
                    End If
                    ' Binds the row's text key values after the column parameters and runs the
                    ' UPDATE on SrcTabDC.
                    KeyCmd(DChkCmd, KeyVals).ExecuteNonQuery()
                    ' KeyCmd appended one parameter per text key. Removing that many from the end
                    ' returns DChkCmd to just its column parameters, so the next row's ordinal
                    ' assignment and KeyCmd call start from the same layout. For example, 5 column
                    ' parameters plus 2 keys make 7, which are trimmed back to 5.
                    For FldName = 1 To KeyVals.Count
                        DChkCmd.Parameters.RemoveAt(DChkCmd.Parameters.Count - 1)
                    Next
                    ' The identity path removed key parameters by name, so the full list is
                    ' rebuilt from PMVal in its original order. This restores the
                    ' one-parameter-per-source-field layout that the next row's ordinal copy
                    ' needs. Only the Boolean DbType is applied during the rebuild.
                    If DDB_Renamed = "MSSQL" And EnableMSSQLIdIns = "Y" Then  ' all params removed
                        DChkCmd.Parameters.Clear()
                        For FldName = 0 To UBound(PMVal)
                            pX1 = DChkCmd.CreateParameter()
                            pX1.ParameterName = PMVal(FldName)
                            If UCase(PMType(FldName)) = "BIT" Or UCase(PMType(FldName)) = "BOOLEAN" Then
                                pX1.DbType = DbType.Boolean
                            End If

                            DChkCmd.Parameters.Add(pX1)
                        Next
                    End If
                End If
                RowOpStatus = "U"
            End If
            ' Closes the existence reader before the next row opens another one on DBCnt.
            RecExists.Close()
            ' Progress runs one ahead of RowNo and is applied only while within Maximum. With 100
            ' rows, row 99 sets Value to 100 and row 100 leaves it there.
            If RowNo + 1 <= Frm14.RowPro.Maximum Then
                Frm14.RowPro.Value = RowNo + 1
            End If


            ' RowInserted is set at the start of each row and cleared by the error handler, so a
            ' row that failed earlier in its steps is not counted. Status "U" (the row existed)
            ' goes to UpdateCount and anything else to SkipCount. For UPSERT the label calls these
            ' updated and inserted, or updated and not found when JustUpdate is "Y"; otherwise
            ' they are skipped and inserted. For example, an INSERT load with 3 existing and 7 new
            ' rows shows 3 skipped and 7 inserted.
            If RowInserted Then
                RowCount = RowCount + 1
                If RowOpStatus = "U" Then UpdateCount += 1 Else SkipCount += 1
                Frm14.Label2.Text = RowCount & " of " & SrcRecRows & " Rows Processed. " & UpdateCount & IIf(UCase(STabs(Pos).LoadOpt) = "UPSERT", " Rows Updated. ", " Rows Skipped. ") & SkipCount & IIf(UCase(STabs(Pos).LoadOpt) = "UPSERT" And UCase(STabs(Pos).JustUpdate) = "Y", " Rows Not Found.", " Rows Inserted.")
                Frm14.Label2.Refresh()
            End If

            ' Every tenth counted row lets pending Windows Forms messages run, so the label and
            ' progress bar repaint and the form stays responsive during long loads.
            If (RowCount Mod 10) = 0 Then
                System.Windows.Forms.Application.DoEvents()
            End If

            ' Cancellation is checked after each row. Leaving the loop here still runs the
            ' identity reset, cleanup, summary and optional delete pass.
            If CancelTable Or CancelSession Then Exit While
            ' Editions other than "E" stop after MaxRowsLimit counted rows, log LimitMsg and show
            ' UpgButton; the code after the loop still runs.
            If DLEdition <> "E" Then
                If RowCount >= MaxRowsLimit Then
                    SetLogTxt("T", vbCrLf & LimitMsg)
                    Frm14.UpgButton.Visible = True
                    Exit While
                End If
            End If
        End While
        ' Turns IDENTITY_INSERT off through Icmd on the same session. The condition repeats the
        ' one that turned it on before the loop, so the two are paired.
        If UCase(DDB_Renamed) = "MSSQL" And EnableMSSQLIdIns = "Y" And MSSQLTableHasIdentityCol Then
            If Not Len(DTabs(Pos).OwnName) > 0 Then
                Icmd.CommandText = "SET IDENTITY_INSERT [" & DTabs(Pos).TableName & "] OFF"
            Else
                Icmd.CommandText = "SET IDENTITY_INSERT [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] OFF"
            End If
            Icmd.ExecuteNonQuery()

        End If

        ' The source reader is closed before the SrcCnRs connection it belongs to, and then both
        ' destination connections are closed.
        If Not SrcCnt Is Nothing AndAlso Not SrcCnt.IsClosed Then SrcCnt.Close()
        If Not SrcTabDC Is Nothing Then SrcTabDC.CloseConnection()
        If Not DBCnt Is Nothing Then DBCnt.CloseConnection()
        If Not SrcCnRs Is Nothing Then SrcCnRs.CloseConnection()
        SetLogTxt("T", vbCrLf & Str(RowCount) & " Rows Processed. " & UpdateCount & IIf(UCase(STabs(Pos).LoadOpt) = "UPSERT", " Rows Updated. ", " Rows Skipped. ") & SkipCount & IIf(UCase(STabs(Pos).LoadOpt) = "UPSERT" And UCase(STabs(Pos).JustUpdate) = "Y", " Rows Not Found.", " Rows Inserted."))
        SetLogTxt("L", "")
        ' The delete pass runs only for UPSERT or INSERT loads, compared case-insensitively, with
        ' DelRows = "Y". It opens its own connections after this method has closed its own. It
        ' also runs after a cancel, and checks the cancel flags itself after its first row.
        If (UCase(STabs(Pos).LoadOpt) = "UPSERT" Or UCase(STabs(Pos).LoadOpt) = "INSERT") And UCase(STabs(Pos).DelRows) = "Y" Then
            DeleteNonExistingRows(Pos, _Frm14)
        End If
        If CancelTable Or CancelSession Then SetLogTxt("T", vbCrLf & "User Requested to cancel loading")
        UpSertRows = True
        Exit Function

' Error handler shared by every step of the method. It logs the error with RowCount, the number of
' rows counted as done so far. It adds the hint when the message matches that exact text in lower
' case, then counts the error.
L40:
        RowInserted = False
        SetLogTxt("E", vbCrLf & "Error Loading Row:" & RowCount & vbCrLf & Err.Description)
        If LCase(Err.Description) = "key column information is insufficient or incorrect. too many rows were affected by update." Then
            SetLogTxt("E", vbCrLf & "Please create a Primary key on the matching column in target table")
        End If
        ErrCount = ErrCount + 1
        ' Once ErrCount reaches ErrAllowed the table is abandoned. With ErrAllowed 3 the third
        ' error aborts, and a value of 0 or less aborts on the first. ErrCount is local, so each
        ' call starts from zero.
        If ErrCount >= STabs(Pos).ErrAllowed Then
            SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
            ' Turns the pending ON statement into its OFF form, e.g. "SET IDENTITY_INSERT [t] ON"
            ' becomes "SET IDENTITY_INSERT [t] OFF". CloseQuietly then executes it on SrcTabDC
            ' before that connection closes.
            If Not Icmd Is Nothing Then Icmd.CommandText = Replace(Icmd.CommandText, "] ON", "] OFF")
            ' Each reader is closed before its connection. Errors during this cleanup are
            ' swallowed, so every resource still gets its attempt.
            CloseQuietly(RecExists, DBCnt)
            CloseQuietly(SrcCnt, SrcCnRs)
            CloseQuietly(Nothing, SrcTabDC, Icmd)
        Else
            ' Below the limit, execution resumes after the failing statement. For a failed insert
            ' or update this goes on through the rest of that row and then to the next source row.
            Resume Next
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Deletion pass for the table at Pos. It reads the key columns of every destination row and
    ''' counts source rows with the same key values, deleting the destination row when that count is
    ''' 0. It shares the module's form field, the key rendering rules and the KeyParam/KeyCmd
    ''' binding with UpSertRows. It also follows the same error policy: a local ErrCount, Resume
    ''' Next below ErrAllowed, and abandoning the table at the limit.
    ''' </summary>
    Private Sub DeleteNonExistingRows(Pos As Int32, ByRef _Frm14 As DL45.Form14)
        Dim Col1Val As String
        Dim Col1UpdVal As String
        Dim Col2Type As String
        Dim Col3Type As String
        Dim Col4Type As String
        Dim Col2Val As String
        Dim Col3Val As String
        Dim Col4Val As String
        Dim Col1UpdSQL As String
        Dim CountSQL As String
        Dim Col1CName As String
        Dim Col2CName As String
        Dim Col3CName As String
        Dim Col4CName As String
        Dim SrcCnRs As DLClass
        Dim SrcTabDC As DLClass
        Dim DeleteCount As Long
        Dim RowsProcessed As Long
        Dim DBCnt As DLClass
        Dim DRowCmd As DbCommand
        Dim RecExists As DbDataReader
        Dim WasInserted, SkipOnDate, KeepNoDate As Boolean
        Dim SrcSQL As String
        Dim CountValSQL As String
        Dim RecordsFound As Long

        On Error GoTo L40
        Dim ErrCount As Integer = 0
        Dim FldNum As Integer

        Frm14 = _Frm14
        Col1Val = ""
        Col2Val = ""
        Col3Val = ""
        Col4Val = ""


        Col1CName = ""
        Col2CName = ""
        Col3CName = ""
        Col4CName = ""
        Col1CName = STabs(Pos).SCName1
        If Len(STabs(Pos).SCName2) > 0 Then
            Col2CName = STabs(Pos).SCName2
        End If
        If Len(STabs(Pos).SCName3) > 0 Then
            Col3CName = STabs(Pos).SCName3
        End If
        If Len(STabs(Pos).SCName4) > 0 Then
            Col4CName = STabs(Pos).SCName4
        End If
        SetLogTxt("T", "Now Deleting rows from target table:" & DTabs(Pos).TableName & " which are not existing in Source Table:" & STabs(Pos).TableName)
        CountValSQL = "SELECT COUNT(*) "
        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                CountValSQL = CountValSQL & " FROM " & STabs(Pos).TableName
            Else
                CountValSQL = CountValSQL & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        Else
            If SDB = "MySQL" Then
                CountValSQL = CountValSQL & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
            Else
                If SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
                    CountValSQL = CountValSQL & " FROM " & DQ & SrcDBFPath & STabs(Pos).TableName & DQ & " "
                Else
                    If SDB = "MSSQL" Then
                        If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                            CountValSQL = CountValSQL & " FROM [" & STabs(Pos).TableName & "]"
                        Else
                            CountValSQL = CountValSQL & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                        End If
                    Else
                        If SDB = "ODBC" Then
                            CountValSQL = CountValSQL & " FROM " & STabs(Pos).TableName
                        Else
                            CountValSQL = CountValSQL & " FROM [" & STabs(Pos).TableName & "]"
                        End If
                    End If
                End If
            End If
        End If

        ' Three connections are used. SrcCnRs is on the source, for the per-row counts. SrcTabDC
        ' is on the destination and holds the key reader open for the whole loop. DBCnt is a
        ' second destination connection for the deletes, so they never run on the connection whose
        ' reader is open.
        SrcCnRs = New DLClass
        SrcCnRs.OpenConnection(SConn, SConnType, SDB)
        SrcTabDC = New DLClass
        DBCnt = New DLClass
        SrcTabDC.OpenConnection(DConn, DConnType, DDB_Renamed)
        DBCnt.OpenConnection(DConn, DConnType, DDB_Renamed)

        DeleteCount = 0
        RecordsFound = 0
        RowsProcessed = 0
        ' SrcList selects the set destination key columns DCName1 to DCName4, quoted for the
        ' target kind, from the destination table. CountSrcSQL counts the same table for the
        ' progress bar.
        Dim SrcList As String = "SELECT "
        Dim CountSrcSQL As String = ""

        If DDB_Renamed = "ORACLE" Then
            SrcList = SrcList & STabs(Pos).DCName1 & ","
        Else
            If DDB_Renamed = "FOXPRO" Then   ' Crashes if the fox table if mistakenly added to PK combo
                SrcList = SrcList & STabs(Pos).DCName1 & ","
            Else
                If DDB_Renamed = "MySQL" Then   ' Crashes if the fox table if mistakenly added to PK combo
                    SrcList = SrcList & "`" & STabs(Pos).DCName1 & "`,"
                Else
                    If DDB_Renamed = "MSSQL" Then
                        SrcList = SrcList & "[" & STabs(Pos).DCName1 & "],"
                    Else
                        SrcList = SrcList & "[" & STabs(Pos).DCName1 & "],"
                    End If
                End If
            End If
        End If
        If Len(STabs(Pos).DCName2) > 0 Then
            If DDB_Renamed = "ORACLE" Then
                SrcList = SrcList & STabs(Pos).DCName2 & ","
            Else
                If DDB_Renamed = "FOXPRO" Then   ' Crashes if the fox table if mistakenly added to PK combo
                    SrcList = SrcList & STabs(Pos).DCName2 & ","
                Else
                    If DDB_Renamed = "MySQL" Then   ' Crashes if the fox table if mistakenly added to PK combo
                        SrcList = SrcList & "`" & STabs(Pos).DCName2 & "`,"
                    Else
                        If DDB_Renamed = "MSSQL" Then
                            SrcList = SrcList & "[" & STabs(Pos).DCName2 & "],"
                        Else
                            SrcList = SrcList & "[" & STabs(Pos).DCName2 & "],"
                        End If
                    End If
                End If
            End If
        End If
        If Len(STabs(Pos).DCName3) > 0 Then
            If DDB_Renamed = "ORACLE" Then
                SrcList = SrcList & STabs(Pos).DCName3 & ","
            Else
                If DDB_Renamed = "FOXPRO" Then   ' Crashes if the fox table if mistakenly added to PK combo
                    SrcList = SrcList & STabs(Pos).DCName3 & ","
                Else
                    If DDB_Renamed = "MySQL" Then   ' Crashes if the fox table if mistakenly added to PK combo
                        SrcList = SrcList & "`" & STabs(Pos).DCName3 & "`,"
                    Else
                        If DDB_Renamed = "MSSQL" Then
                            SrcList = SrcList & "[" & STabs(Pos).DCName3 & "],"
                        Else
                            SrcList = SrcList & "[" & STabs(Pos).DCName3 & "],"
                        End If
                    End If
                End If
            End If
        End If
        If Len(STabs(Pos).DCName4) > 0 Then
            If DDB_Renamed = "ORACLE" Then
                SrcList = SrcList & STabs(Pos).DCName4 & ","
            Else
                If DDB_Renamed = "FOXPRO" Then   ' Crashes if the fox table if mistakenly added to PK combo
                    SrcList = SrcList & STabs(Pos).DCName4 & ","
                Else
                    If DDB_Renamed = "MySQL" Then   ' Crashes if the fox table if mistakenly added to PK combo
                        SrcList = SrcList & "`" & STabs(Pos).DCName4 & "`,"
                    Else
                        If DDB_Renamed = "MSSQL" Then
                            SrcList = SrcList & "[" & STabs(Pos).DCName4 & "],"
                        Else
                            SrcList = SrcList & "[" & STabs(Pos).DCName4 & "],"
                        End If
                    End If
                End If
            End If
        End If
        ' Removes the trailing comma after the last key column before FROM is added. The FROM part
        ' follows the same table naming rules as the INSERT in UpSertRows.
        SrcList = Left(SrcList, Len(SrcList) - 1)
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            If InStr(DTabs(Pos).TableName, " ") Then
                CountSrcSQL = "select count(*) from [" & DBFPath & DTabs(Pos).TableName & ".dbf] "
                SrcList = SrcList & " FROM [" & DBFPath & DTabs(Pos).TableName & ".dbf] "
            Else
                CountSrcSQL = "select count(*) from " & DBFPath & DTabs(Pos).TableName & ".dbf "
                SrcList = SrcList & " FROM " & DBFPath & DTabs(Pos).TableName & ".dbf "
            End If
        Else
            If DDB_Renamed = "ORACLE" Then
                CountSrcSQL = "select count(*) from " & ToOracle(DTabs(Pos).TableName)
                SrcList = SrcList & " FROM " & ToOracle(DTabs(Pos).TableName)
            Else
                If DDB_Renamed = "MySQL" Then
                    CountSrcSQL = "select count(*) from `" & DTabs(Pos).TableName & "` "
                    SrcList = SrcList & " FROM `" & DTabs(Pos).TableName & "` "
                Else
                    If DDB_Renamed = "MSSQL" Then
                        If Not Len(DTabs(Pos).OwnName) > 0 Then
                            CountSrcSQL = "select count(*) from [" & DTabs(Pos).TableName & "] "
                            SrcList = SrcList & " FROM [" & DTabs(Pos).TableName & "] "
                        Else
                            CountSrcSQL = "select count(*) FROM [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] "
                            SrcList = SrcList & " FROM [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] "
                        End If
                    Else
                        CountSrcSQL = "select count(*) FROM [" & DTabs(Pos).TableName & "] "
                        SrcList = SrcList & " FROM [" & DTabs(Pos).TableName & "] "
                    End If
                End If
            End If
        End If

        Dim DBCount As DbDataReader
        ' Counts destination rows for the progress maximum, with the same rule as UpSertRows:
        ' Maximum is set only for two or more rows. This count reader is closed before the key
        ' reader opens on the same connection.
        DBCount = SrcTabDC.GetReader(CountSrcSQL)
        DBCount.Read()
        RecordsFound = DBCount(0)
        Frm14.RowPro.Minimum = 1
        If RecordsFound > 1 Then
            Frm14.RowPro.Maximum = RecordsFound
        End If
        DBCount.Close()
        DBCount = SrcTabDC.GetReader(SrcList)
        ' One iteration per destination row. Key values are rendered with the same per-type rules
        ' as in UpSertRows, but read from the destination key columns. Text and byte-array keys
        ' again become "?" markers recorded in KeyVals, and the date syntax is chosen by
        ' DDB_Renamed.
        While DBCount.Read
            Col1Val = ""
            Col2Val = ""
            Col3Val = ""
            Col4Val = ""
            Dim KeyVals As New List(Of String)
            Select Case DBCount.GetFieldType(DBCount.GetOrdinal(STabs(Pos).DCName1)).FullName
                Case "System.Char[]", "System.String"
                    If Not IsDBNull(DBCount.Item(STabs(Pos).DCName1)) Then
                        Col1Val = KeyParam(KeyVals, DBCount.Item(STabs(Pos).DCName1))
                    Else
                        Col1Val = "''"
                    End If
                Case "System.Byte[]"
                    Col1Val = System.Text.Encoding.ASCII.GetString(DBCount.Item(STabs(Pos).DCName1))
                    Col1Val = KeyParam(KeyVals, Col1Val)
                Case "System.DateTime", "System.Date", "System.TimeStamp"
                    If DDB_Renamed = "ACCESS" Then
                        Col1Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName1)), "NULL", "#" & Format(DBCount.Item(STabs(Pos).DCName1), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                    Else
                        If DDB_Renamed = "FOXPRO" Then
                            Col1Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName1)), "NULL", "(" & Format(DBCount.Item(STabs(Pos).DCName1), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                        ElseIf DDB_Renamed = "ORACLE" Then
                            Col1Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName1)), "NULL", "To_Date('" & Format(DBCount.Item(STabs(Pos).DCName1), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                        Else
                            Col1Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName1)), "NULL", "'" & Format(DBCount.Item(STabs(Pos).DCName1), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                        End If
                    End If
                Case Else
                    Col1Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName1)), "NULL", DBCount.Item(STabs(Pos).DCName1))    ' else it will be string
            End Select
            If Len(STabs(Pos).DCName2) > 0 Then
                Select Case DBCount.GetFieldType(DBCount.GetOrdinal(STabs(Pos).DCName2)).FullName
                    Case "System.Char[]", "System.String"
                        If Not IsDBNull(DBCount.Item(STabs(Pos).DCName2)) Then
                            Col2Val = KeyParam(KeyVals, DBCount.Item(STabs(Pos).DCName2))
                        Else
                            Col2Val = "''"
                        End If
                    Case "System.Byte[]"
                        Col2Val = System.Text.Encoding.ASCII.GetString(DBCount.Item(STabs(Pos).DCName2))
                        Col2Val = KeyParam(KeyVals, Col2Val)
                    Case "System.DateTime", "System.Date", "System.TimeStamp", "System.Time"
                        If DDB_Renamed = "ACCESS" Then
                            Col2Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName2)), "NULL", "#" & Format(DBCount.Item(STabs(Pos).DCName2), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                        Else
                            If DDB_Renamed = "FOXPRO" Then
                                Col2Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName2)), "NULL", "(" & Format(DBCount.Item(STabs(Pos).DCName2), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                            ElseIf DDB_Renamed = "ORACLE" Then
                                Col2Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName2)), "NULL", "To_Date('" & Format(DBCount.Item(STabs(Pos).DCName2), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                            Else
                                Col2Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName2)), "NULL", "'" & Format(DBCount.Item(STabs(Pos).DCName2), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                            End If
                        End If
                    Case Else
                        Col2Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName2)), "NULL", DBCount.Item(STabs(Pos).DCName2))    ' else it will be string
                End Select
            End If
            If Len(STabs(Pos).DCName3) > 0 Then
                Select Case DBCount.GetFieldType(DBCount.GetOrdinal(STabs(Pos).DCName3)).FullName
                    Case "System.Char[]", "System.String"
                        If Not IsDBNull(DBCount.Item(STabs(Pos).DCName3)) Then
                            Col3Val = KeyParam(KeyVals, DBCount.Item(STabs(Pos).DCName3))
                        Else
                            Col3Val = "''"
                        End If
                    Case "System.Byte[]"
                        Col3Val = System.Text.Encoding.ASCII.GetString(DBCount.Item(STabs(Pos).DCName3))
                        Col3Val = KeyParam(KeyVals, Col3Val)
                    Case "System.DateTime", "System.Date", "System.TimeStamp", "System.Time"
                        If DDB_Renamed = "ACCESS" Then
                            Col3Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName3)), "NULL", "#" & Format(DBCount.Item(STabs(Pos).DCName3), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                        Else
                            If DDB_Renamed = "FOXPRO" Then
                                Col3Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName3)), "NULL", "(" & Format(DBCount.Item(STabs(Pos).DCName3), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                            ElseIf DDB_Renamed = "ORACLE" Then
                                Col3Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName3)), "NULL", "To_Date('" & Format(DBCount.Item(STabs(Pos).DCName3), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                            Else
                                Col3Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName3)), "NULL", "'" & Format(DBCount.Item(STabs(Pos).DCName3), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                            End If
                        End If
                    Case Else
                        Col3Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName3)), "NULL", DBCount.Item(STabs(Pos).DCName3))    ' else it will be string
                End Select
            End If
            If Len(STabs(Pos).DCName4) > 0 Then
                Select Case DBCount.GetFieldType(DBCount.GetOrdinal(STabs(Pos).DCName4)).FullName
                    Case "System.Char[]", "System.String"
                        If Not IsDBNull(DBCount.Item(STabs(Pos).DCName4)) Then
                            Col4Val = KeyParam(KeyVals, DBCount.Item(STabs(Pos).DCName4))
                        Else
                            Col4Val = "''"
                        End If
                    Case "System.Byte[]"
                        Col4Val = System.Text.Encoding.ASCII.GetString(DBCount.Item(STabs(Pos).DCName4))
                        Col4Val = KeyParam(KeyVals, Col4Val)
                    Case "System.DateTime", "System.Date", "System.TimeStamp", "System.Time"
                        If DDB_Renamed = "ACCESS" Then
                            Col4Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName4)), "NULL", "#" & Format(DBCount.Item(STabs(Pos).DCName4), "yyyy-MM-dd HH:mm:ss") & "#")    ' else it will be string
                        Else
                            If DDB_Renamed = "FOXPRO" Then
                                Col4Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName4)), "NULL", "(" & Format(DBCount.Item(STabs(Pos).DCName4), "yyyy-MM-dd HH:mm:ss") & ")")    ' else it will be string
                            ElseIf DDB_Renamed = "ORACLE" Then
                                Col4Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName4)), "NULL", "To_Date('" & Format(DBCount.Item(STabs(Pos).DCName4), "yyyy-MM-dd HH:mm:ss") & "','yyyy-mm-dd HH24:mi:ss')")    ' else it will be string
                            Else
                                Col4Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName4)), "NULL", "'" & Format(DBCount.Item(STabs(Pos).DCName4), "yyyy-MM-dd HH:mm:ss") & "'")    ' else it will be string
                            End If
                        End If
                    Case Else
                        Col4Val = IIf(IsDBNull(DBCount.Item(STabs(Pos).DCName4)), "NULL", DBCount.Item(STabs(Pos).DCName4))    ' else it will be string
                End Select
            End If
            ' The source count query matches the same key values against the source key names
            ' SCName1..4. Its form depends on the highest source key name set, and the table is
            ' quoted per source kind SDB. Here the Col*CName variables hold source names; they are
            ' switched to destination names after the count.
            CountSQL = ""
            Col1CName = STabs(Pos).SCName1
            Col2CName = STabs(Pos).SCName2
            Col3CName = STabs(Pos).SCName3
            Col4CName = STabs(Pos).SCName4
            If Len(STabs(Pos).SCName4) > 0 Then
                If SDB = "ACCESS" Then
                    CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                Else
                    If SDB = "MSSQL" Then
                        If Not Len(STabs(Pos).OwnName) > 0 Then
                            CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                        Else
                            CountSQL = "select count(*) from [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                        End If
                    Else
                        If SDB = "MySQL" Then
                            CountSQL = "select count(*) from `" & STabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val & " AND `" & Col3CName & "`=" & Col3Val & " AND `" & Col4CName & "`=" & Col4Val
                        Else
                            If SDB = "ORACLE" Then
                                CountSQL = "select count(*) from " & ToOracle(STabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
                            Else
                                CountSQL = "select count(*) from " & STabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
                            End If
                        End If
                    End If
                End If
            Else
                If Len(STabs(Pos).SCName3) > 0 Then

                    If SDB = "ACCESS" Then
                        CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                    Else
                        If SDB = "MSSQL" Then
                            If Not Len(STabs(Pos).OwnName) > 0 Then
                                CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                            Else
                                CountSQL = "select count(*) from [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                            End If
                        Else
                            If SDB = "MySQL" Then
                                CountSQL = "select count(*) from `" & STabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val & " AND `" & Col3CName & "`=" & Col3Val
                            Else
                                If SDB = "ORACLE" Then
                                    CountSQL = "select count(*) from " & ToOracle(STabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
                                Else
                                    CountSQL = "select count(*) from " & STabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
                                End If
                            End If
                        End If
                    End If
                Else
                    If Len(STabs(Pos).SCName2) > 0 Then
                        If SDB = "ACCESS" Then
                            CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                        Else
                            If SDB = "MSSQL" Then
                                If Not Len(STabs(Pos).OwnName) > 0 Then
                                    CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                                Else
                                    CountSQL = "select count(*) from [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                                End If
                            Else
                                If SDB = "MySQL" Then
                                    CountSQL = "select count(*) from `" & STabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val
                                Else
                                    If SDB = "ORACLE" Then
                                        CountSQL = "select count(*) from " & ToOracle(STabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val
                                    Else
                                        CountSQL = "select count(*) from " & STabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val
                                    End If
                                End If
                            End If
                        End If
                    Else
                        If SDB = "ACCESS" Then
                            CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                        Else
                            If SDB = "MSSQL" Then
                                If Not Len(STabs(Pos).OwnName) > 0 Then
                                    CountSQL = "select count(*) from [" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                                Else
                                    CountSQL = "select count(*) from [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                                End If
                            Else
                                If SDB = "MySQL" Then
                                    CountSQL = "select count(*) from `" & STabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val
                                Else
                                    If SDB = "ORACLE" Then
                                        CountSQL = "select count(*) from " & STabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val
                                    Else
                                        CountSQL = "select count(*) from " & STabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Dim DeleteSQL As String = ""  ' this will have all conditions
            ' Binds the row's text keys to the source count and runs it on SrcCnRs. KeyVals is not
            ' consumed, so the same list also binds the delete below, whose WHERE has the key
            ' markers in the same order.
            RecExists = KeyCmd(SrcCnRs.GetCommand(CountSQL), KeyVals).ExecuteReader()
            RecExists.Read()
            RowsProcessed = RowsProcessed + 1
            Col1CName = STabs(Pos).DCName1
            Col2CName = STabs(Pos).DCName2
            Col3CName = STabs(Pos).DCName3
            Col4CName = STabs(Pos).DCName4
            ' A count of 0 means no source row carries these keys, so the destination row is
            ' deleted. The delete's WHERE uses the destination key names, chosen by the highest
            ' DCName set and quoted per target kind.
            If (RecExists.Item(0) = 0) Then  ' Means the Row Not Exists in source table ( but there in dest table) so delete 
                If Len(STabs(Pos).DCName4) > 0 Then
                    If DDB_Renamed = "ACCESS" Then
                        DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                    Else
                        If DDB_Renamed = "MSSQL" Then
                            If Not Len(DTabs(Pos).OwnName) > 0 Then
                                DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                            Else
                                DeleteSQL = "delete from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val & " AND [" & Col4CName & "]=" & Col4Val
                            End If
                        Else
                            If DDB_Renamed = "MySQL" Then
                                DeleteSQL = "delete from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val & " AND `" & Col3CName & "`=" & Col3Val & " AND `" & Col4CName & "`=" & Col4Val
                            Else
                                If DDB_Renamed = "ORACLE" Then
                                    DeleteSQL = "delete from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
                                Else
                                    DeleteSQL = "delete from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val & " AND " & Col4CName & "=" & Col4Val
                                End If
                            End If
                        End If
                    End If
                Else
                    If Len(STabs(Pos).DCName3) > 0 Then
                        If DDB_Renamed = "ACCESS" Then
                            DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                        Else
                            If DDB_Renamed = "MSSQL" Then
                                If Not Len(DTabs(Pos).OwnName) > 0 Then
                                    DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                                Else
                                    DeleteSQL = "delete from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val & " AND [" & Col3CName & "]=" & Col3Val
                                End If
                            Else
                                If DDB_Renamed = "MySQL" Then
                                    DeleteSQL = "delete from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val & " AND `" & Col3CName & "`=" & Col3Val
                                Else
                                    If DDB_Renamed = "ORACLE" Then
                                        DeleteSQL = "delete from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
                                    Else
                                        DeleteSQL = "delete from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val & " AND " & Col3CName & "=" & Col3Val
                                    End If
                                End If
                            End If
                        End If
                    Else
                        If Len(STabs(Pos).DCName2) > 0 Then
                            If DDB_Renamed = "ACCESS" Then
                                DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                            Else
                                If DDB_Renamed = "MSSQL" Then
                                    If Not Len(DTabs(Pos).OwnName) > 0 Then
                                        DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                                    Else
                                        DeleteSQL = "delete from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val & " AND [" & Col2CName & "]=" & Col2Val
                                    End If
                                Else
                                    If DDB_Renamed = "MySQL" Then
                                        DeleteSQL = "delete from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val & " AND `" & Col2CName & "`=" & Col2Val
                                    Else
                                        If DDB_Renamed = "ORACLE" Then
                                            DeleteSQL = "delete from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val
                                        Else
                                            DeleteSQL = "delete from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val & " AND " & Col2CName & "=" & Col2Val
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            If DDB_Renamed = "ACCESS" Then
                                DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                            Else
                                If DDB_Renamed = "MSSQL" Then
                                    If Not Len(DTabs(Pos).OwnName) > 0 Then
                                        DeleteSQL = "delete from [" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                                    Else
                                        DeleteSQL = "delete from [" & DTabs(Pos).OwnName & "].[" & DTabs(Pos).TableName & "] WHERE [" & Col1CName & "]=" & Col1Val
                                    End If
                                Else
                                    If DDB_Renamed = "MySQL" Then
                                        DeleteSQL = "delete from `" & DTabs(Pos).TableName & "` WHERE `" & Col1CName & "`=" & Col1Val
                                    Else
                                        If DDB_Renamed = "ORACLE" Then
                                            DeleteSQL = "delete from " & ToOracle(DTabs(Pos).TableName) & " WHERE " & Col1CName & "=" & Col1Val
                                        Else
                                            DeleteSQL = "delete from " & DTabs(Pos).TableName & " WHERE " & Col1CName & "=" & Col1Val
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Now run delete sql on Dest Table
                Dim DeleteCmd As DbCommand = KeyCmd(DBCnt.GetCommand(DeleteSQL), KeyVals)
                ' Runs on DBCnt, the destination connection that has no open reader. DeleteCount
                ' counts delete statements run, one per missing key, whatever number of rows each
                ' statement removes.
                DeleteCmd.ExecuteNonQuery()
                DeleteCount = DeleteCount + 1
            End If
            Frm14.Label2.Text = RowsProcessed & " Rows Processed, " & DeleteCount & " Rows Deleted"
            Frm14.Label2.Refresh()
            ' The count reader is closed on every row, so the next row can open a new one on
            ' SrcCnRs.
            If Not RecExists Is Nothing Then
                If Not RecExists.IsClosed Then
                    RecExists.Close()
                End If
            End If

            ' Cancellation ends the loop after the current row; the summary and connection closing
            ' after the loop still run.
            If CancelTable Or CancelSession Then Exit While
            If RowsProcessed <= Frm14.RowPro.Maximum Then
                Frm14.RowPro.Value = RowsProcessed
            End If

            ' Pending UI messages run every hundred rows here, against every ten in UpSertRows.
            If (RowsProcessed Mod 100) = 0 Then
                System.Windows.Forms.Application.DoEvents()
            End If
            ' The edition row limit counts destination rows examined, not rows deleted.
            If DLEdition <> "E" Then
                If RowsProcessed >= MaxRowsLimit Then
                    SetLogTxt("T", vbCrLf & LimitMsg)
                    Frm14.UpgButton.Visible = True
                    Exit While
                End If
            End If
        End While
        ' Reports the deletions against the destination row count taken before the loop.
        SetLogTxt("T", vbCrLf & DeleteCount & " of " & RecordsFound & " deleted because they were not existing in source table. ")
        If CancelTable Or CancelSession Then SetLogTxt("T", vbCrLf & "User Requested to cancel processing")
        If Not DBCount Is Nothing Then
            If Not DBCount.IsClosed Then
                DBCount.Close()
            End If
        End If
        SrcTabDC.CloseConnection()
        DBCnt.CloseConnection()
        SrcCnRs.CloseConnection()
        Exit Sub
' Same error policy as UpSertRows. It logs the number of destination rows examined so far and
' counts the error. Below ErrAllowed it resumes after the failing statement; otherwise it closes
' readers and connections quietly and returns.
L40:
        SetLogTxt("E", vbCrLf & "Error in processing Row:" & RowsProcessed & vbCrLf & Err.Description)
        If LCase(Err.Description) = "key column information is insufficient or incorrect. too many rows were affected by update." Then
            SetLogTxt("E", vbCrLf & "Please create a Primary Key on the matching column in source table")
        End If
        ErrCount = ErrCount + 1
        If ErrCount >= STabs(Pos).ErrAllowed Then
            SetLogTxt("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded " & STabs(Pos).ErrAllowed & " Allowed")
            CloseQuietly(RecExists, SrcCnRs)
            CloseQuietly(DBCount, SrcTabDC)
            CloseQuietly(Nothing, DBCnt)
        Else
            Resume Next
        End If
    End Sub
    ''' <summary>
    ''' A row's text key values go as parameters: KeyParam keeps the value and gives its marker, and
    ''' KeyCmd binds the kept values to a command in the markers' order.
    ''' </summary>
    Private Function KeyParam(Vals As List(Of String), Val As String) As String
        ' The value itself does not enter the SQL text. The returned "?" is what the caller
        ' splices into its WHERE clause, and the list position records which marker the value
        ' belongs to.
        Vals.Add(Val)
        Return "?"
    End Function
    ''' <summary>
    ''' Appends one unnamed parameter per kept value, in list order, after any parameters Cmd
    ''' already has, and returns the same command. For ORACLE commands, the first remaining "?" is
    ''' renamed each time to ":k" plus the current parameter count. An UPDATE with 5 column
    ''' parameters and two text keys therefore gets ":k5" and then ":k6". The ORACLE SET list uses
    ''' :name markers, so the only "?" left are key markers.
    ''' </summary>
    Private Function KeyCmd(Cmd As IDbCommand, Vals As List(Of String)) As IDbCommand
        Dim P As IDbDataParameter
        For Each Val As String In Vals
            ' ODP.NET takes :name markers, not ?, and binds them in order
            If TypeOf Cmd Is OracleCommand Then Cmd.CommandText = Replace(Cmd.CommandText, "?", ":k" & Cmd.Parameters.Count, 1, 1)
            P = Cmd.CreateParameter()
            P.Value = Val
            Cmd.Parameters.Add(P)
        Next
        Return Cmd
    End Function
    ''' <summary>
    ''' Removes the first "[col]=..." term from a SET list, matched case-insensitively and only in
    ''' the bracketed form the MSSQL path builds. It then tidies a comma left just before WHERE.
    ''' Because the SET list comes before the WHERE clause, the first match is the SET term, and the
    ''' WHERE condition on the same column is kept.
    ''' </summary>
    Public Function removeIdCol(txt As String, col1 As String) As String
        Dim i1, i2 As Integer
        i1 = InStr(txt.ToUpper, "[" & UCase(col1) & "]=")
        If i1 > 0 Then
            i2 = 0
            ' Scans from the "[" to the first comma or space, which ends the term. In "SET [id]=?,
            ' [name]=? WHERE [id]=?" the comma after the "?" ends it. Cutting through that
            ' character leaves "SET  [name]=? WHERE [id]=?".
            For i = i1 To Len(txt)
                If Mid(txt, i, 1) = "," Then
                    i2 = i
                    Exit For
                ElseIf Mid(txt, i, 1) = " " Then
                    i2 = i
                    Exit For
                End If
            Next
            txt = Mid(txt, 1, i1 - 1) & Mid(txt, i2 + 1, Len(txt))
            ' When the removed term was last in the list, a comma is left before WHERE, found by
            ' walking back over spaces. "SET [name]=?, [id]=? WHERE [id]=?" first loses "[id]=? "
            ' and becomes "SET [name]=?, WHERE [id]=?". This step then turns it into "SET [name]=?
            ' WHERE [id]=?".
            i1 = InStr(txt.ToUpper, "WHERE")
            If i1 > 0 Then
                For i = i1 - 1 To 1 Step -1
                    If Mid(txt, i, 1) = " " Then
                        Continue For
                    ElseIf Mid(txt, i, 1) = "," Then
                        txt = Mid(txt, 1, i - 1) & " " & Mid(txt, i1, Len(txt))
                        Exit For
                    Else
                        Exit For
                    End If
                Next
            End If
        End If
        Return txt
    End Function
    ''' <summary>
    ''' Cleanup for the error paths. It runs Cmd if one is given, then closes the reader, then the
    ''' connection, each in its own Try, so a failure in one step does not stop the next. Running
    ''' the command first matters for the IDENTITY_INSERT OFF statement, which must reach the
    ''' connection before it closes. Errors here are discarded without logging.
    ''' </summary>
    Private Sub CloseQuietly(Rdr As DbDataReader, Cn As DLClass, Optional Cmd As DbCommand = Nothing)
        Try
            If Not Cmd Is Nothing Then Cmd.ExecuteNonQuery()
        Catch
        End Try
        Try
            If Not Rdr Is Nothing AndAlso Not Rdr.IsClosed Then Rdr.Close()
        Catch
        End Try
        Try
            If Not Cn Is Nothing Then Cn.CloseConnection()
        Catch
        End Try
    End Sub
End Module
