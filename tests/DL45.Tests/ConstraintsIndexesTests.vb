Imports DL45.My

' Constraints and indexes after a MySQL to MySQL session (Form4 or Form4SQL, then Form14's Start),
' with the load options' defaults ConsOpt / IndOpt as SettingsFrm leaves them.
Public Class ConstraintsIndexesTests
    Implements IDisposable
    Const Src As String = "dlt_consind_src"
    Const Dst As String = "dlt_consind_dst"

    Private Sub MakeSource()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst, "CREATE DATABASE " & Dst)
        Env.MyExec(Src,
                   "CREATE TABLE t1 (id INT NOT NULL PRIMARY KEY, code VARCHAR(20), name VARCHAR(40), CONSTRAINT uq_code UNIQUE (code), KEY idx_name (name))",
                   "CREATE TABLE t2 (a INT NOT NULL, b INT NOT NULL, note VARCHAR(10), PRIMARY KEY (a, b), KEY idx_b_note (b, note))",
                   "CREATE TABLE t3 (id INT NOT NULL PRIMARY KEY, tag VARCHAR(5) COLLATE utf8mb4_bin, CONSTRAINT uq_tag UNIQUE (tag))",
                   "INSERT INTO t1 VALUES (1, 'a', 'x'), (2, 'b', 'y')",
                   "INSERT INTO t2 VALUES (1, 1, 'p'), (1, 2, 'q')",
                   "INSERT INTO t3 VALUES (1, 'a'), (2, 'A')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst)
    End Sub

    ''' <summary>The table's keys, as "name[ unique](columns)" in name order.</summary>
    Friend Shared Function Keys(ByVal Db As String, ByVal Tab As String) As String
        Return If(Env.MyScalar(Db, "SELECT GROUP_CONCAT(k ORDER BY k SEPARATOR ' ') FROM (SELECT CONCAT(INDEX_NAME, IF(MIN(NON_UNIQUE) = 0, ' unique', ''), '(', GROUP_CONCAT(COLUMN_NAME ORDER BY SEQ_IN_INDEX), ')') k" &
                                   " FROM information_schema.STATISTICS WHERE TABLE_SCHEMA = '" & Db & "' AND TABLE_NAME = '" & Tab & "' GROUP BY INDEX_NAME) s").ToString, "")
    End Function

    ''' <summary>
    ''' Sets what the source and target screens leave for the tables, runs the wizard from Form4
    ''' (Form4SQL for a script) to Form14's Start with the given defaults; Adjust runs before Next,
    ''' as Form5 would. Gives Form14's log.
    ''' </summary>
    Private Function RunSession(ByVal Tables() As String, ByVal ConsOpt As String, ByVal IndOpt As String, Optional ByVal Script As String = "", Optional ByVal Adjust As Action = Nothing) As String
        Dim Log As String = ""
        Env.AfterLicence()
        Env.InstallRepo()
        SDB = "MySQL" : DDB_Renamed = "MySQL"
        SConnType = "MYSQLNET" : DConnType = "MYSQLNET"
        SConn = Env.MyConnStr(Src) : DConn = Env.MyConnStr(Dst)
        MySQLSrcDB = Src : MySQLDestDB = Dst
        STabSql = 0
        ReDim STabs(UBound(Tables))
        For i As Integer = 0 To UBound(Tables)
            STabs(i).TableName = Tables(i)
            STabs(i).OwnName = Src
        Next
        If Script <> "" Then
            SQLDump = True
            SQLTgt = New SQLDumpSettings With {.SQLFName = Script, .SQLFNameOpt = "OVERWRITE", .LineBreak = "UNIX", .InsertComments = True, .MySQLDBName = Dst,
                .MySQLVersion = "5.6", .MySQLTargetDBEngine = "InnoDB", .MySQLTargetCharSet = "", .MySQLBulkInsert = True}
        End If
        Dim Old() As String = {MySettings.Default.ConsOpt, MySettings.Default.IndOpt, MySettings.Default.LoadOpt}
        MySettings.Default.ConsOpt = ConsOpt
        MySettings.Default.IndOpt = IndOpt
        MySettings.Default.LoadOpt = "APPEND"
        Try
            UI.Run(Sub()
                       Dim Forms = MyProject.Forms
                       If Script = "" Then Forms.Form4.Show() Else Forms.Form4SQL.Show()
                       If Adjust IsNot Nothing Then Adjust()
                       If Script = "" Then Forms.Form4.NXTButt.PerformClick() Else Forms.Form4SQL.NXTButt.PerformClick()
                       Log = Wizard.Run()
                   End Sub)
        Finally
            MySettings.Default.ConsOpt = Old(0)
            MySettings.Default.IndOpt = Old(1)
            MySettings.Default.LoadOpt = Old(2)
            Env.AfterLicence()
        End Try
        Assert.Contains("F.I.N.I.S.H", Log)
        Return Log
    End Function

    <Fact>
    Public Sub LoadIntoMySQLEndsWithTheSourceKeysOnTheTarget()
        MakeSource()
        Dim Log As String = RunSession({"t1", "t2"}, "Y", "Y")
        Assert.DoesNotContain("Error", Log)
        Assert.Equal("idx_name(name) PRIMARY unique(id) uq_code unique(code)", Keys(Dst, "t1"))
        Assert.Equal(Keys(Src, "t2"), Keys(Dst, "t2"))
    End Sub

    <Fact>
    Public Sub ScriptEndsWithTheKeyStatements()
        MakeSource()
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath, "dlt_consind.sql")
        Dim Log As String = RunSession({"t1", "t2"}, "Y", "Y", Script)
        Dim Lines() As String = IO.File.ReadAllLines(Script)
        Assert.DoesNotContain("Error", Log)
        Assert.Contains("# Constraints and Indexes for : t1", Lines)
        Assert.Contains("ALTER TABLE `t1` ADD PRIMARY KEY (`id`);", Lines)
        Assert.Contains("ALTER TABLE `t1` ADD CONSTRAINT `uq_code` UNIQUE (`code`);", Lines)
        Assert.Contains("CREATE INDEX `idx_name` ON `t1` (`name`);", Lines)
        Assert.Contains("ALTER TABLE `t2` ADD PRIMARY KEY (`a`,`b`);", Lines)
        Assert.Contains("CREATE INDEX `idx_b_note` ON `t2` (`b`,`note`);", Lines)
        ' They come after the tables' rows, before the file ends.
        Assert.True(Array.FindLastIndex(Lines, Function(L) L.StartsWith("INSERT INTO `t2`")) < Array.IndexOf(Lines, "ALTER TABLE `t1` ADD PRIMARY KEY (`id`);"))
        IO.File.Delete(Script)
    End Sub

    ' With "N" none are made, per table and per kind: t1 gets its constraints but not its index,
    ' t2 its index but not its primary key; a table the run did not create (t3, kept by APPEND)
    ' gets nothing.
    <Fact>
    Public Sub KeysFollowEachTablesChoices()
        MakeSource()
        Env.MyExec(Dst, "CREATE TABLE t3 (id INT NOT NULL, tag VARCHAR(5))")
        Dim Log As String = RunSession({"t1", "t2", "t3"}, "N", "N", Adjust:=Sub()
                                                                                STabs(0).ImpCons = "Y"
                                                                                STabs(1).ImpInd = "Y"
                                                                                STabs(2).ImpCons = "Y"
                                                                                STabs(2).ImpInd = "Y"
                                                                            End Sub)
        Assert.DoesNotContain("Error", Log)
        Assert.Equal("PRIMARY unique(id) uq_code unique(code)", Keys(Dst, "t1"))
        Assert.Equal("idx_b_note(b,note)", Keys(Dst, "t2"))
        Assert.Equal("", Keys(Dst, "t3"))
    End Sub

    ' A key on a skipped column is left out; a statement the target refuses (a unique key over values
    ' that differ only in case, in a column made without the source's binary collation) is logged,
    ' and the table's other keys and the next table go on.
    <Fact>
    Public Sub LeftOutAndFailedKeysAreLoggedAndTheRestGoesOn()
        MakeSource()
        Dim Log As String = RunSession({"t3", "t1"}, "Y", "Y", Adjust:=Sub()
                                                                          For i As Integer = 0 To UBound(SDCols)
                                                                              If SDCols(i).TabId = 1 And SDCols(i).DCName = "name" Then SDCols(i).DCName = SkipColumn
                                                                          Next
                                                                      End Sub)
        Assert.Contains("Error creating UNIQUE uq_tag on table t3", Log)
        Assert.Contains("INDEX idx_name on table t1 left out", Log)
        Assert.Equal("PRIMARY unique(id)", Keys(Dst, "t3"))
        Assert.Equal("PRIMARY unique(id) uq_code unique(code)", Keys(Dst, "t1"))
    End Sub
End Class
