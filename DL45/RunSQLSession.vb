' Generates a SQL script that rebuilds the selected source tables in the target dialect named by
' DDB_Renamed, writing optional DROP or DELETE statements, CREATE TABLE statements and INSERT
' statements built from rows read through a DLClass connection. StartLoadingSQL drives the
' session: it sets the file name, line break, comment prefix and terminator, opens the shared
' writer with WriteToSQLFile("DLOPEN"), then loops over STabs and picks the DDL steps from each
' table's LoadOpt before calling a row generator. Every later write goes through the module-level
' SQLFileToWrite, so the open must come first and the close comes only after
' ConstraintsIndexes.ImportConsInd. Progress and messages go to the Form14 held in Frm14 and,
' through SetLogTxtSQL, to an optional log file. CancelSession and CancelTable are polled between
' rows and tables to stop early.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Module RunSQLSession
    ''' <summary>
    ''' Module-level log text. The row generators copy it into a local of the same name, and
    ''' StartLoadingSQL adds a line break after each table when it is not empty.
    ''' </summary>
    Dim LogTxt As String
    ''' <summary>
    ''' SQLFName is the script path chosen at session start and passed to every WriteToSQLFile call.
    ''' LogFname is the log file path, and SetLogTxtSQL writes no file when it is empty.
    ''' </summary>
    Dim SQLFName, LogFname As String
    ''' <summary>
    ''' Set once per session by StartLoadingSQL and Friend, so they are visible outside this module.
    ''' For a DDB_Renamed other than the three handled there, CmntStr and TrmtStr keep whatever
    ''' value they already had.
    ''' </summary>
    Friend LineBreak, CmntStr, TrmtStr As String
    Dim FNum As Short
    ''' <summary>
    ''' Shared script writer. WriteToSQLFile("DLOPEN") opens it, every other WriteToSQLFile call
    ''' writes through it, and StartLoadingSQL closes it at the end of the session.
    ''' </summary>
    Dim SQLFileToWrite As IO.StreamWriter
    ''' <summary>
    ''' Session start and end times, passed to MyTime for the total elapsed time.
    ''' </summary>
    Dim StartTime, EndTime As Date
    ''' <summary>
    ''' Per-table start and end times, used for the elapsed time of each table.
    ''' </summary>
    Dim STime, ETime As Date
    ''' <summary>
    ''' Form that receives all progress and log output. It must be set before the first SetLogTxtSQL
    ''' call, which is why StartLoadingSQL assigns it before anything else.
    ''' </summary>
    Dim Frm14 As Form14

    ''' <summary>
    ''' Runs a whole script session over STabs in array order. Per table, a DDL step has to succeed
    ''' before its rows are generated, and TabCreated records whether that happened.
    ''' </summary>
    Public Sub StartLoadingSQL(ByVal SQLFn As String, ByVal LogFn As String, ByRef _Frm14 As Form14)
        Dim i As Short
        Dim q As String = Chr(34)
        LogFname = LogFn
        Frm14 = _Frm14
        Dim Cancelled As Boolean = False

        ' Clears cancel requests left over from an earlier session so this run does not stop at
        ' once.
        CancelSession = False
        CancelTable = False

        If SQLTgt.SQLFNameOpt = "NEW" Then
            ' With "NEW", a timestamp down to the second is put between the base name and the
            ' extension, so runs at least a second apart write to different files.
            SQLFName = GetFNameWithoutExt(SQLFn) & Now.ToString("_dd_MMM_yyyy_HH_mm_ss") & "." & GetExt(SQLFn)
        Else
            SQLFName = SQLFn
        End If

        StartTime = Now
        SetLogTxtSQL("TB", "Started loading at :" & Now)

        ' LineBreak ends every written line, and separates the columns of a CREATE TABLE and
        ' batched MySQL rows.
        If SQLTgt.LineBreak = "WIN" Then
            LineBreak = vbCrLf
        Else
            LineBreak = vbLf
        End If

        ' Comment prefix and statement terminator per target. MSSQL row inserts get no terminator,
        ' because TrmtStr is empty here.
        If DDB_Renamed = "MySQL" Then
            CmntStr = "#"
            TrmtStr = ";"
        ElseIf DDB_Renamed = "MSSQL" Then
            CmntStr = "--"
            TrmtStr = ""
        ElseIf DDB_Renamed = "ORACLE" Then
            CmntStr = "--"
            TrmtStr = ";"
        End If

        ' Opens the writer and writes the header. This must follow the LineBreak and CmntStr
        ' setup, because the header lines use CmntStr and the writer's NewLine is copied from
        ' LineBreak.
        WriteToSQLFile(SQLFName, "DLOPEN")

        If DDB_Renamed = "MySQL" Then
            ' CREATE DATABASE is always followed by USE, so later statements run in the new
            ' database. Without creation, USE is emitted only for a non-blank name.
            If SQLTgt.CreateDatabase Then
                WriteToSQLFile(SQLFName, "CREATE DATABASE " & SQLTgt.MySQLDBName & ";")
                WriteToSQLFile(SQLFName, "USE " & SQLTgt.MySQLDBName & ";")
            Else
                If Len(Trim(SQLTgt.MySQLDBName)) > 0 Then
                    WriteToSQLFile(SQLFName, "USE " & SQLTgt.MySQLDBName & ";")
                End If
            End If
        ElseIf DDB_Renamed = "ORACLE" Then
            ' In SQL*Plus this stops the script from treating "&" in data as substitution
            ' variables. It is paired with SET SCAN ON after the last table.
            WriteToSQLFile(SQLFName, "SET SCAN OFF")
        End If

        Frm14.TabProgBar.Minimum = 0

        ' An empty STabs has UBound -1, so Maximum is left as it is and the loop below runs zero
        ' times.
        If Not UBound(STabs) < 0 Then Frm14.TabProgBar.Maximum = UBound(STabs) + 1

        For i = 0 To UBound(STabs)
            ' Reset for each table, so cancelling one table skips only the rest of that table.
            CancelTable = False
            STime = Now
            Frm14.Label3.Text = "Loading Table " & (i + 1) & " of " & UBound(STabs) + 1

            Dim Status As Boolean
            Dim CreateTabStatus As Boolean
            Dim InsRowStatus As Boolean = False
            Dim DelRowsStatus As Boolean

            ' CREATEDROP drops the table and creates it again, and the create runs only if the
            ' DROP was written. DELETE keeps the table and clears its rows. CREATE only creates.
            ' Any other LoadOpt writes no DDL and inserts into the existing table.
            If STabs(i).LoadOpt = "CREATEDROP" Then
                DelRowsStatus = DoDropTableSQL(i)
                If DelRowsStatus Then
                    CreateTabStatus = DoCreateTableSQL(i)
                Else
                    CreateTabStatus = False
                End If

            ElseIf STabs(i).LoadOpt = "DELETE" Then
                DelRowsStatus = DoDeleteRowsSQL(i)
                If DelRowsStatus Then
                    CreateTabStatus = True
                Else
                    CreateTabStatus = False
                End If

            ElseIf STabs(i).LoadOpt = "CREATE" Then
                CreateTabStatus = DoCreateTableSQL(i)
            Else
                CreateTabStatus = True
            End If

            ' Rows are generated only after the DDL step succeeded. TabCreated is "Y" once this
            ' branch runs, whatever the row generator returns.
            If CreateTabStatus Then
                ' The MySQL target uses the batching generator, which can put many rows into one
                ' INSERT.
                If DDB_Renamed = "MySQL" Then
                    InsRowStatus = MySQLInsertRowsSQL(i)
                Else
                    InsRowStatus = InsertRowsSQL(i)
                End If

                STabs(i).TabCreated = "Y"
                ETime = Now
                SetLogTxtSQL("T", vbCrLf & "Finished Generating Statements for table " & STabs(i).TableName)
                SetLogTxtSQL("T", vbCrLf & "Time Elapsed :" & MyTime("h", STime, ETime) & " Hrs " & MyTime("n", STime, ETime) & " Min " & MyTime("s", STime, ETime) & " Sec")
                ' Writes a blank line after each table's statements when comments are enabled.
                If SQLTgt.InsertComments Then WriteToSQLFile(SQLFName, " ")
            Else
                STabs(i).TabCreated = "N"
            End If

            ' InsRowStatus is reset to False on every pass through the loop, so a TEXTPOLL source
            ' file is renamed only when its rows were generated in this pass.
            If SDB = "TEXTPOLL" Then
                If InsRowStatus Then DLRenameFile(STabs(i).TableName)
            End If

            If Len(LogTxt) Then LogTxt = LogTxt & vbCrLf
            ' A session cancel takes effect after the current table finishes, and the progress bar
            ' is not advanced for it.
            If CancelSession Then Exit For

            ' Keeps Value within Maximum, since a ProgressBar throws when Value goes past its
            ' range.
            If i + 1 <= Frm14.TabProgBar.Maximum Then
                Frm14.TabProgBar.Value = i + 1
                Frm14.TabProgBar.Refresh()
            End If
        Next i

        ' Timer1 is on only while ImportConsInd runs. That call gets the script path while the
        ' writer is still open and before the closing SET SCAN ON.
        Frm14.Timer1.Enabled = True
        ConstraintsIndexes.ImportConsInd(SQLFName)
        Frm14.Timer1.Enabled = False

        If DDB_Renamed = "ORACLE" Then WriteToSQLFile(SQLFName, "SET SCAN ON;")
        ' Closing flushes the buffered writer; until then the end of the script may not be on
        ' disk.
        SQLFileToWrite.Close()
        SQLFileToWrite.Dispose()
        EndTime = Now
        Frm14.Label2.Text = ""
        SetLogTxtSQL("TB", vbCrLf & "End Time is :" & Now.ToString())
        SetLogTxtSQL("TB", vbCrLf & "Total Time Elapsed for Session:" & MyTime("h", StartTime, EndTime) & " Hrs " & MyTime("n", StartTime, EndTime) & " Min " & MyTime("s", StartTime, EndTime) & " Sec")
        SetLogTxtSQL("TB", vbCrLf & "*******( F.I.N.I.S.H )*********")

    End Sub

    ''' <summary>
    ''' Writes the DROP TABLE for STabs(Pos) using the naming rules of the target. For example, a
    ''' TEXT source file "Order Details.txt" becomes "Order_Details" for Oracle. Returns False after
    ''' logging any error, which makes StartLoadingSQL skip the create step and the rows.
    ''' </summary>
    Public Function DoDropTableSQL(ByVal Pos As Short) As Boolean
        On Error GoTo L0
        Dim Cnt As Int32

        SetLogTxtSQL("T", vbCrLf & "About to generate DROP TABLE statement for Table: " & STabs(Pos).TableName)
        ' FOXPRO in DIR mode names the table by its .dbf file path, in brackets so that spaces in
        ' the path do not matter.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            WriteToSQLFile(SQLFName, "DROP TABLE [" & DBFPath & ChopExt(STabs(Pos).TableName) & ".dbf]")
        ElseIf DDB_Renamed = "ORACLE" Then
            WriteToSQLFile(SQLFName, "DROP TABLE " & Replace(ChopExt(STabs(Pos).TableName), " ", "_") & ";")
        ElseIf DDB_Renamed = "MySQL" Then
            WriteToSQLFile(SQLFName, "DROP TABLE " & QuoteMyIdent(ChopExt(STabs(Pos).TableName)) & ";")
        Else
            ' Targets not matched above get a bracket-quoted name and no terminator.
            WriteToSQLFile(SQLFName, "DROP TABLE " & QuoteMsIdent(ChopExt(STabs(Pos).TableName)))
        End If

        Return True

L0:
        SetLogTxtSQL("E", vbCrLf & "Unable to generate DROP TABLE statement for Table: " & vbCrLf & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Writes a DELETE FROM for STabs(Pos) so the table's rows are cleared but its structure is
    ''' kept. Returns False after logging an error, and StartLoadingSQL then skips the row
    ''' generation.
    ''' </summary>
    Public Function DoDeleteRowsSQL(ByVal Pos As Short) As Boolean
        On Error GoTo L0
        Dim Cnt As Int32
        SetLogTxtSQL("T", vbCrLf & "About to generate delete statement")

        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            WriteToSQLFile(SQLFName, "DELETE FROM [" & DBFPath & ChopExt(STabs(Pos).TableName) & ".dbf]")
        ElseIf DDB_Renamed = "ORACLE" Then
            WriteToSQLFile(SQLFName, "DELETE FROM " & Replace(ChopExt(STabs(Pos).TableName), " ", "_") & ";")
        ElseIf DDB_Renamed = "MySQL" Then
            WriteToSQLFile(SQLFName, "DELETE FROM " & QuoteMyIdent(ChopExt(STabs(Pos).TableName)) & ";")
        Else
            WriteToSQLFile(SQLFName, "DELETE FROM " & QuoteMyIdent(ChopExt(STabs(Pos).TableName)) & ";")
        End If

        SetLogTxtSQL("T", vbCrLf & "Delete statement generated")
        Return True

L0:
        SetLogTxtSQL("E", vbCrLf & "Error in generating delete statement " & vbCrLf & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Builds the whole CREATE TABLE in one string and writes it with a single call, so a failure
    ''' part way through writes nothing for the table. Columns come from SDCols entries with the
    ''' table's TabId and SSelected = 1, in array order, which is the same order the INSERT
    ''' generators use.
    ''' </summary>
    Public Function DoCreateTableSQL(ByVal Pos As Short) As Boolean
        On Error GoTo L0

        Dim i As Short
        Dim StatementT As String
        Dim EngineType As String

        SetLogTxtSQL("T", vbCrLf & "About To Generate CREATE TABLE Statement for Table:" & STabs(Pos).TableName)

        ' Called only when ImpCons is "Y", and before the column loop below reads NullAttr.
        If STabs(Pos).ImpCons = "Y" Then GetColNullAttributes(Pos)

        If SQLTgt.InsertComments Then
            WriteToSQLFile(SQLFName, CmntStr)
            WriteToSQLFile(SQLFName, CmntStr & " Tables Structure for : " & STabs(Pos).TableName)
            WriteToSQLFile(SQLFName, CmntStr)
            WriteToSQLFile(SQLFName, " ")
        End If

        ' In DIR mode FOXPRO uses the .dbf path and adds brackets only when the name has a space.
        ' In DBC mode it brackets only names with spaces; other DBC names fall through to the
        ' plain form. Oracle turns spaces and dots into underscores, so "sales.q1" becomes
        ' "sales_q1".
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            If InStr(STabs(Pos).TableName, " ") Then
                StatementT = "CREATE TABLE [" & DBFPath & ChopExt(STabs(Pos).TableName) & ".dbf] ("
            Else
                StatementT = "CREATE TABLE " & DBFPath & ChopExt(STabs(Pos).TableName) & ".dbf ("
            End If
        ElseIf DDB_Renamed = "FOXPRO" And VFPDirDBC = "DBC" And InStr(STabs(Pos).TableName, " ") Then
            StatementT = "CREATE TABLE [" & ChopExt(STabs(Pos).TableName) & "] ("
        ElseIf DDB_Renamed = "ACCESS" Then
            StatementT = "CREATE TABLE [" & ChopExt(STabs(Pos).TableName) & "] ("
        ElseIf DDB_Renamed = "MySQL" Then
            StatementT = "CREATE TABLE " & QuoteMyIdent(ChopExt(STabs(Pos).TableName)) & " ("
        ElseIf DDB_Renamed = "MSSQL" Then
            StatementT = "CREATE TABLE " & QuoteMsIdent(ChopExt(STabs(Pos).TableName)) & " ("
        ElseIf DDB_Renamed = "ORACLE" Then
            StatementT = "CREATE TABLE " & Replace(Replace(ChopExt(STabs(Pos).TableName), " ", "_"), ".", "_") & " ("
        Else
            StatementT = "CREATE TABLE " & ChopExt(STabs(Pos).TableName) & "("
        End If

        ' Prepare the Column definitions
        For i = 0 To UBound(SDCols)
            If SDCols(i).TabId = STabs(Pos).TabId Then
                If SDCols(i).SSelected = 1 Then
                    ' FOXPRO columns from CURRENCY and DOUBLE source types get the FoxPro type
                    ' letters Y and B, with no size or null attribute.
                    If DDB_Renamed = "FOXPRO" And UCase(SDCols(i).SDtype) = "CURRENCY" Then
                        StatementT = StatementT & LineBreak & SDCols(i).SCName & " Y" & ","
                    ElseIf DDB_Renamed = "FOXPRO" And UCase(SDCols(i).SDtype) = "DOUBLE" Then
                        StatementT = StatementT & LineBreak & SDCols(i).SCName & " B" & ","
                    Else
                        ' ACCESS maps BINARY to OLEOBJECT and BOOLEAN to yesno. The yesno column
                        ' gets no NullAttr, and any other type is mapped through GetTgtDatatype
                        ' with a size from GtWidthSQL.
                        If DDB_Renamed = "ACCESS" Then
                            If UCase(SDCols(i).DDType) = "BINARY" Then
                                StatementT = StatementT & LineBreak & " [" & SDCols(i).SCName & "]  " & "OLEOBJECT" & SDCols(i).NullAttr & ","
                            ElseIf UCase(SDCols(i).DDType) = "BOOLEAN" Then
                                StatementT = StatementT & LineBreak & " [" & SDCols(i).SCName & "]  " & "yesno" & ","
                            Else
                                StatementT = StatementT & LineBreak & " [" & SDCols(i).SCName & "] " & UCase(GetTgtDatatype(SDCols(i).SOrgDtype)) & GtWidthSQL(i, "O") & SDCols(i).NullAttr & ","
                            End If
                        ElseIf DDB_Renamed = "MySQL" Then
                            StatementT = StatementT & LineBreak & QuoteMyIdent(SDCols(i).SCName) & " " & UCase(GetTgtDatatype(SDCols(i).SOrgDtype, SDCols(i).GenericDatatype)) & GtWidthSQL(i, "O") & SDCols(i).NullAttr & SDCols(i).DefAttr & ","
                        ElseIf DDB_Renamed = "MSSQL" Then
                            StatementT = StatementT & LineBreak & QuoteMsIdent(SDCols(i).SCName) & " " & UCase(GetTgtDatatype(SDCols(i).SOrgDtype, SDCols(i).GenericDatatype)) & GtWidthSQL(i, "O") & SDCols(i).NullAttr & SDCols(i).DefAttr & ","
                        ElseIf DDB_Renamed = "ORACLE" Then
                            ' Oracle gets DefAttr before NullAttr, because Oracle column syntax
                            ' puts DEFAULT ahead of inline constraints such as NOT NULL. The other
                            ' targets put NullAttr first.
                            StatementT = StatementT & LineBreak & ToOracle(SDCols(i).SCName) & " " & UCase(GetTgtDatatype(SDCols(i).SOrgDtype, SDCols(i).GenericDatatype)) & GtWidthSQL(i, "O") & SDCols(i).DefAttr & SDCols(i).NullAttr & ","
                        Else
                            StatementT = StatementT & LineBreak & SDCols(i).SCName & " " & UCase(GetTgtDatatype(SDCols(i).SOrgDtype, SDCols(i).GenericDatatype)) & GtWidthSQL(i, "O") & SDCols(i).NullAttr & SDCols(i).DefAttr & ","
                        End If
                    End If
                End If
            End If
        Next

        ' Each column ends with a comma, so the last one is cut off before the closing
        ' parenthesis. For example, "... b TEXT," becomes "... b TEXT" followed by LineBreak and
        ' ")".
        StatementT = Left(StatementT, Len(StatementT) - 1)
        StatementT = StatementT & LineBreak & ")"

        If DDB_Renamed = "MySQL" Then
            ' MySQLVersion "4.5" or "5.6" gets the ENGINE= clause; any other value gets the older
            ' TYPE= spelling.
            If SQLTgt.MySQLVersion = "4.5" Or SQLTgt.MySQLVersion = "5.6" Then
                EngineType = " Engine="
            Else
                EngineType = " Type="
            End If

            ' When a target character set is given, it is written before the engine clause.
            If SQLTgt.MySQLTargetCharSet = "" Then
                StatementT = StatementT & EngineType & SQLTgt.MySQLTargetDBEngine & ";"
            Else
                StatementT = StatementT & " CharSet=" & SQLTgt.MySQLTargetCharSet & EngineType & SQLTgt.MySQLTargetDBEngine & ";"
            End If
        ElseIf DDB_Renamed = "MSSQL" Then
            ' MSSQL CREATE statements always end with ";", even though TrmtStr is empty for MSSQL.
            StatementT = StatementT & ";"
        Else
            StatementT = StatementT & TrmtStr
        End If

        WriteToSQLFile(SQLFName, StatementT)
        If SQLTgt.InsertComments Then WriteToSQLFile(SQLFName, " ")
        SetLogTxtSQL("T", vbCrLf & "Create Table Statement generated" & vbCrLf)

        Return True
L0:
        SetLogTxtSQL("E", vbCrLf & "Error in generating create table statement" & vbCrLf & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Returns the size suffix for column Pos, such as "(50)" or "(10,2)", or "" when the target
    ''' type takes no size. TOpt "O" decides from the target type that GetTgtDatatype maps from the
    ''' source type, with source widths. TOpt "N" decides from the column's stored type fields.
    ''' Every caller in this module passes "O".
    ''' </summary>
    Public Function GtWidthSQL(ByVal Pos As Short, ByVal TOpt As String) As String
        Dim StmtT As String = ""

        Select Case DDB_Renamed
            Case "FOXPRO"
                If TOpt = "N" Then
                    If UCase(Trim(SDCols(Pos).DDType)) = "NUMERIC" Then
                        ' Str puts a leading space before non-negative numbers, and only the width
                        ' is trimmed. So a width of 10 and a scale of 2 give "(10, 2)".
                        StmtT = "(" & Trim(Str(SDCols(Pos).DWidth)) & "," & Str(SDCols(Pos).DScale) & ")"
                    ElseIf UCase(Trim(SDCols(Pos).DDType)) = "CHARACTER" Then
                        StmtT = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                    Else
                        StmtT = ""
                    End If
                Else
                    ' In the FOXPRO branch any TOpt other than "N" is treated like "O".
                    If UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype))) = "NUMERIC" Then
                        StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & Str(SDCols(Pos).SScale) & ")"
                    ElseIf UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype))) = "CHARACTER" Then
                        StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                    Else
                        StmtT = ""
                    End If

                End If


            Case "ACCESS"
                If TOpt = "N" Then
                    If UCase(Trim(SDCols(Pos).DDType)) = "TEXT" Then
                        ' ACCESS TEXT takes a size only up to 255. A width of 50 gives "(50)", and
                        ' a width of 300 gives "", leaving the type unsized.
                        If SDCols(Pos).DWidth > 255 Then StmtT = "" Else _
                        StmtT = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                    Else
                        StmtT = ""
                    End If
                ElseIf TOpt = "O" Then
                    If UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype))) = "TEXT" Then
                        If SDCols(Pos).SWidth > 255 Then StmtT = "" Else _
                        StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                    Else
                        StmtT = ""
                    End If
                End If
            Case "ORACLE"
                If TOpt = "N" Then
                    Select Case UCase(Trim(SDCols(Pos).DDType))
                        ' Oracle LOB, LONG, BFILE and DATE types take no size. NUMBER drops
                        ' precision for integer and floating source types, becomes NUMBER(1) for
                        ' BIT or LOGICAL, and otherwise gets width and scale, for example
                        ' "(12,3)".
                        Case "BLOB", "CLOB", "LONG", "LONG RAW", "BFILE", "DATE"
                            StmtT = ""
                        Case "CHAR", "VARCHAR", "VARCHAR2", "NVARCHAR2", "RAW"
                            StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        Case "NUMBER"
                            Select Case UCase(Trim(SDCols(Pos).SDtype))
                                Case "LONG", "DOUBLE", "INTEGER", "SINGLE", "CURRENCY", "INT", "MONEY", "SMALLINT", "TINYINT", "REAL", "FLOAT", "DECIMAL", "BIGINT"
                                    StmtT = ""
                                Case "BIT", "LOGICAL"
                                    StmtT = "(1)"
                                Case Else
                                    StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & Trim(Str(SDCols(Pos).SScale)) & ")"
                            End Select
                    End Select

                    ' From an Oracle source, a VARNUMERIC column overrides whatever size was
                    ' chosen above with "".
                    If SDB = "ORACLE" Then
                        If UCase(Trim(SDCols(Pos).SOrgDtype)) = "VARNUMERIC" Then StmtT = ""
                    End If
                ElseIf TOpt = "O" Then
                    Select Case UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype)))
                        Case "BLOB", "CLOB", "LONG", "LONG RAW", "BFILE", "DATE"
                            StmtT = ""
                        Case "CHAR", "VARCHAR2", "NVARCHAR2", "RAW"
                            StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        Case "NUMBER"
                            Select Case UCase(Trim(SDCols(Pos).SDtype))
                                Case "LONG", "DOUBLE", "INTEGER", "SINGLE", "CURRENCY", "INT", "MONEY", "SMALLINT", "TINYINT", "REAL", "FLOAT", "DECIMAL"
                                    StmtT = ""
                                Case "BIT", "LOGICAL"
                                    StmtT = "(1)"
                                Case Else
                                    ' A zero width leaves StmtT at "", so the NUMBER column gets
                                    ' no precision.
                                    If SDCols(Pos).SWidth <> 0 Then StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & Trim(Str(SDCols(Pos).SScale)) & ")"
                            End Select
                    End Select

                    If SDB = "ORACLE" Then
                        If UCase(Trim(SDCols(Pos).GenericDatatype)) = "VARNUMERIC" Then StmtT = ""
                    End If

                End If

            Case "MSSQL"
                If TOpt = "N" Then
                    Select Case UCase(Trim(SDCols(Pos).SDtype))
                        ' SQL Server types in this list take no size; a type matching none of the
                        ' cases also returns "".
                        Case "DATE", "DATETIME", "BIT", "FLOAT", "IMAGE", "INT", "MONEY", "NTEXT", "NUMERIC", "REAL", "SMALLDATETIME", _
                             "SMALLINT", "SMALLMONEY", "TEXT", "TIMESTAMP", "TINYINT", "UNIQUEIDENTIFIER"
                            StmtT = ""
                        Case "CHAR", "VARCHAR", "VARBINARY", "NCHAR", "NVARCHAR", "BINARY"
                            ' SQL Server character and binary types take the width alone, for
                            ' example "(255)".
                            StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"

                    End Select
                ElseIf TOpt = "O" Then

                    Select Case UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype)))
                        Case "DATE", "DATETIME", "BIT", "FLOAT", "IMAGE", "INT", "MONEY", "NTEXT", "REAL", "SMALLDATETIME", _
                             "SMALLINT", "SMALLMONEY", "TEXT", "TIMESTAMP", "TINYINT", "UNIQUEIDENTIFIER"
                            StmtT = ""
                        Case "DECIMAL", "NUMERIC"
                            ' Without a size SQL Server takes (18,0) and drops the fraction.
                            If SDCols(Pos).SWidth > 0 Then StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & SDCols(Pos).SScale & ")"
                        Case "CHAR", "VARCHAR", "VARBINARY", "NCHAR", "NVARCHAR", "BINARY"
                            StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"


                    End Select

                End If

            Case "MySQL"
                If TOpt = "N" Then
                    Select Case UCase(Trim(SDCols(Pos).SDtype))
                        Case "LONGBLOB", "MEDIUMBLOB", "TINYBLOB", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "DATE", "DATETIME"
                            StmtT = ""
                        Case "CHAR", "VARCHAR", "TEXT", "NCHAR", "NVARCHAR", "VARBINARY", "BINARY"
                            StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        ' Integer-like and DOUBLE MySQL types get no size; INT gets a display
                        ' width only when the width is positive.
                        Case "BIT", "TINYINT", "SMALLINT", "BIGINT", "DOUBLE"
                            StmtT = ""
                        Case "INTEGER", "INT", "DECIMAL"
                            If SDCols(Pos).DWidth > 0 Then
                                StmtT = "(" & Trim(Str(SDCols(Pos).DWidth)) & ")"
                            Else
                                StmtT = ""
                            End If
                    End Select
                ElseIf TOpt = "O" Then
                    Select Case UCase(Trim(GetTgtDatatype(SDCols(Pos).SOrgDtype, SDCols(Pos).GenericDatatype)))
                        Case "LONGBLOB", "MEDIUMBLOB", "TINYBLOB", "TINYTEXT", "MEDIUMTEXT", "LONGTEXT", "DATE", "DATETIME"
                            StmtT = ""
                        Case "CHAR", "VARCHAR", "TEXT", "NCHAR", "NVARCHAR", "VARBINARY", "BINARY"
                            StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                        Case "BIT", "TINYINT", "SMALLINT", "BIGINT", "DOUBLE"
                            StmtT = ""
                        Case "INTEGER", "INT"
                            If SDCols(Pos).SWidth > 0 Then
                                StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & ")"
                            Else
                                StmtT = ""
                            End If
                        ' DECIMAL and FLOAT take width and scale, so a width of 10 and a scale of
                        ' 2 give "(10,2)".
                        Case "DECIMAL", "FLOAT"
                            If SDCols(Pos).SWidth >= 0 Then
                                StmtT = "(" & Trim(Str(SDCols(Pos).SWidth)) & "," & SDCols(Pos).SScale & ")"
                            Else
                                StmtT = ""
                            End If
                    End Select
                End If
        End Select

        ' A uniqueidentifier from an MSSQL source going to any other target becomes a 36-character
        ' column. That is the length of Guid.ToString(), which the INSERT generators write for
        ' Guid values. This check overrides any result from the Select above.
        If SDB = "MSSQL" And TOpt = "O" And UCase(SDCols(Pos).SOrgDtype) = "UNIQUEIDENTIFIER" Then
            If DDB_Renamed <> "MSSQL" Then
                StmtT = "(36)"
            End If
        End If

        Return StmtT
    End Function

    ''' <summary>
    ''' Writes one INSERT per source row for targets other than MySQL. It builds the column list,
    ''' opens the source, counts the rows, then reads them and formats each value by its .NET field
    ''' type. Errors go to L13, which resumes after the failing statement; on the 50th error it
    ''' closes the reader and returns False.
    ''' </summary>
    Public Function InsertRowsSQL(ByVal Pos As Short) As Boolean
        On Error GoTo L13

        Dim q As String = Chr(34)
        Dim i, RCnt, ErCnt As Integer
        Dim InsStatement, SQLCols As String
        Dim SQLQuery, SQLCnt As String
        Dim FldContent As String
        Dim FldValue, SrcColValue As String
        Dim z As Short
        Dim j, RNum As Integer
        Dim LogTxt As String
        Dim DR As IDataReader
        Dim SDClass As DLClass
        Dim cnt As Double
        Dim ColValue As String
        Dim SrcColName As String
        Dim ImpRowCheck As Boolean

        SetLogTxtSQL("T", vbCrLf & "About to Generate INSERT Statements for Table: " & STabs(Pos).TableName)
        If SQLTgt.InsertComments Then
            WriteToSQLFile(SQLFName, CmntStr)
            WriteToSQLFile(SQLFName, CmntStr & " Dumping Rows for Table: " & STabs(Pos).TableName)
            WriteToSQLFile(SQLFName, CmntStr)
            WriteToSQLFile(SQLFName, " ")
        End If

        ' i counts errors for the handler at L13, not rows.
        i = 0

        ' Target table naming follows the same per-dialect rules as the CREATE and DROP
        ' statements, so the INSERTs refer to the same table.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            If InStr(STabs(Pos).TableName, " ") Then
                InsStatement = "INSERT INTO [" & DBFPath & ChopExt(STabs(Pos).TableName) & ".dbf] ("
            Else
                InsStatement = "INSERT INTO " & DBFPath & ChopExt(STabs(Pos).TableName) & ".dbf ("
            End If
        ElseIf DDB_Renamed = "ORACLE" Then
            InsStatement = "INSERT INTO " & ToOracle(ChopExt(STabs(Pos).TableName)) & " ("
        ElseIf DDB_Renamed = "MySQL" Then
            InsStatement = "INSERT INTO " & QuoteMyIdent(ChopExt(STabs(Pos).TableName)) & " ("
        ElseIf DDB_Renamed = "MSSQL" Then
            InsStatement = "INSERT INTO " & QuoteMsIdent(ChopExt(STabs(Pos).TableName)) & " ("
        Else
            InsStatement = "INSERT INTO [" & ChopExt(STabs(Pos).TableName) & "] ("
        End If

        ' Must use the same SDCols filter and order as the SELECT built below, because values are
        ' written by reader ordinal and have to line up with this column list.
        For z = 0 To UBound(SDCols)
            If SDCols(z).TabId = STabs(Pos).TabId Then
                If SDCols(z).SSelected = 1 Then
                    SQLCols = SDCols(z).SCName
                    If DDB_Renamed = "ACCESS" Then
                        InsStatement = InsStatement & " [" & SQLCols & "],"
                    ElseIf DDB_Renamed = "MySQL" Then
                        InsStatement = InsStatement & " " & QuoteMyIdent(SQLCols) & ","
                    ElseIf DDB_Renamed = "MSSQL" Then
                        InsStatement = InsStatement & " " & QuoteMsIdent(SQLCols) & ","
                    ElseIf DDB_Renamed = "ORACLE" Then
                        InsStatement = InsStatement & ToOracle(SQLCols) & ","
                    Else
                        InsStatement = InsStatement & SQLCols & ","
                    End If
                End If
            End If
        Next

        ' Cuts the trailing comma and ends the prefix with "VALUES (". Each row then starts from
        ' this shared prefix.
        InsStatement = Left(InsStatement, Len(InsStatement) - 1)
        InsStatement = InsStatement & ") VALUES ("

        SDClass = New DLClass
        ' A new source connection is opened for each table and closed once its rows are done.
        SDClass.OpenConnection(SConn, SConnType, SDB)

        SQLQuery = "SELECT "
        SQLCnt = "Select count(*) "

        For z = 0 To UBound(SDCols)
            If SDCols(z).TabId = STabs(Pos).TabId Then
                If SDCols(z).SSelected = 1 Then
                    ' Source column names are quoted the way the source expects: double quotes for
                    ' Oracle, none for FOXPRO, backticks for MySQL, and brackets for the rest.
                    If SDB = "ORACLE" Then
                        SQLQuery = SQLQuery & q & SDCols(z).SCName & q & ","
                    ElseIf SDB = "FOXPRO" Then
                        SQLQuery = SQLQuery & SDCols(z).SCName & ","
                    ElseIf SDB = "MySQL" Then
                        SQLQuery = SQLQuery & "`" & SDCols(z).SCName & "`,"
                    ElseIf SDB = "MSSQL" Then
                        SQLQuery = SQLQuery & "[" & SDCols(z).SCName & "],"
                    Else
                        SQLQuery = SQLQuery & "[" & SDCols(z).SCName & "],"
                    End If
                End If
            End If
        Next

        SQLQuery = Left(SQLQuery, Len(SQLQuery) - 1)

        ' Oracle and MSSQL add the owner prefix only when OwnName is not blank. MySQL always uses
        ' OwnName as the database qualifier. FOXPRO in DIR mode reads the quoted file path.
        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SQLQuery = SQLQuery & " FROM " & STabs(Pos).TableName
                SQLCnt = SQLCnt & " FROM " & STabs(Pos).TableName
            Else
                SQLQuery = SQLQuery & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
                SQLCnt = SQLCnt & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        ElseIf SDB = "MySQL" Then
            SQLQuery = SQLQuery & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
            SQLCnt = SQLCnt & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
        ElseIf SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
            SQLQuery = SQLQuery & " FROM " & q & SrcDBFPath & STabs(Pos).TableName & q
            SQLCnt = SQLCnt & " FROM " & q & SrcDBFPath & STabs(Pos).TableName & q
        ElseIf SDB = "MSSQL" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SQLQuery = SQLQuery & " FROM [" & STabs(Pos).TableName & "]"
                SQLCnt = SQLCnt & " FROM [" & STabs(Pos).TableName & "]"
            Else
                SQLQuery = SQLQuery & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                SQLCnt = SQLCnt & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
            End If
        ElseIf SDB = "ODBC" Then
            SQLQuery = SQLQuery & " FROM " & STabs(Pos).TableName
            SQLCnt = SQLCnt & " FROM " & STabs(Pos).TableName
        Else
            SQLQuery = SQLQuery & " FROM [" & STabs(Pos).TableName & "]"
            SQLCnt = SQLCnt & " FROM [" & STabs(Pos).TableName & "]"
        End If

        ' The same WHERE clause goes on both queries so the count matches the rows read.
        If Len(STabs(Pos).WhereCond) > 0 Then
            SQLQuery = SQLQuery & " WHERE " & STabs(Pos).WhereCond
            SQLCnt = SQLCnt & " WHERE " & STabs(Pos).WhereCond
        End If

        ' The count is read first to size the progress bar. Its reader is closed before the row
        ' reader opens, since some providers allow only one open reader per connection.
        DR = SDClass.GetReader(SQLCnt)
        DR.Read()
        cnt = DR(0)
        DR.Close()


        DR = SDClass.GetReader(SQLQuery)
        LogTxt = RunSQLSession.LogTxt

        Frm14.RowPro.Minimum = 1
        ' Maximum is set only for more than one row; otherwise it keeps its earlier value, and the
        ' checks below keep Value within it.
        If cnt > 1 Then
            Frm14.RowPro.Maximum = cnt
        Else

        End If
        RCnt = 0
        ErCnt = 0
        Do While DR.Read()

            ' ErCnt is the 1-based number of the row being read, which is reported when a row
            ' fails.
            ErCnt = ErCnt + 1
            ImpRowCheck = True
            FldValue = InsStatement

            For z = 0 To DR.FieldCount - 1
                Select Case DR.GetFieldType(z).FullName
                    Case "System.Char[]", "System.String", "System.Char"
                        If IsDBNull(DR(z)) Then
                            FldContent = "NULL"
                            FldValue = FldValue & FldContent & ","
                        Else
                            ' Strings are quoted after SQLText escapes them, and DBNull becomes an
                            ' unquoted NULL.
                            FldContent = SQLText(DR(z))
                            FldValue = FldValue & "'" & FldContent & "',"
                        End If
                    Case "System.Date", "System.DateTime", "System.Time"
                        If Not IsDBNull(DR(z)) Then
                            If DDB_Renamed = "ORACLE" Then
                                ' Oracle receives dates through TO_DATE with a matching format
                                ' mask; the other targets get a quoted "yyyy-MM-dd HH:mm:ss"
                                ' string.
                                FldContent = "TO_DATE('" & Format(DR(z), "dd-MMM-yyyy HH:mm:ss") & "','dd-mon-yyyy hh24:mi:ss')"
                                FldValue = FldValue & FldContent & ","
                            Else
                                FldContent = Format(DR(z), "yyyy-MM-dd HH:mm:ss")
                                FldValue = FldValue & "'" & FldContent & "',"
                            End If
                        Else
                            FldContent = "NULL"
                            FldValue = FldValue & FldContent & ","
                        End If

                    Case "System.Byte[]"
                        If Not IsDBNull(DR(z)) Then
                            ' FOXPRO binary columns reported as DBTYPE_BINARY are decoded as UTF-8
                            ' and written as quoted text. Other byte arrays are written as hex
                            ' after "0x".
                            If SDB = "FOXPRO" And DR.GetDataTypeName(z) = "DBTYPE_BINARY" Then
                                FldValue = FldValue & "'" & SQLText(System.Text.UTF8Encoding.UTF8.GetString(DR(z))) & "',"
                            ElseIf DDB_Renamed = "ORACLE" Then
                                FldValue = FldValue & "0x" & ImgToHex(DR(z)) & "',"
                            Else
                                FldValue = FldValue & "0x" & ImgToHex(DR(z)) & ","
                            End If
                        Else
                            FldValue = FldValue & "NULL,"
                        End If

                    Case "System.Boolean"
                        ' MSSQL gets -1 for True and 0 for False. Oracle gets the quoted strings
                        ' '1' and '0'. Other targets get the value's default string form.
                        If DDB_Renamed = "MSSQL" Then
                            If IsDBNull(DR(z)) Then
                                FldValue = FldValue & "NULL,"
                            Else
                                FldValue = FldValue & IIf(DR(z) = True, "-1", 0) & ","
                            End If
                        ElseIf DDB_Renamed = "ORACLE" Then
                            If IsDBNull(DR(z)) Then
                                FldValue = FldValue & "Null,"
                            Else
                                FldValue = FldValue & "'" & IIf(DR(z) = True, "1", "0") & "',"
                            End If

                        Else

                            FldValue = FldValue & DR(z) & ","
                        End If

                    Case "System.Guid"
                        If Not IsDBNull(DR(z)) Then
                            FldValue = FldValue & "'" & DR.GetGuid(z).ToString() & "',"
                        Else
                            FldValue = FldValue & "NULL,"
                        End If

                    ' Any other type, numbers included, is written unquoted in its default string
                    ' form.
                    Case Else
                        If Not IsDBNull(DR(z)) Then
                            FldValue = FldValue & DR(z) & ","
                        Else
                            FldValue = FldValue & "NULL,"
                        End If
                End Select
            Next

            LogTxt = RunSQLSession.LogTxt
            ' Cuts the last comma and closes the VALUES list with TrmtStr, which is empty for
            ' MSSQL.
            FldValue = Left(FldValue, Len(FldValue) - 1)
            FldValue = FldValue & ")" & TrmtStr

            WriteToSQLFile(SQLFName, FldValue)

            If RCnt + 1 <= Frm14.RowPro.Maximum Then
                Frm14.RowPro.Value = RCnt + 1
            End If

            ' The error handler clears ImpRowCheck before resuming, so a row that raised an error
            ' is still written but not counted in RCnt.
            If ImpRowCheck Then
                RCnt = RCnt + 1

                Frm14.Label2.Text = RCnt & " of " & cnt & " Rows Loaded"
                Frm14.Label2.Refresh()

            End If

            ' Every tenth counted row yields to the UI, so Cancel clicks can set CancelTable or
            ' CancelSession before the next check.
            If RCnt Mod 10 = 0 Then Application.DoEvents()
            If CancelTable Or CancelSession Then Exit Do

            ' Editions other than "E" stop at MaxRowsLimit counted rows, log LimitMsg and show the
            ' upgrade button.
            If DLEdition <> "E" Then
                If RCnt >= MaxRowsLimit Then
                    SetLogTxtSQL("T", vbCrLf & LimitMsg)
                    Frm14.UpgButton.Visible = True
                    Exit Do
                End If
            End If
        Loop

        If Not DR.IsClosed Then
            DR.Close()
            DR.Dispose()
        End If

        If Not SDClass Is Nothing Then
            SDClass.CloseConnection()
            SDClass = Nothing
        End If

        SetLogTxtSQL("T", vbCrLf & "INSERT statements generated for " & RCnt & " Rows")
        If CancelTable Or CancelSession Then
            SetLogTxtSQL("T", vbCrLf & "User Requested to cancel loading")
        End If

        ' Also returns True after a cancel, so the caller still treats the table as loaded.
        Return True

L13:
        ImpRowCheck = False
        SetLogTxtSQL("E", vbCrLf & "Error Loading Row:" & ErCnt & vbCrLf & Err.Description)
        i = i + 1

        ' Up to 49 errors are resumed with Resume Next. The 50th closes the reader and connection,
        ' and the function returns False.
        If i < 50 Then
            Resume Next
        Else
            SetLogTxtSQL("E", vbCrLf & "Aborting Loading Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded 50 Allowed")

            If DR IsNot Nothing AndAlso Not DR.IsClosed Then DR.Close()

            If Not SDClass Is Nothing Then
                SDClass.CloseConnection()
            End If
        End If

        Return False
    End Function

    Public Function GetParDtypeSQL(ByVal Dtype As Short) As Short

    End Function


    ''' <summary>
    ''' MySQL variant that can put many rows into one INSERT. Each row becomes a "(...)," tuple plus
    ''' LineBreak, added to FldValue. A batch is written every 100 rows, or for every row when
    ''' MySQLBulkInsert is off. With bulk insert on and 250 rows, statements go out at rows 100 and
    ''' 200, and the last 50 are written after the loop.
    ''' </summary>
    Public Function MySQLInsertRowsSQL(ByVal Pos As Short) As Boolean

        On Error GoTo L13
        Dim q As String = Chr(34)

        Dim i, RCnt, ErCnt As Integer
        Dim SQLCols As String
        Dim SQLQuery, SQLCnt As String
        Dim FldContent As String
        Dim FldValue, SrcColValue As String
        Dim z As Short
        Dim j, RNum As Integer
        Dim LogTxt As String
        Dim DR As IDataReader
        Dim SDClass As DLClass
        Dim InpStr As String
        Dim cnt As Double
        Dim ColValue As String
        Dim SrcColName As String
        Dim ImpRowCheck As Boolean
        Dim InsStmtHead As String

        SetLogTxtSQL("T", vbCrLf & "About to Generate INSERT statements for Table: " & STabs(Pos).TableName)

        ErCnt = 0

        If SQLTgt.InsertComments Then
            WriteToSQLFile(SQLFName, CmntStr)
            WriteToSQLFile(SQLFName, CmntStr & " Dumping Rows for Table : " & STabs(Pos).TableName)
            WriteToSQLFile(SQLFName, CmntStr)
            WriteToSQLFile(SQLFName, " ")
        End If

        ' Column order here must match the SELECT built below, because tuple values follow reader
        ' ordinals.
        InsStmtHead = "INSERT INTO " & QuoteMyIdent(ChopExt(STabs(Pos).TableName)) & " ("

        SQLQuery = "Select "
        For j = 0 To UBound(SDCols)
            If SDCols(j).TabId = STabs(Pos).TabId Then
                If SDCols(j).SSelected = 1 Then
                    SQLCols = SDCols(j).SCName
                    InsStmtHead = InsStmtHead & " " & QuoteMyIdent(SQLCols) & ","
                End If
            End If
        Next

        InsStmtHead = Left(InsStmtHead, Len(InsStmtHead) - 1)
        ' The shared head ends with "VALUES ", and each batch adds its tuples after it.
        InsStmtHead = InsStmtHead & ") VALUES "

        SDClass = New DLClass
        SDClass.OpenConnection(SConn, SConnType, SDB)
        SQLQuery = "SELECT "
        SQLCnt = "Select Count(*) "

        For j = 0 To UBound(SDCols)
            If SDCols(j).TabId = STabs(Pos).TabId Then
                If SDCols(j).SSelected = 1 Then
                    If SDB = "ORACLE" Then
                        SQLQuery = SQLQuery & q & SDCols(j).SCName & q & ","
                    ElseIf SDB = "FOXPRO" Then
                        SQLQuery = SQLQuery & SDCols(j).SCName & ","
                    ElseIf SDB = "MySQL" Then
                        SQLQuery = SQLQuery & "`" & SDCols(j).SCName & "`,"
                    ElseIf SDB = "MSSQL" Then
                        SQLQuery = SQLQuery & "[" & SDCols(j).SCName & "],"
                    ElseIf SDB = "ODBC" Then
                        SQLQuery = SQLQuery & SDCols(j).SCName & ","
                    Else
                        SQLQuery = SQLQuery & "[" & SDCols(j).SCName & "],"
                    End If
                End If
            End If

        Next

        SQLQuery = Left(SQLQuery, Len(SQLQuery) - 1)

        If SDB = "ORACLE" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SQLQuery = SQLQuery & " FROM " & STabs(Pos).TableName
                SQLCnt = SQLCnt & " FROM " & STabs(Pos).TableName
            Else
                SQLQuery = SQLQuery & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
                SQLCnt = SQLCnt & " FROM " & STabs(Pos).OwnName & "." & STabs(Pos).TableName
            End If
        ElseIf SDB = "MySQL" Then
            SQLQuery = SQLQuery & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
            SQLCnt = SQLCnt & " FROM `" & STabs(Pos).OwnName & "`.`" & STabs(Pos).TableName & "`"
        ElseIf SDB = "FOXPRO" And SrcVFPDirDBC = "DIR" Then
            SQLQuery = SQLQuery & " FROM " & q & SrcDBFPath & STabs(Pos).TableName & q
            SQLCnt = SQLCnt & " FROM " & q & SrcDBFPath & STabs(Pos).TableName & q
        ElseIf SDB = "MSSQL" Then
            If Len(Trim(STabs(Pos).OwnName)) = 0 Then
                SQLQuery = SQLQuery & " FROM [" & STabs(Pos).TableName & "]"
                SQLCnt = SQLCnt & " FROM [" & STabs(Pos).TableName & "]"
            Else
                SQLQuery = SQLQuery & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
                SQLCnt = SQLCnt & " FROM [" & STabs(Pos).OwnName & "].[" & STabs(Pos).TableName & "]"
            End If
        ElseIf SDB = "ODBC" Then
            SQLQuery = SQLQuery & " FROM " & STabs(Pos).TableName
            SQLCnt = SQLCnt & " FROM " & STabs(Pos).TableName
        Else
            SQLQuery = SQLQuery & " FROM [" & STabs(Pos).TableName & "]"
            SQLCnt = SQLCnt & " FROM [" & STabs(Pos).TableName & "]"
        End If

        If Len(STabs(Pos).WhereCond) > 0 Then
            SQLQuery = SQLQuery & " WHERE " & STabs(Pos).WhereCond
            SQLCnt = SQLCnt & " WHERE " & STabs(Pos).WhereCond
        End If

        ' The count reader is closed before the row reader is opened on the same connection.
        DR = SDClass.GetReader(SQLCnt)
        DR.Read()
        cnt = DR(0)
        DR.Close()

        DR = SDClass.GetReader(SQLQuery)

        LogTxt = RunSQLSession.LogTxt

        LogTxt = RunSQLSession.LogTxt
        i = 0
        FldValue = ""

        Frm14.RowPro.Minimum = 1
        If cnt > 1 Then
            Frm14.RowPro.Maximum = cnt
        Else
        End If

        Do While DR.Read()

            FldValue = FldValue & "("
            ImpRowCheck = True

            For z = 0 To DR.FieldCount - 1
                Select Case DR.GetFieldType(z).FullName
                    Case "System.Char[]", "System.String", "System.Char"
                        If IsDBNull(DR(z)) Then
                            FldValue = FldValue & "NULL,"
                        Else
                            FldValue = FldValue & "'" & SQLText(DR(z)) & "',"
                        End If

                    Case "System.Date", "System.DateTime", "System.Time"
                        If Not IsDBNull(DR(z)) Then
                            ' MySQL accepts any punctuation between the parts of a date string, so
                            ' dashes work between the time parts as well.
                            FldContent = Format(DR(z), "yyyy-MM-dd-HH-mm-ss")
                            FldValue = FldValue & "'" & FldContent & "',"
                        Else
                            FldContent = "NULL"
                            FldValue = FldValue & FldContent & ","
                        End If

                    Case "System.Byte[]"
                        If Not IsDBNull(DR(z)) Then
                            ' FOXPRO DBTYPE_BINARY columns are decoded as UTF-8 text; other binary
                            ' values become a 0x hex literal.
                            If SDB = "FOXPRO" And DR.GetDataTypeName(z) = "DBTYPE_BINARY" Then
                                FldValue = FldValue & "'" & SQLText(System.Text.UTF8Encoding.UTF8.GetString(DR(z))) & "',"
                            Else
                                FldValue = FldValue & "0x" & ImgToHex(DR(z)) & ","
                            End If
                        Else
                            FldValue = FldValue & "NULL,"
                        End If


                    Case "System.Guid"
                        If Not IsDBNull(DR(z)) Then
                            FldValue = FldValue & "'" & DR.GetGuid(z).ToString() & "',"
                        Else
                            FldValue = FldValue & "NULL" & ","
                        End If

                    Case Else
                        If Not IsDBNull(DR(z)) Then
                            FldValue = FldValue & DR(z) & ","
                        Else
                            FldValue = FldValue & "NULL,"
                        End If
                End Select
            Next

            'Drop the Last "," and Insert ")"

            FldValue = Left(FldValue, Len(FldValue) - 1)
            ' Every tuple ends with a comma and LineBreak, so a batch can be written by cutting
            ' the last 1 + Len(LineBreak) characters. With "WIN" line breaks that is three
            ' characters, the comma plus CR and LF.
            FldValue = FldValue & ")," & LineBreak
            i = i + 1

            ' Writes the batch, resets FldValue, and updates the progress display only at each
            ' write.
            If i Mod 100 = 0 Or Not SQLTgt.MySQLBulkInsert Then
                FldValue = Left(FldValue, Len(FldValue) - (1 + Len(LineBreak)))
                WriteToSQLFile(SQLFName, (InsStmtHead & FldValue & ";"))
                FldValue = ""
                If i <= Frm14.RowPro.Maximum Then
                    Frm14.RowPro.Value = i
                End If
                Application.DoEvents()

                If CancelTable Or CancelSession Then Exit Do

                If ImpRowCheck Then

                    Frm14.Label2.Text = i & " of " & cnt & " INSERT Statements Generated"
                    Frm14.Label2.Refresh()
                End If
            End If

            ' i counts tuples generated. At MaxRowsLimit the "T" edition writes its pending tuples
            ' before stopping, while other limited editions discard them.
            If DLEdition <> "E" Then
                If i >= MaxRowsLimit Then
                    If DLEdition = "T" Then
                        FldValue = Left(FldValue, Len(FldValue) - (1 + Len(LineBreak)))
                        WriteToSQLFile(SQLFName, (InsStmtHead & FldValue & ";"))
                    End If

                    SetLogTxtSQL("T", vbCrLf & LimitMsg)
                    Frm14.UpgButton.Visible = True
                    FldValue = ""
                    Exit Do
                End If
            End If

            Application.DoEvents()
        Loop


        ' Writes the last partial batch. After a cancel, pending tuples are discarded.
        If Len(FldValue) > 0 And Not CancelSession And Not CancelTable Then
            FldValue = Left(FldValue, Len(FldValue) - (1 + Len(LineBreak)))
            WriteToSQLFile(SQLFName, (InsStmtHead & FldValue & ";"))
            FldValue = ""
        Else
            FldValue = ""
        End If

        Frm14.Label2.Text = i & " of " & cnt & " Statements Generated"
        Frm14.Label2.Refresh()

        If Not DR.IsClosed Then DR.Close()

        If Not SDClass Is Nothing Then
            SDClass.CloseConnection()
            SDClass = Nothing
        End If

        SetLogTxtSQL("T", vbCrLf & "INSERT statements generated for " & i & " Rows")

        If CancelTable Or CancelSession Then
            ' The cancel notice goes straight to the form's log box, not through SetLogTxtSQL, so
            ' it is not written to the log file.
            Frm14.LogTxt.Text = Frm14.LogTxt.Text & vbCrLf & "User Requested to cancel loading"
            Frm14.LogTxt.SelectionStart = Len(Frm14.LogTxt.Text)
        End If

        Return True

L13:
        ImpRowCheck = False
        SetLogTxtSQL("E", vbCrLf & "Error in generating INSERT statement for row:" & i & vbCrLf & Err.Description)
        ErCnt = ErCnt + 1

        ' Up to 50 errors are resumed; the 51st closes the reader and connection, and the function
        ' returns False.
        If ErCnt <= 50 Then
            Resume Next
        Else
            SetLogTxtSQL("E", vbCrLf & "Aborting Generation of Rows for Table :" & STabs(Pos).TableName & " As Errors Exceeded 50 Allowed")

            If DR IsNot Nothing AndAlso Not DR.IsClosed Then DR.Close()

            If Not SDClass Is Nothing Then
                SDClass.CloseConnection()
            End If
        End If
        Return False

    End Function

    ''' <summary>
    ''' The text "DLOPEN" opens the shared writer instead of being written. APPEND adds to an
    ''' existing file, and OVERWRITE or any other option, "NEW" included, truncates it. After
    ''' opening, LFile is ignored and each call writes one line with the session's LineBreak.
    ''' </summary>
    Public Sub WriteToSQLFile(ByVal LFile As String, ByVal txt As String)

        If txt = "DLOPEN" Then
            If SQLTgt.SQLFNameOpt = "APPEND" Then
                SQLFileToWrite = My.Computer.FileSystem.OpenTextFileWriter(LFile, True)
            ElseIf SQLTgt.SQLFNameOpt = "OVERWRITE" Then
                SQLFileToWrite = My.Computer.FileSystem.OpenTextFileWriter(LFile, False)
            Else
                SQLFileToWrite = My.Computer.FileSystem.OpenTextFileWriter(LFile, False)
            End If
            ' Makes every WriteLine end with the session's chosen line break instead of the
            ' platform default.
            SQLFileToWrite.NewLine = LineBreak

            ' Header lines start with CmntStr, so the target reads them as comments.
            SQLFileToWrite.WriteLine(CmntStr & DDB_Renamed & " SQL Dump File. Created on: " & VB6.Format(Now, "mm-dd-yyyy hh:nn:ss"))
            SQLFileToWrite.WriteLine(CmntStr & "Created from " & SDB)
            SQLFileToWrite.WriteLine(CmntStr & "Created with Data Loader Ver.:" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor)
            SQLFileToWrite.WriteLine(CmntStr & "For more information Please visit http://www.sqlexport-tools.example")
            SQLFileToWrite.WriteLine(CmntStr & " ")
        Else

            SQLFileToWrite.WriteLine(txt)

        End If

    End Sub

    Private Function ByteArr2Hex(ByRef bArr() As Byte) As String
        Dim sHex As String
        Dim I As Integer

        sHex = New String(" ", (UBound(bArr) + 1) * 2)
        For I = 0 To UBound(bArr)
            Mid(sHex, I * 2 + 1, 2) = Right("0" & Hex(bArr(I)), 2)
        Next

        ByteArr2Hex = sHex
    End Function

    ''' <summary>
    ''' Turns each byte into two uppercase hex digits with zero padding; for example bytes 10 and
    ''' 127 give "0A7F". Callers add the "0x" prefix.
    ''' </summary>
    Function ImgToHex(ByVal ImgByte() As Byte) As String
        Dim sb As New System.Text.StringBuilder()
        For Each b As Byte In ImgByte
            sb.Append(Right("0" & Hex(Asc(Chr(b))), 2))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Shows Msg in the form's log box, styled by TextMode: "E" red, "T" plain, "TB" bold. "L"
    ''' shows a separator line instead of Msg, and any other mode shows nothing. The earlier color
    ''' or font is restored so later text is unaffected. When LogFname is set, Msg is appended to
    ''' the log file, which is opened and closed on each call. Any error is skipped with Resume
    ''' Next.
    ''' </summary>
    Public Sub SetLogTxtSQL(ByVal TextMode As String, ByVal Msg As String)
        On Error GoTo L0
        Dim CurFontColor As Color
        Dim CurFont As Font

        If TextMode = "E" Then
            CurFontColor = Frm14.LogTxt.SelectionColor
            Frm14.LogTxt.SelectionColor = Color.Red
            Frm14.LogTxt.AppendText(Msg)
            Frm14.LogTxt.SelectionColor = CurFontColor
        ElseIf TextMode = "T" Then
            Frm14.LogTxt.AppendText(Msg)
        ElseIf TextMode = "TB" Then
            CurFont = Frm14.LogTxt.SelectionFont
            Frm14.LogTxt.SelectionFont = New Font("Arial", 8, FontStyle.Bold)
            Frm14.LogTxt.AppendText(Msg)
            Frm14.LogTxt.SelectionFont = CurFont
        ElseIf TextMode = "L" Then
            Frm14.LogTxt.AppendText(vbCrLf & "___________________________________________________" & vbCrLf)
        End If

        Frm14.LogTxt.ScrollToCaret()

        If LogFname.Length > 0 Then
            Dim sw As New IO.StreamWriter(LogFname, True)
            sw.WriteLine(Msg)
            sw.Close()
        End If
        Exit Sub

L0:
        Resume Next
    End Sub

    ''' <summary>
    ''' Escapes a value for a single-quoted SQL literal by doubling quotes. For MySQL, backslashes
    ''' are doubled as well, since MySQL treats them as escapes by default: it's a\b becomes it''s
    ''' a\\b.
    ''' </summary>
    Private Function SQLText(ByVal Value As String) As String
        If DDB_Renamed = "MySQL" Then Value = Replace(Value, "\", "\\")
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Wraps a MySQL identifier in backticks and doubles any backtick inside it, so a`b becomes
    ''' `a``b`.
    ''' </summary>
    Private Function QuoteMyIdent(ByVal Name As String) As String
        Return "`" & Replace(Name, "`", "``") & "`"
    End Function

    ''' <summary>
    ''' Wraps an SQL Server identifier in brackets and doubles any closing bracket, so a]b becomes
    ''' [a]]b].
    ''' </summary>
    Private Function QuoteMsIdent(ByVal Name As String) As String
        Return "[" & Replace(Name, "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' For TEXT and TEXTPOLL sources, removes everything from the last dot onward, so
    ''' "sales.q1.csv" becomes "sales.q1" and a name with no dot is unchanged. For other sources the
    ''' name is returned as it is.
    ''' </summary>
    Private Function ChopExt(ByVal TabName As String) As String
        Dim i As Short
        Dim Pos As Short

        ChopExt = TabName

        If SDB = "TEXT" Or SDB = "TEXTPOLL" Then
            Pos = 0
            For i = 1 To Len(TabName)
                If Mid(TabName, i, 1) = "." Then Pos = i
            Next

            If Pos > 0 Then
                ChopExt = Mid(TabName, 1, Pos - 1)
            Else
                ChopExt = TabName
            End If
        End If

    End Function

End Module
