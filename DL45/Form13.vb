Option Strict Off
Option Explicit On
''' <summary>
''' Last wizard step after Form4 or Form4SQL: takes the session's name and log file, saves the
''' session in the repository and opens Form14 to run it. The rows written are the ones
''' RunScheduleSession.LoadSessInfo, LoadTabInfo and LoadColInfo read back, in their codes.
''' </summary>
Friend Class Form13

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub

    Private Sub Form13_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        ' An edited session shows the name and log file LoadSessInfo read; a new one gets a log
        ' file named after the current time in the log folder.
        If Editing Then
            SesName.Text = SessionName
            LogFName.Text = SessionLogFname
        Else
            LogFName.Text = DLLogFolder & "\DL_" & Now.ToString("yyyyMMdd_HHmmss") & ".log"
        End If
    End Sub

    Private Sub BCKButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKButt.Click
        ' Form4 and Form4SQL were hidden by their Next, so they come back as they were left.
        Me.Hide()
        If SQLDump Then
            Form4SQL.Show()
        Else
            Form4.Show()
        End If
    End Sub

    Private Sub CNCLButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        If MsgBox("Are you sure to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTButt.Click
        If Len(Trim(SesName.Text)) = 0 Then
            MsgBox("Please enter the Session Name", MsgBoxStyle.Critical, "Stop")
            SesName.Focus()
            Exit Sub
        End If
        Try
            ' Module2.StartLoading records the run against FSesId.
            FSesId = SaveSession()
        Catch ex As Exception
            MsgBox("Unable to save the Session" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
        Form14.SesLogFname = LogFName.Text
        Form14.Show()
        ' Closed rather than kept hidden: Form14's Finish closes Form1, Form4 and Form4SQL only, so
        ' a hidden Form13 would show this session's name and log file to the next edited session.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the session row, one dltabs row per STabs/DTabs entry, one srcdcols row per SDCols
    ''' entry and, for a SQL script target, the SQLDumpSessions row; returns the SessionID. An
    ''' edited session keeps its SessionID and DateCreated: its row is updated and its other rows
    ''' are replaced.
    ''' </summary>
    Private Function SaveSession() As Integer
        Dim Rep As New DLClass
        Dim I As Integer
        Dim SesId As Integer
        Dim Sets As String = ""
        Dim Ses() As Object = {"SessionName", Trim(SesName.Text), "SourceDBName", SDB, "TargetDBName", DDB_Renamed,
            "SourceConnStr", SConn, "TargetConnStr", DConn, "SConnType", SConnType, "DConnType", DConnType,
            "SourceType", SrcVFPDirDBC, "TargetType", IIf(DDB_Renamed = "MSSQL", MSSQLDestVer, VFPDirDBC),
            "SrcDBFPath", SrcDBFPath, "DBFPath", DBFPath, "MySQLDestDBName", MySQLDestDB,
            "FolderName", FolderName_V, "FPattern", FPattern, "FRename", FRename, "LogFileName", LogFName.Text,
            "RowBatchSize", GetDLRowBatchSize(), "DefCmdTimeout", GetCmdTimeout(), "TruncDel", My.Settings.TruncDel, "SaveErrRows", SaveErrRows,
            "MSSQL_Bulk", GetMSSQL_Bulk(), "MSSQL_CodePage", GetMSSQL_CodePage(), "MSSQL_WorkDir", GetMSSQL_WorkDir(),
            "MSSQLIdIns", EnableMSSQLIdIns, "MySQL_Bulk", GetMySQL_Bulk(), "MySQL_BulkLoad", UseMySQLBulkMode,
            "MySQL_FKChecking", MySQLFKCheck, "Ora_Bulk", UseOraBulkMode, "IsTgtSQLDump", IIf(SQLDump, "Y", "N")}

        Rep.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        Try
            If Editing Then
                SesId = SessionID
                For I = 0 To UBound(Ses) Step 2
                    Sets = Sets & IIf(I > 0, ",", "") & Ses(I) & "=@" & Ses(I)
                Next
                Exec(Rep, "update sessions set " & Sets & " where SessionID=@SessionID", Ses.Concat({"SessionID", SesId}).ToArray)
                For Each T As String In {"srcdcols", "dltabs", "SQLDumpSessions"}
                    Exec(Rep, "delete from " & T & " where SessionID=@SessionID", {"SessionID", SesId})
                Next
            Else
                Insert(Rep, "sessions", Ses.Concat({"DateCreated", Now}).ToArray)
                ' SessionID is an identity column; the new row holds the highest one.
                Dim Rdr As IDataReader = Rep.GetReader("select max(SessionID) from sessions")
                Rdr.Read()
                SesId = Rdr(0)
                Rdr.Close()
            End If

            ' Codes as LoadTabInfo decodes them: quotes in WhereCond doubled, a double quote as
            ' text qualifier DQ (DTextQ also SQ for a single quote), flags 1 or 0.
            For I = 0 To UBound(STabs)
                With STabs(I)
                    Insert(Rep, "dltabs", "SessionID", SesId, "TabId", .TabId, "SourceTableName", .TableName, "SourceOwnerName", .OwnName,
                        "DestTableName", DTabs(I).TableName, "DestOwnerName", DTabs(I).OwnName, "TableExists", IIf(.TableExists, 1, 0),
                        "WhereCond", Replace(.WhereCond, "'", "''"), "LoadOption", .LoadOpt, "FirstTimeLoadOpt", .FirstTimeLoadOpt,
                        "ErrAllowed", .ErrAllowed, "JustUpdate", .JustUpdate, "DelRows", .DelRows, "ImpCons", .ImpCons, "ImpInd", .ImpInd,
                        "ImpDefVal", .ImpDefVal, "SCName1", .SCName1, "DCName1", .DCName1, "SCName2", .SCName2, "DCName2", .DCName2,
                        "SCName3", .SCName3, "DCName3", .DCName3, "SCName4", .SCName4, "DCName4", .DCName4,
                        "SFormat", .DelimChar, "TextQ", IIf(.TextQualifier = Chr(34), "DQ", .TextQualifier), "SFirstColLine", IIf(.ColHeader = 1, 1, 0),
                        "TextDirDest", TextDirDest, "DFormat", DFormat, "FileFormat", FileFormat, "FileExt", FileExt,
                        "DFirstColLine", IIf(DFirstColLine, 1, 0), "DTextQ", IIf(DTextQ = Chr(34), "DQ", IIf(DTextQ = "'", "SQ", DTextQ)))
                End With
            Next
            For I = 0 To UBound(SDCols)
                With SDCols(I)
                    Insert(Rep, "srcdcols", "SessionID", SesId, "TabId", CInt(.TabId), "TName", .TName, "Pos", .Pos, "CPos", .CPos,
                        "SCName", .SCName, "SCCount", .SCCount, "SDtype", .SDtype, "SWidth", .SWidth, "SScale", .SScale,
                        "SOrgDtype", .SOrgDtype, "GenericDatatype", .GenericDatatype, "DCName", .DCName, "DCCount", .DCCount,
                        "DDType", .DDType, "DWidth", .DWidth, "DScale", .DScale, "Ignor", IIf(.Ignore, 1, 0), "SSelected", IIf(.SSelected = 0, 0, 1))
                End With
            Next
            If SQLDump Then
                With SQLTgt
                    Insert(Rep, "SQLDumpSessions", "SessionID", SesId, "SQLFName", .SQLFName, "SQLFNameOpt", .SQLFNameOpt, "LineBreak", .LineBreak,
                        "InsertComments", IIf(.InsertComments, "Y", "N"), "CreateDatabase", IIf(.CreateDatabase, "Y", "N"),
                        "MySQLBulkInsert", IIf(.MySQLBulkInsert, "Y", "N"), "MySQLDBName", .MySQLDBName,
                        "MySQLTargetCharSet", .MySQLTargetCharSet, "MySQLTargetDBEngine", .MySQLTargetDBEngine, "MySQLVersion", .MySQLVersion)
                End With
            End If
        Finally
            Rep.CloseConnection()
        End Try
        Return SesId
    End Function

    Private Sub Insert(ByVal Rep As DLClass, ByVal Table As String, ByVal ParamArray NV() As Object)
        Dim Cols As String = "", Vals As String = ""
        For I As Integer = 0 To UBound(NV) Step 2
            Cols = Cols & IIf(I > 0, ",", "") & NV(I)
            Vals = Vals & IIf(I > 0, ",@", "@") & NV(I)
        Next
        Exec(Rep, "insert into " & Table & " (" & Cols & ") values (" & Vals & ")", NV)
    End Sub

    ''' <summary>
    ''' Runs Sql with a parameter @Name for each Name, Value pair in NV. Nothing goes as "", since
    ''' the loaders read most columns without a null check.
    ''' </summary>
    Private Sub Exec(ByVal Rep As DLClass, ByVal Sql As String, ByVal NV() As Object)
        Dim Cmd As IDbCommand = Rep.GetCommand(Sql)
        For I As Integer = 0 To UBound(NV) Step 2
            Dim P As IDbDataParameter = Cmd.CreateParameter()
            P.ParameterName = "@" & NV(I)
            P.Value = If(NV(I + 1), "")
            Cmd.Parameters.Add(P)
        Next
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub
End Class
