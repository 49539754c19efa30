''' <summary>
''' The rules that the joined names and the added declarations carry: one target-kind variable for
''' the wizard and a saved session, Form1's option indexes, the source's key columns, and the VB6
''' formats of the program's own patterns.
''' </summary>
Public Class DeclarationsTests
    ' A saved session's target kind, as LoadSessInfo reads it, is the one the loaders' checks use.
    <Fact>
    Public Sub SavedSessionTargetKindReachesTheMappingRules()
        Env.AfterLicence()
        Env.InstallRepo()
        Dim Rep As New DLClass
        Rep.OpenConnection(RepConnection, "SQLCE")
        Dim Cmd As IDbCommand = Rep.GetCommand("insert into sessions (SessionName, SourceDBName, TargetDBName, SourceConnStr, TargetConnStr, SConnType, DConnType, TargetType, SrcDBFPath, DBFPath, FPattern, FRename, FolderName, MSSQL_Bulk, MSSQL_CodePage, MSSQL_WorkDir, RowBatchSize, MySQLDestDBName, Ora_Bulk, MySQL_BulkLoad) values (@n, 'MySQL', 'FOXPRO', 's', 'd', 'MYSQLNET', 'OLEDB', 'DIR', '', '', '', '', '', 'N', 'ACP', '', 100, '', 'N', 'N')")
        Dim P As IDbDataParameter = Cmd.CreateParameter()
        P.ParameterName = "@n"
        P.Value = "declarations test"
        Cmd.Parameters.Add(P)
        Cmd.ExecuteNonQuery()
        Dim Id As Integer = Rep.GetCommand("select max(SessionID) from sessions").ExecuteScalar()
        Rep.CloseConnection()

        DDB_Renamed = "MySQL"
        RunScheduleSession.LoadSessInfo(Id)

        Assert.Equal("FOXPRO", DDB_Renamed)
        Assert.Contains("Col. Name Length must be <= 10", MapValidation.ValidateMapping("c", "a_long_column_name", "VARCHAR", "CHARACTER", 10, 10, 0, 0))
        DDB_Renamed = "MySQL"
        Assert.DoesNotContain("Col. Name Length", MapValidation.ValidateMapping("c", "a_long_column_name", "VARCHAR", "CHARACTER", 10, 10, 0, 0))
    End Sub

    ' The edition's database numbers name Form1's option buttons of the same kind.
    <Fact>
    Public Sub DatabaseNumbersIndexForm1sOptions()
        Dim Names As New List(Of String)
        UI.Run(Sub()
                   Dim F As New Form1
                   For N As Short = 1 To 7
                       Dim Ss As String = ""
                       Names.Add(F.SOpt(GetDBFromNum(N, Ss)).Text & "=" & Ss)
                   Next
                   F.Dispose()
               End Sub)
        Assert.Equal({"MySQL=MYSQL", "MS SQL Server=MSSQL", "MS Access=ACCESS", "Oracle=ORACLE", "Foxpro/DBF Files=FOXPRO", "CSV/Text=CSV", "CSV/Text (Folder Polling)=TEXTPOLL"}, Names)
    End Sub

    ' An individual edition with an MS SQL target (database 4) shows Form1's MS SQL script option.
    <Fact>
    Public Sub IndividualEditionShowsMSSQLScriptOption()
        Dim Shown As Boolean
        UI.Run(Sub()
                   Env.AfterLicence()
                   IsIndEdition = True
                   SrcNum = 3
                   TgtNum = 4
                   Wizard.F.MDIForm1.Show()
                   Wizard.F.MDIForm1.mCreateNewSes.PerformClick()
                   Shown = Wizard.F.Form1.DOpt(5).Visible
               End Sub)
        Env.AfterLicence()
        Assert.True(Shown)
    End Sub

    ' The key columns of a MySQL source table, in the table's column order.
    <Fact>
    Public Sub PrimaryKeyColumnsOfAMySQLTable()
        Env.AfterLicence()
        Env.MyExec("dlt_decl", "DROP TABLE IF EXISTS orderlines", "DROP TABLE IF EXISTS nokey",
                   "CREATE TABLE orderlines (note varchar(10), orderno int NOT NULL, lineno int NOT NULL, PRIMARY KEY (orderno, lineno))",
                   "CREATE TABLE nokey (a int)")
        SDB = "MySQL"
        SConnType = "MYSQLNET"
        SConn = Env.MyConnStr("dlt_decl")
        Assert.Equal("orderno,lineno", GetPriKeyCols("orderlines", ""))
        Assert.Equal("", GetPriKeyCols("nokey", ""))
        Assert.Equal("", GetPriKeyCols("no_such_table", ""))
        Env.MyExec("", "DROP DATABASE dlt_decl")
    End Sub

    ' The run times and renamed files use VB6 patterns: "00" pads, mm after hh is minutes.
    <Fact>
    Public Sub ProgramsOwnFormatPatterns()
        Assert.Equal("01", MyTime("H", #10:00:00 AM#, #11:07:05 AM#))
        Assert.Equal("07", MyTime("N", #10:00:00 AM#, #11:07:05 AM#))
        Assert.Equal("05", MyTime("S", #10:00:00 AM#, #11:07:05 AM#))
        Assert.Equal("23", MyTime("H", #11:00:00 PM#, #10:00:00 PM#))
        Assert.Equal("03-07-2024 14:05:09", Microsoft.VisualBasic.Compatibility.VB6.Format(#3/7/2024 2:05:09 PM#, "mm-dd-yyyy hh:nn:ss"))
        Assert.Equal("07_Mar_24_14_5_09", Microsoft.VisualBasic.Compatibility.VB6.Format(#3/7/2024 2:05:09 PM#, "dd_mmm_yy_hh_m_ss"))
    End Sub

    ' A polling session's table stored with no text qualifier (NULL) and two matching files: each
    ' file gets its table entry, with an empty qualifier.
    <Fact>
    Public Sub PollingTableWithNullQualifierTakesEveryFile()
        Env.AfterLicence()
        Env.InstallRepo()
        Dim Folder As String = TextAndScriptTests.NewFolder("dlt_fix3_poll")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "a.csv"), "id" & vbLf & "1")
        IO.File.WriteAllText(IO.Path.Combine(Folder, "b.csv"), "id" & vbLf & "2")
        Dim Rep As New DLClass
        Rep.OpenConnection(RepConnection, "SQLCE")
        Dim Cmd As IDbCommand = Rep.GetCommand("insert into sessions (SessionName, SourceDBName, TargetDBName, SourceConnStr, TargetConnStr, SConnType, DConnType, SrcDBFPath, DBFPath, FPattern, FRename, FolderName, MSSQL_Bulk, MSSQL_CodePage, MSSQL_WorkDir, RowBatchSize, MySQLDestDBName) values ('polling test', 'TEXTPOLL', 'MySQL', 's', 'd', 'OLEDB', 'MYSQLNET', '', '', '*.csv', '', @f, 'N', 'ACP', '', 100, '')")
        Dim P As IDbDataParameter = Cmd.CreateParameter()
        P.ParameterName = "@f"
        P.Value = Folder
        Cmd.Parameters.Add(P)
        Cmd.ExecuteNonQuery()
        Dim Id As Integer = Rep.GetCommand("select max(SessionID) from sessions").ExecuteScalar()
        Cmd = Rep.GetCommand("insert into dltabs (SessionID, TabId, SourceTableName, SourceOwnerName, DestTableName, DestOwnerName, TableExists, WhereCond, LoadOption, SFormat, TextQ, SFirstColLine) values (@id, 1, 'a.csv', '', 'polled', '', 0, '', 'APPEND', ',', NULL, 1)")
        P = Cmd.CreateParameter()
        P.ParameterName = "@id"
        P.Value = Id
        Cmd.Parameters.Add(P)
        Cmd.ExecuteNonQuery()
        Rep.CloseConnection()
        SavedSessions.Saved.Add(Id)

        RunScheduleSession.LoadSessInfo(Id)
        RunScheduleSession.LoadTabInfo(Id)

        SavedSessions.DeleteSaved()
        Assert.Equal(1, UBound(STabs))
        Assert.Equal("", STabs(1).TextQualifier)
    End Sub
End Class
