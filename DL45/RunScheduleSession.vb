' Runs one stored data-load session from the repository and records how it went.
' RunScheduleSessions calls LoadSessInfo, LoadTabInfo and LoadColInfo in that order. Each of them
' fills module and shared globals: session settings, the paired STabs/DTabs table arrays and the
' SDCols column array. Each also clears MainFlag when its repository rows are missing, and later
' steps are skipped once the flag is False. The run then picks a loader by source and target type,
' or the SQL script writer, and writes the start time and error flag back to the sessions row. For
' TEXTPOLL sources, every extra file matching the folder pattern gets its own table entry,
' Schema.ini section and copy of the session's columns.
Imports System.IO
Module RunScheduleSession
    Dim TabCode As Integer
    ''' <summary>
    ''' Holds the log file name from the sessions row's logfilename column, or an empty string when
    ''' that column is NULL. It is handed to whichever loader runs.
    ''' </summary>
    Dim SesLogFname As String
    ' Also EditSessionModule's flag: the load steps below clear it for both.
    Public MainFlag As Boolean
    ''' <summary>
    ''' Session settings that LoadSessInfo copies from the sessions row. MySQL_BulkMode becomes Y
    ''' when its column is NULL; the other three are read without a NULL default.
    ''' </summary>
    Public SesName, MSSQL_BulkMode, MSSQL_CodePage, MSSQL_WorkDir, MySQL_BulkMode As String
    ''' <summary>
    ''' Turned into the sessions row's SessionError value, 1 or 0, when the run ends.
    ''' </summary>
    Public SessionFlag As Boolean
    ''' <summary>
    ''' Come from the RowBatchSize and DefCmdTimeout columns of the sessions row. The timeout falls
    ''' back to 600 when its column is NULL.
    ''' </summary>
    Public DLR_DLRowBatchSize, DLR_DefTimeOut As Integer

    ''' <summary>
    ''' Entry point for one session id. It loads the settings, shows or hides the progress form,
    ''' runs one loader, and then updates the repository.
    ''' </summary>
    Sub RunScheduleSessions(ByVal SesCode As Integer)
        ' Any error, whether raised in the loaders, in the load steps or in the repository update,
        ' lands in errhand. errhand logs the error and returns normally, so the caller never
        ' receives an exception.
        On Error GoTo errhand


        MainFlag = True
        ' Module2's drop/delete/create failures set it during this run.
        SessionFlag = False
        Dim Q As String = Chr(34)
        Dim LastRunDatetime As DateTime
        ' Taken before anything is loaded, so LastRunDate and LastRunTime record when the run
        ' began, not when it finished.
        LastRunDatetime = Now
        LoadSessInfo(SesCode)
        ' A missing session (or a script session without its SQLDumpSessions row) is logged by
        ' errhand, and nothing runs.
        If Not MainFlag Then Err.Raise(vbObjectError + 1, , "Session (or its SQL script settings) not found in the repository")
        If MainFlag = True Then
            ' Only a missing session raises an error. If there are no dltabs or SrcDCols rows, or
            ' no TEXTPOLL file matches, MainFlag is simply left False. In that case the form still
            ' appears and the sessions row is still updated, but nothing is loaded and dltabs is
            ' not touched.
            LoadTabInfo(SesCode)
        End If
        If MainFlag = True Then
            LoadColInfo(SesCode)
        End If

        ' Created even when output is hidden, because every loader call below takes it as an
        ' argument.
        Dim F14 As New Form14

        ' In shown mode the start button and Label1 are hidden. The remaining labels and both
        ' progress bars slide to the start button's left edge, and the bars stretch to the form
        ' width minus 40.
        If DLShowOutput Then
            F14.Visible = True
            F14.StartButton.Visible = False
            F14.Label1.Visible = False
            F14.SrcDestLabel.Left = F14.Label1.Left
            F14.RowPro.Left = F14.StartButton.Left
            F14.RowPro.Width = F14.Width - 40
            F14.Label2.Left = F14.RowPro.Left
            F14.TabProgBar.Left = F14.StartButton.Left
            F14.TabProgBar.Width = F14.Width - 40
            F14.Label3.Left = F14.RowPro.Left
            F14.Show()
        Else
            F14.Visible = False
        End If

        F14.SrcDestLabel.Text = "Source DB:" & SDB & " To Target DB:" & DDB_Renamed
        F14.SrcDestLabel.Refresh()
        ' Lets the newly shown form and its label paint before the synchronous load call starts.
        Application.DoEvents()

        If MainFlag = True Then
            ' Script sessions go to StartLoadingSQL, using the output file name from
            ' SQLDumpSessions. For all other sessions the target decides: a TEXT target uses
            ' StartLoadFromDB2Text whatever the source, and any other target uses StartLoading.
            If Not (SQLDump) Then


                If SDB = "TEXT" And DDB_Renamed <> "TEXT" Then

                    StartLoading(SesLogFname, F14)
                ElseIf SDB <> "TEXT" And DDB_Renamed = "TEXT" Then
                    StartLoadFromDB2Text(SesLogFname, F14)
                ElseIf SDB = "TEXT" And DDB_Renamed = "TEXT" Then
                    StartLoadFromDB2Text(SesLogFname, F14)
                Else
                    StartLoading(SesLogFname, F14)
                End If
            Else
                StartLoadingSQL(SQLTgt.SQLFName, SesLogFname, F14)

            End If
            ' Once the loader returns, the form can be closed but no longer cancelled.
            F14.FinishButt.Enabled = True
            F14.CNCLButt.Enabled = False
        End If


        Dim RSClass As New DLClass
        RSClass.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        Dim RSCmd As Common.DbCommand = RSClass.GetCommand2

        ' The time format escapes the colon, so the separator is always a literal colon whatever
        ' the culture's time separator is. The date is written as year-month-day. SessionError is
        ' 1 only when SessionFlag was set during the run.
        RSCmd.CommandText = "update sessions set " & "LastRunDate='" & LastRunDatetime.ToString("yyyy-MM-dd") & "',LastRunTime='" & LastRunDatetime.ToString("HH\:mm\:ss") & "',SessionError=" & IIf(SessionFlag, "1", "0") & " where sessionid=" & SesCode

        RSCmd.ExecuteNonQuery()
        ' Runs only after a database-target run, meaning not TEXT and not a script, with MainFlag
        ' still True. Each FirstDLTabs entry marked CREATED gets TableExists=1 and an empty
        ' FirstTimeLoadOpt, so the next LoadTabInfo reads those tables with those values.
        If DDB_Renamed <> "TEXT" And MainFlag = True And SQLDump = False Then
            Dim I As Integer
            For I = 0 To UBound(FirstDLTabs)
                If FirstDLTabs(I).FirstTimeLoadOpt = "CREATED" Then
                    RSCmd.CommandText = "Update dltabs set TableExists=1,FirstTimeLoadOpt='' where dltabs.SessionId=" & SesCode & " and dltabs.tabid=" & CInt(FirstDLTabs(I).TabId)
                    RSCmd.ExecuteNonQuery()
                End If
            Next
        End If
        RSCmd.Dispose()
        RSClass.CloseConnection()

        Exit Sub

errhand:
        ' Appends to DataLoader.log in DLLogFolder, and the StreamWriter creates the file if it
        ' does not exist.
        Dim sw As New StreamWriter(DLLogFolder & "\DataLoader.log", True)


        sw.WriteLine("Error Occurred in Running Session ID:" & SesCode & vbCrLf)
        sw.WriteLine(Err.Description)
        sw.Close()

        If DLShowOutput Then MsgBox("Error Occurred in running Session ID:" & SesCode & vbCrLf & Err.Description)
        ' Both objects are still Nothing when the error came before the repository update, so
        ' these checks skip them.
        If Not (RSCmd Is Nothing) Then
            RSCmd.Dispose()
        End If
        If Not (RSClass Is Nothing) Then
            RSClass.CloseConnection()
        End If
    End Sub

    ''' <summary>
    ''' Reads the session's sessions row into module and shared globals. A missing row only clears
    ''' MainFlag. A script session (IsTgtSQLDump=Y) whose SQLDumpSessions row is missing also clears
    ''' it.
    ''' </summary>
    Sub LoadSessInfo(ByVal SesCode As Integer)


        Dim RSClass As New DLClass
        RSClass.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        Dim RSRdr As Common.DbDataReader

        RSRdr = RSClass.GetReader("select count(*) from sessions where sessionid=" & SesCode)

        RSRdr.Read()
        ' A zero count leaves this reader open; the IsClosed check at the end of the sub closes
        ' it.
        If RSRdr(0) <= 0 Then
            MainFlag = False
        Else

            RSRdr.Close()
            RSRdr = RSClass.GetReader("select * from sessions where sessionid=" & SesCode)
            RSRdr.Read()

            SConn = RSRdr("SourceConnStr")

            DConn = RSRdr("TargetConnStr")

            SDB = RSRdr("SourceDBName")
            DDB_Renamed = RSRdr("TargetDBName")
            SrcVFPDirDBC = IIf(IsDBNull(RSRdr("SourceType")), "", RSRdr("SourceType"))
            ' TargetType serves two purposes. For an MSSQL target it holds the version, with Below
            ' 2005 when NULL; for any other target it becomes VFPDirDBC, with an empty string when
            ' NULL.
            If DDB_Renamed = "MSSQL" Then
                MSSQLDestVer = IIf(IsDBNull(RSRdr("TargetType")), "Below 2005", RSRdr("TargetType"))

            Else

                VFPDirDBC = IIf(IsDBNull(RSRdr("TargetType")), "", RSRdr("TargetType"))
            End If

            SrcDBFPath = RSRdr("SrcDBFPath")
            DBFPath = RSRdr("DBFPath")

            ' The same logfilename value is stored again at SessionLogFname, giving the module's
            ' copy and the shared one the same text.
            SesLogFname = IIf(IsDBNull(RSRdr("logfilename")), "", RSRdr("logfilename"))

            SesName = RSRdr("SessionName")

            SessionLogFname = IIf(IsDBNull(RSRdr("logfilename")), "", RSRdr("logfilename"))
            SessionName = RSRdr("SessionName")
            SessionID = RSRdr("SessionID")
            FPattern = RSRdr("FPattern")
            FRename = RSRdr("FRename")
            FolderName_V = RSRdr("FolderName")
            MSSQL_BulkMode = RSRdr("MSSQL_Bulk")
            MSSQL_CodePage = RSRdr("MSSQL_CodePage")
            MSSQL_WorkDir = RSRdr("MSSQL_WorkDir")
            ' NULL defaults here are N for MSSQLIdIns and Y for MySQL_Bulk. Columns read without
            ' an IsDBNull check, such as the MSSQL settings above, must hold a value, or the
            ' assignment raises a cast error.
            EnableMSSQLIdIns = IIf(IsDBNull(RSRdr("MSSQLIdIns")), "N", RSRdr("MSSQLIdIns"))
            MySQL_BulkMode = IIf(IsDBNull(RSRdr("MySQL_Bulk")), "Y", RSRdr("MySQL_Bulk"))
            SConnType = RSRdr("SconnType")
            DConnType = RSRdr("DConnType")
            DLR_DLRowBatchSize = RSRdr("RowBatchSize")

            DLR_DefTimeOut = IIf(IsDBNull(RSRdr("DefCmdTimeout")), 600, RSRdr("DefCmdTimeout"))

            MySQLDestDB = RSRdr("MySQLDestDBName")
            ' Bulk flags are upper-cased, so y and Y both count. A missing value means N (If, unlike
            ' IIf, does not pass a NULL to UCase).
            UseOraBulkMode = If(IsDBNull(RSRdr("Ora_Bulk")), "N", UCase(RSRdr("Ora_Bulk")))

            UseMySQLBulkMode = If(IsDBNull(RSRdr("MySQL_BulkLoad")), "N", UCase(RSRdr("MySQL_BulkLoad")))
            ' Foreign-key checking defaults to 1 when the column is NULL.
            MySQLFKCheck = IIf(IsDBNull(RSRdr("MySQL_FKChecking")), 1, RSRdr("MySQL_FKChecking"))

            ' Only Y marks a script session; NULL or any other value leaves SQLDump False.
            If IsDBNull(RSRdr("IsTgtSQLDump")) Then
                SQLDump = False
            ElseIf RSRdr("IsTgtSQLDump") = "Y" Then
                SQLDump = True
            Else
                SQLDump = False
            End If

            ' Script settings come from SQLDumpSessions. Its Y/N columns become Booleans that are
            ' True only for Y.
            If SQLDump Then
                Dim RSSQLSess As Common.DbDataReader
                Dim RS2 As Boolean
                RSSQLSess = RSClass.GetReader("select * from SQLDumpSessions where sessionid=" & SesCode)
                RS2 = RSSQLSess.Read()
                If RS2 = False Then
                    MainFlag = False
                Else
                    SQLTgt.SQLFName = RSSQLSess("sqlfname")
                    SQLTgt.SQLFNameOpt = RSSQLSess("sqlfnameopt")
                    SQLTgt.InsertComments = IIf(RSSQLSess("insertcomments") = "Y", True, False)
                    SQLTgt.LineBreak = RSSQLSess("linebreak")
                    SQLTgt.CreateDatabase = IIf(RSSQLSess("CreateDatabase") = "Y", True, False)
                    SQLTgt.MySQLBulkInsert = IIf(RSSQLSess("mysqlbulkinsert") = "Y", True, False)
                    SQLTgt.MySQLDBName = RSSQLSess("mysqldbname")
                    SQLTgt.MySQLTargetCharSet = RSSQLSess("mysqltargetcharset")
                    SQLTgt.MySQLTargetDBEngine = RSSQLSess("mysqltargetdbengine")
                    SQLTgt.MySQLVersion = RSSQLSess("mysqlversion")

                End If
                If Not (RSSQLSess.IsClosed) Then
                    RSSQLSess.Close()
                End If
            End If

            ' Read for every found session, script or not; both values default to D when NULL.
            TruncDel = IIf(IsDBNull(RSRdr("TruncDel")), "D", RSRdr("TruncDel"))
            SaveErrRows = IIf(IsDBNull(RSRdr("SaveErrRows")), "D", RSRdr("SaveErrRows"))
        End If
        ' Closes whichever reader is still open, either the count reader or the row reader.
        If Not (RSRdr.IsClosed) Then
            RSRdr.Close()
        End If

        RSClass.CloseConnection()
    End Sub


    ''' <summary>
    ''' Builds STabs for the source side and DTabs for the target side, with one entry per dltabs
    ''' row of the session. For TEXTPOLL sources it then widens both arrays to cover every matching
    ''' file.
    ''' </summary>
    Sub LoadTabInfo(ByVal SesCode As Integer)
        Dim I As Integer

        Dim RSClass As New DLClass

        RSClass.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        Dim RSRdr As Common.DbDataReader

        RSRdr = RSClass.GetReader("select count(*) from dltabs where sessionid=" & SesCode)


        RSRdr.Read()
        If RSRdr(0) = 0 Then
            MainFlag = False
        Else

            ReDim STabs(CInt(RSRdr(0)) - 1)
            ReDim DTabs(CInt(RSRdr(0)) - 1)

            RSRdr.Close()
            RSRdr = RSClass.GetReader("select * from dltabs where sessionid=" & SesCode)

            For I = 0 To UBound(STabs)
                RSRdr.Read()
                STabs(I).TabId = RSRdr("TabId")
                STabs(I).TableName = RSRdr("SourceTableName")
                STabs(I).OwnName = IIf(IsDBNull(RSRdr("SourceOwnerName")), "", RSRdr("SourceOwnerName"))
                STabs(I).TableExists = RSRdr("TableExists")
                ' Doubled single quotes are collapsed only in the source where clause. For
                ' example, stored name=''A'' becomes name='A', while DTabs keeps the stored text.
                STabs(I).WhereCond = Replace(RSRdr("WhereCond"), Chr(39) & Chr(39), Chr(39))
                STabs(I).LoadOpt = RSRdr("LoadOption")
                STabs(I).FirstTimeLoadOpt = IIf(IsDBNull(RSRdr("FirstTimeLoadOpt")), "", RSRdr("FirstTimeLoadOpt"))
                STabs(I).ErrAllowed = IIf(IsDBNull(RSRdr("ErrAllowed")), 100, RSRdr("ErrAllowed"))

                ' DelimChar, ColHeader and TextQualifier are kept per table. The other text
                ' settings are module-wide, so when there are several rows the last row's values
                ' are the ones that remain.
                If SDB = "TEXT" Or SDB = "TEXTPOLL" Then
                    TrimTname = IIf(IsDBNull(RSRdr("TrimTname")), "", RSRdr("TrimTname"))
                    FileName = IIf(IsDBNull(RSRdr("FileName")), "", RSRdr("FileName"))
                    SFormat = RSRdr("SFormat")
                    STabs(I).DelimChar = SFormat
                    ' TextQ turns DQ into a double quote and a stored ' into a single quote; any
                    ' other value is used as stored. TextQualifier keeps the raw code, which is
                    ' what the Schema.ini writer checks.
                    If IsDBNull(RSRdr("TextQ")) Then
                        TextQ = ""
                    Else
                        If RSRdr("TextQ") = "DQ" Then
                            TextQ = Chr(34)
                        ElseIf RSRdr("TextQ") = "'" Then
                            TextQ = "'"
                        Else
                            TextQ = RSRdr("TextQ")
                        End If
                    End If

                    SFirstColLine = IIf(RSRdr("SFirstColLine") = 1, True, False)

                    STabs(I).ColHeader = RSRdr("SFirstColLine")
                    STabs(I).TextQualifier = IIf(IsDBNull(RSRdr("TextQ")), "", RSRdr("TextQ"))

                End If
                ' Target text settings are also module-wide. DTextQ maps DQ and SQ to the matching
                ' quote characters.
                If DDB_Renamed = "TEXT" Then

                    DFormat = IIf(IsDBNull(RSRdr("DFormat")), "", RSRdr("DFormat"))
                    TextDirDest = IIf(IsDBNull(RSRdr("TextDirDest")), "", RSRdr("TextDirDest"))
                    FileFormat = IIf(IsDBNull(RSRdr("FileFormat")), "", RSRdr("FileFormat"))
                    FileExt = IIf(IsDBNull(RSRdr("FileExt")), "", RSRdr("FileExt"))
                    DFirstColLine = IIf(RSRdr("DFirstColLine") = 1, True, False)
                    If IsDBNull(RSRdr("DTextQ")) Then
                        DTextQ = ""
                    Else
                        If RSRdr("DTextQ") = "DQ" Then
                            DTextQ = Chr(34)
                        ElseIf RSRdr("DTextQ") = "SQ" Then
                            DTextQ = "'"
                        Else
                            DTextQ = IIf(IsDBNull(RSRdr("DTextQ")), "", RSRdr("DTextQ"))
                        End If
                    End If

                End If
                ' Up to four source/target column name pairs, each empty when NULL.
                STabs(I).SCName1 = IIf(IsDBNull(RSRdr("SCName1")), "", RSRdr("SCName1"))
                STabs(I).DCName1 = IIf(IsDBNull(RSRdr("DCName1")), "", RSRdr("DCName1"))

                STabs(I).SCName2 = IIf(IsDBNull(RSRdr("SCName2")), "", RSRdr("SCName2"))
                STabs(I).DCName2 = IIf(IsDBNull(RSRdr("DCName2")), "", RSRdr("DCName2"))

                STabs(I).SCName3 = IIf(IsDBNull(RSRdr("SCName3")), "", RSRdr("SCName3"))
                STabs(I).DCName3 = IIf(IsDBNull(RSRdr("DCName3")), "", RSRdr("DCName3"))

                STabs(I).SCName4 = IIf(IsDBNull(RSRdr("SCName4")), "", RSRdr("SCName4"))
                STabs(I).DCName4 = IIf(IsDBNull(RSRdr("DCName4")), "", RSRdr("DCName4"))

                ' The Y/N options default to N and ErrAllowed defaults to 100.
                STabs(I).JustUpdate = IIf(IsDBNull(RSRdr("JustUpdate")), "N", RSRdr("JustUpdate"))
                STabs(I).DelRows = IIf(IsDBNull(RSRdr("DelRows")), "N", RSRdr("DelRows"))
                STabs(I).ImpCons = IIf(IsDBNull(RSRdr("ImpCons")), "N", RSRdr("ImpCons"))
                STabs(I).ImpInd = IIf(IsDBNull(RSRdr("ImpInd")), "N", RSRdr("ImpInd"))
                STabs(I).ImpDefVal = IIf(IsDBNull(RSRdr("ImpDefVal")), "N", RSRdr("ImpDefVal"))
                STabs(I).ErrAllowed = IIf(IsDBNull(RSRdr("ErrAllowed")), 100, RSRdr("ErrAllowed"))

            Next
            RSRdr.Close()
            RSRdr = RSClass.GetReader("select * from dltabs where sessionid=" & SesCode)
            For I = 0 To UBound(DTabs)
                RSRdr.Read()
                DTabs(I).TabId = RSRdr("TabId")
                DTabs(I).TableName = RSRdr("DestTableName")
                DTabs(I).OwnName = RSRdr("DestOwnerName")
                DTabs(I).TableExists = RSRdr("TableExists")
                DTabs(I).WhereCond = RSRdr("WhereCond")
                DTabs(I).LoadOpt = RSRdr("LoadOption")
                DTabs(I).FirstTimeLoadOpt = IIf(IsDBNull(RSRdr("FirstTimeLoadOpt")), "", RSRdr("FirstTimeLoadOpt"))
            Next
        End If
        RSRdr.Close()
        RSClass.CloseConnection()

        ' Runs after the connection is closed. It renames STabs(0) to the first matching file and
        ' appends entries for the remaining files.
        If SDB = "TEXTPOLL" Then
            LoadSTabsWithFnames(SesCode)
        End If

    End Sub

    ''' <summary>
    ''' Expands a TEXTPOLL session's table entry into one table per file in FolderName_V that
    ''' matches FPattern. Example: if Dir returns a.csv, b.csv and c.csv, STabs(0) becomes a.csv
    ''' with its dltabs TabId, and entries 1 and 2 are added with TabId 1 and 2. Each file gets its
    ''' own Schema.ini section.
    ''' </summary>
    Private Sub LoadSTabsWithFnames(ByVal SesCode As Integer)
        Dim A As Boolean
        Dim TVal As String
        Dim I As Integer
        Dim sw As StreamWriter
        ' Starts the Dir enumeration that the argument-less Dir() calls in the loop continue. Any
        ' other Dir call with a pattern in between would restart it.
        TVal = Dir(FolderName_V & "\" & FPattern)

        If Len(TVal) = 0 Then
            If DLShowOutput Then MsgBox("No Files Found Matching the Pattern:" & FPattern & " in Folder:" & FolderName_V)
            MainFlag = False
        Else
            A = True
            STabs(0).TableName = TVal
            ' Appends to Schema.ini in the polled folder, keeping existing sections, and adds a
            ' backslash only when the folder path lacks one.
            sw = New StreamWriter(FolderName_V & IIf(Microsoft.VisualBasic.Right(FolderName_V, 1) <> "\", "\", "") & "Schema.ini", True)
            sw.WriteLine(vbCrLf)
            sw.WriteLine("[" & STabs(0).TableName & "]")
            ' A comma maps to CSVDelimited, a tab to TabDelimited, and any other delimiter to
            ' Delimited(c).
            If STabs(0).DelimChar = "," Then
                sw.WriteLine("Format=CSVDelimited")

            ElseIf STabs(0).DelimChar = vbTab Then
                sw.WriteLine("Format=TabDelimited")
            Else
                sw.WriteLine("Format=Delimited(" & STabs(0).DelimChar & ")")
            End If

            sw.WriteLine("ColNameHeader=" & IIf(STabs(0).ColHeader = 1, "True", "False"))
            ' DQ writes no TextDelimiter line at all. SQ writes a single quote, an empty value
            ' writes an empty delimiter, and anything else is written as stored.
            If STabs(0).TextQualifier = "DQ" Then

            ElseIf STabs(0).TextQualifier = "SQ" Then
                sw.WriteLine("TextDelimiter=""'""")
            ElseIf Len(STabs(0).TextQualifier) = 0 Then
                sw.WriteLine("TextDelimiter=""""")
            Else
                sw.WriteLine("TextDelimiter=""" & STabs(0).TextQualifier & """")
            End If
            sw.WriteLine("MaxScanRows=10")
            sw.Close()
            I = 1
            Dim RSClass As New DLClass
            RSClass.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
            ' Only this first dltabs row is read, and every extra file copies its settings.
            Dim RSRdr As Common.DbDataReader = RSClass.GetReader("select * from dltabs where sessionid=" & SesCode)

            RSRdr.Read()
            While A = True

                ' An empty result ends the enumeration and clears A, which stops the loop.
                TVal = Dir()
                If TVal <> "" Then
                    ' Both arrays grow by one so that STabs(I) and DTabs(I) stay paired. TabId is
                    ' the array index, not a dltabs id.
                    ReDim Preserve STabs(I)
                    ReDim Preserve DTabs(I)
                    STabs(I).TabId = I
                    STabs(I).TableName = TVal
                    STabs(I).OwnName = RSRdr("SourceOwnerName")
                    STabs(I).TableExists = RSRdr("TableExists")
                    STabs(I).WhereCond = RSRdr("WhereCond")
                    STabs(I).LoadOpt = RSRdr("LoadOption")
                    STabs(I).FirstTimeLoadOpt = IIf(IsDBNull(RSRdr("FirstTimeLoadOpt")), "", RSRdr("FirstTimeLoadOpt"))

                    STabs(I).ErrAllowed = IIf(IsDBNull(RSRdr("ErrAllowed")), 100, RSRdr("ErrAllowed"))


                    TrimTname = IIf(IsDBNull(RSRdr("TrimTname")), "", RSRdr("TrimTname"))
                    FileName = IIf(IsDBNull(RSRdr("FileName")), "", RSRdr("FileName"))
                    SFormat = RSRdr("SFormat")
                    STabs(I).DelimChar = SFormat
                    STabs(I).TextQualifier = IIf(IsDBNull(RSRdr("TextQ")), "", RSRdr("TextQ"))
                    If IsDBNull(RSRdr("TextQ")) Then
                        TextQ = ""
                    ElseIf RSRdr("TextQ") = "DQ" Then
                        TextQ = Chr(34)
                    ElseIf RSRdr("TextQ") = "'" Then
                        TextQ = "'"
                    Else
                        TextQ = RSRdr("TextQ")
                    End If

                    SFirstColLine = IIf(RSRdr("SFirstColLine") = 1, True, False)

                    STabs(I).ColHeader = RSRdr("SFirstColLine")

                    If DDB_Renamed = "TEXT" Then
                        DFormat = IIf(IsDBNull(RSRdr("DFormat")), "", RSRdr("DFormat"))
                        TextDirDest = IIf(IsDBNull(RSRdr("TextDirDest")), "", RSRdr("TextDirDest"))
                        FileFormat = IIf(IsDBNull(RSRdr("FileFormat")), "", RSRdr("FileFormat"))
                        FileExt = IIf(IsDBNull(RSRdr("FileExt")), "", RSRdr("FileExt"))
                        DFirstColLine = IIf(RSRdr("DFirstColLine") = 1, True, False)
                        If IsDBNull(RSRdr("DTextQ")) Then
                            DTextQ = ""
                        Else
                            If RSRdr("DTextQ") = "DQ" Then
                                DTextQ = Chr(34)
                            ElseIf RSRdr("DTextQ") = "SQ" Then
                                DTextQ = "'"
                            Else
                                DTextQ = RSRdr("DTextQ")
                            End If
                        End If

                    End If


                    DTabs(I).TabId = I
                    DTabs(I).TableName = RSRdr("DestTableName")
                    DTabs(I).OwnName = RSRdr("DestOwnerName")
                    DTabs(I).TableExists = RSRdr("TableExists")
                    DTabs(I).WhereCond = RSRdr("WhereCond")
                    DTabs(I).LoadOpt = RSRdr("LoadOption")
                    DTabs(I).FirstTimeLoadOpt = IIf(IsDBNull(RSRdr("FirstTimeLoadOpt")), "", RSRdr("FirstTimeLoadOpt"))

                    ' Writes the same kind of Schema.ini section as for the first file, this time
                    ' for the current file.
                    sw = New StreamWriter(FolderName_V & IIf(Microsoft.VisualBasic.Right(FolderName_V, 1) <> "\", "\", "") & "Schema.ini", True)
                    sw.WriteLine(vbCrLf)
                    sw.WriteLine("[" & STabs(I).TableName & "]")
                    If STabs(I).DelimChar = "," Then
                        sw.WriteLine("Format=CSVDelimited")

                    ElseIf STabs(I).DelimChar = vbTab Then
                        sw.WriteLine("Format=TabDelimited")
                    Else
                        sw.WriteLine("Format=Delimited(" & STabs(I).DelimChar & ")")
                    End If

                    sw.WriteLine("ColNameHeader=" & IIf(STabs(I).ColHeader = 1, "True", "False"))
                    If STabs(I).TextQualifier = "DQ" Then

                    ElseIf STabs(I).TextQualifier = "SQ" Then
                        sw.WriteLine("TextDelimiter=""'""")
                    ElseIf Len(STabs(I).TextQualifier) = 0 Then
                        sw.WriteLine("TextDelimiter=""""")
                    Else
                        sw.WriteLine("TextDelimiter=""" & STabs(I).TextQualifier & """")
                    End If
                    sw.WriteLine("MaxScanRows=10")
                    sw.Close()
                    I = I + 1
                Else
                    A = False
                End If


            End While
            RSRdr.Close()
            RSClass.CloseConnection()
        End If
    End Sub


    ''' <summary>
    ''' Fills SDCols from the session's SrcDCols rows. For TEXTPOLL sessions it then appends a copy
    ''' of the columns for each extra file found by LoadSTabsWithFnames.
    ''' </summary>
    Sub LoadColInfo(ByVal SesCode As Integer)


        Dim I, J As Integer
        Dim RSClass As New DLClass
        Dim RSRdr As Common.DbDataReader
        RSClass.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        RSRdr = RSClass.GetReader("select count(*) from SrcDCols where sessionid=" & SesCode)

        RSRdr.Read()

        If RSRdr(0) = 0 Then
            MainFlag = False
        Else
            ' One entry per row. The ordered select keeps each table's columns together and in
            ' cpos order.
            ReDim SDCols(RSRdr(0) - 1)
            RSRdr.Close()
            RSRdr = RSClass.GetReader("select * from SrcDCols where sessionid=" & SesCode & " order by sessionid,tabid,cpos")

            For J = 0 To UBound(SDCols)
                RSRdr.Read()
                SDCols(J).TabId = RSRdr("TabId")
                SDCols(J).TName = IIf(IsDBNull(RSRdr("TName")), "", RSRdr("TName"))
                SDCols(J).SCName = RSRdr("SCName")
                SDCols(J).SCCount = RSRdr("SCCount")
                SDCols(J).SDtype = RSRdr("SDtype")
                SDCols(J).SWidth = RSRdr("SWidth")
                SDCols(J).SScale = RSRdr("SScale")
                SDCols(J).SOrgDtype = RSRdr("SOrgDtype")
                SDCols(J).GenericDatatype = RSRdr("GenericDatatype")
                SDCols(J).DCName = RSRdr("DCName")
                SDCols(J).DCCount = RSRdr("DCCount")
                SDCols(J).DDType = RSRdr("DDType")
                SDCols(J).DWidth = RSRdr("DWidth")
                SDCols(J).DScale = RSRdr("DScale")
                SDCols(J).Pos = RSRdr("Pos")
                SDCols(J).CPos = RSRdr("CPos")
                SDCols(J).Ignore = RSRdr("ignor")
                SDCols(J).SSelected = RSRdr("SSelected")
            Next
        End If
        RSRdr.Close()

        If SDB = "TEXTPOLL" Then

            ' Starts at 1 because STabs(0) is the table from dltabs, whose columns were loaded
            ' above. Like those, the columns carry the file name before its first dot.
            For I = 1 To UBound(STabs)
                LoadColInfo_For_TEXTPOLL(SesCode, STabs(I).TabId, Split(STabs(I).TableName, ".")(0))
            Next

        End If
        RSClass.CloseConnection()


    End Sub

    ''' <summary>
    ''' Appends a copy of every SrcDCols row of the session, not only one table's rows, and tags
    ''' each copy with the given TabId and TabName.
    ''' </summary>
    Private Sub LoadColInfo_For_TEXTPOLL(ByVal SesCode As Integer, ByVal TabId As Integer, ByVal TabName As String)


        Dim I, J As Integer
        Dim RSClass As New DLClass
        Dim RSRdr As Common.DbDataReader
        RSClass.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        RSRdr = RSClass.GetReader("select count(*) from SrcDCols where sessionid=" & SesCode)

        RSRdr.Read()

        If RSRdr(0) = 0 Then
            MainFlag = False
        Else
            I = UBound(SDCols) + 1

            ReDim Preserve SDCols(UBound(SDCols) + 1 + (RSRdr(0) - 1))
            RSRdr.Close()
            ' This select returns the same rows the count query counted, so there is one Read for
            ' each new slot.
            RSRdr = RSClass.GetReader("select * from SrcDCols where sessionid=" & SesCode)


            For J = I To UBound(SDCols)
                RSRdr.Read()
                SDCols(J).TabId = TabId
                SDCols(J).TName = IIf(IsDBNull(TabName), "", TabName)
                SDCols(J).SCName = RSRdr("SCName")
                SDCols(J).SCCount = RSRdr("SCCount")
                SDCols(J).SDtype = RSRdr("SDtype")
                SDCols(J).SWidth = RSRdr("SWidth")
                SDCols(J).SScale = RSRdr("SScale")
                SDCols(J).SOrgDtype = RSRdr("SOrgDtype")
                SDCols(J).DCName = RSRdr("DCName")
                SDCols(J).DCCount = RSRdr("DCCount")
                SDCols(J).DDType = RSRdr("DDType")
                SDCols(J).DWidth = RSRdr("DWidth")
                SDCols(J).DScale = RSRdr("DScale")
                SDCols(J).Pos = RSRdr("Pos")
                SDCols(J).CPos = RSRdr("CPos")
                SDCols(J).Ignore = RSRdr("ignor")
                SDCols(J).SSelected = RSRdr("SSelected")
            Next
        End If
        RSRdr.Close()
        RSClass.CloseConnection()


    End Sub
End Module
