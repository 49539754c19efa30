Imports System.Reflection

''' <summary>
''' Convert Views: NavForm's link → ConvertViewsFrm → source screen → target screen →
''' StartConvertViews (or StartConvertViewsSQLDump for a SQL file), and the converters' rules.
''' </summary>
Public Class ConvertViewsTests
    Private Const SrcDb As String = "dlt_views_src"
    Private Const TgtDb As String = "dlt_views_tgt"

    ' The program's default form instances (My.Forms), fresh on each UI.Run thread.
    Private ReadOnly Property F As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    ' The source database of the job tests: two tables and a view joining them, as MySQL users
    ' write it.
    Private Sub MakeSource()
        MyExec("", "DROP DATABASE IF EXISTS " & SrcDb, "DROP DATABASE IF EXISTS " & TgtDb)
        MyExec(SrcDb, "CREATE TABLE emp (id INT PRIMARY KEY, last VARCHAR(20), dept_id INT, bonus DECIMAL(10,2))",
               "CREATE TABLE dept (id INT PRIMARY KEY, dname VARCHAR(20))",
               "CREATE VIEW v_emp AS SELECT e.id, e.last, IFNULL(e.bonus, 0) AS bonus, d.dname FROM emp e JOIN dept d ON e.dept_id = d.id")
    End Sub

    ' NavForm's "Convert Views" link, then the choice of kinds on ConvertViewsFrm and its Next.
    Private Sub OpenViewMode(ByVal Target As RadioButton, Optional ByVal SQLFile As Boolean = False)
        F.NavForm.Show()
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.NavForm.LinkLabel4, {New LinkLabelLinkClickedEventArgs(F.NavForm.LinkLabel4.Links.Item(0))})
        Assert.True(F.ConvertViewsFrm.Visible)
        F.ConvertViewsFrm.SrcMySQLOpt.Checked = True
        Target.Checked = True
        F.ConvertViewsFrm.SQLFileChk.Checked = SQLFile
        F.ConvertViewsFrm.NXT.PerformClick()
    End Sub

    ' MySQLSrc in view mode: connect, pick the source database, select all its views, Next.
    Private Sub PickSourceView(Optional ByVal Db As String = SrcDb, Optional ByVal Views() As String = Nothing)
        Assert.True(F.MySQLSrc.Visible)
        F.MySQLSrc.SrvTBox.Text = MyHost
        F.MySQLSrc.PortTBox.Text = "3306"
        F.MySQLSrc.UserTBox.Text = MyUser
        F.MySQLSrc.PassTbox.Text = MyPwd
        F.MySQLSrc.ConnButt.PerformClick()
        F.MySQLSrc.MySQLDBCombo.SelectedItem = Db
        Assert.Equal(If(Views, {"v_emp"}), F.MySQLSrc.MySQLSrcTables.Items.Cast(Of String).ToArray())
        For I As Integer = 0 To F.MySQLSrc.MySQLSrcTables.Items.Count - 1
            F.MySQLSrc.MySQLSrcTables.SetSelected(I, True)
        Next
        F.MySQLSrc.NXT.PerformClick()
    End Sub

    ' MySQLDest in view mode: connect, name the target database, Next.
    Private Sub PickTargetDatabase(ByVal Db As String)
        Assert.True(F.MySQLDest.Visible)
        F.MySQLDest.SrvTBox.Text = MyHost
        F.MySQLDest.PortTBox.Text = "3306"
        F.MySQLDest.UserTBox.Text = MyUser
        F.MySQLDest.PassTbox.Text = MyPwd
        F.MySQLDest.ConnButt.PerformClick()
        F.MySQLDest.MySQLDBCombo.Text = Db
        F.MySQLDest.NXT.PerformClick()
    End Sub

    ' Answers No to the run screens' "save ... before closing?" question; other boxes get OK.
    Private Function NoToSave(ByVal F As Form) As DialogResult
        Dim Field As FieldInfo = F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Field IsNot Nothing AndAlso CStr(Field.GetValue(F)).Contains("save") Then Return DialogResult.No
        Return DialogResult.None
    End Function

    ' MySQL → MS SQL (mysql_to_mssql_view), on view texts as SHOW CREATE VIEW gives them.
    <Fact>
    Public Sub MySQLToMSSQLRules()
        AfterLicence()
        ' Backticks become double quotes, OR REPLACE goes; MySQL's comma join (a JOIN with no ON)
        ' becomes CROSS JOIN, a LEFT JOIN with ON stays.
        Assert.Equal("CREATE VIEW ""v"" AS select ""e"".""id"" AS ""id"",""d"".""dname"" AS ""dname"" from ((""emp"" ""e"" CROSS JOIN ""dept"" ""d"") left join ""loc"" ""l"" on(""l"".""id"" = ""d"".""loc_id""))",
                     mysql_to_mssql_view.MysqlToMSSQLView("CREATE OR REPLACE VIEW `v` AS select `e`.`id` AS `id`,`d`.`dname` AS `dname` from ((`emp` `e` join `dept` `d`) left join `loc` `l` on(`l`.`id` = `d`.`loc_id`))"))
        ' IFNULL, CONCAT (also right after a comma), NOW(), a one-symbol DATE_FORMAT and INTERVAL
        ' arithmetic (also at the end of the text) are rewritten; LIMIT goes.
        Assert.Equal("CREATE VIEW ""v"" AS select ISNULL(""e"".""bonus"",0) AS ""b"", ""e"".""first""+' '+""e"".""last"" AS ""n"",GETDATE() AS ""t"",DATENAME(yyyy,""e"".""hired"") AS ""y"",DateAdd(month,3,""e"".""hired"") AS ""m"" from ""emp"" ""e"" where ""e"".""hired"" > DateAdd(day,-1,GETDATE()) ",
                     mysql_to_mssql_view.MysqlToMSSQLView("CREATE VIEW `v` AS select ifnull(`e`.`bonus`,0) AS `b`,concat(`e`.`first`,' ',`e`.`last`) AS `n`,now() AS `t`,date_format(`e`.`hired`,'%Y') AS `y`,`e`.`hired` + interval 3 month AS `m` from `emp` `e` where `e`.`hired` > now() - interval 1 day limit 10"))
        ' GROUP_CONCAT has no rewrite: it comes back as written, for the user to edit.
        Assert.Equal("CREATE VIEW ""v"" AS select group_concat(""e"".""last"" separator ',') AS ""n"" from ""emp"" ""e""",
                     mysql_to_mssql_view.MysqlToMSSQLView("CREATE VIEW `v` AS select group_concat(`e`.`last` separator ',') AS `n` from `emp` `e`"))
        ' %m gives the month number, %M its name; a DATE_FORMAT or STR_TO_DATE argument with commas
        ' of its own stays whole; a name ending in "limit" is no LIMIT clause.
        Assert.Equal("CREATE VIEW ""v"" AS select CONVERT(VarChar(2),""e"".""hired"",101) AS ""m"",DATENAME(MONTH,""e"".""hired"") AS ""mn"",DATENAME(yyyy,DateAdd(day,1,""e"".""hired"")) AS ""y"",CAST( ""e"".""y""+'-01-01' AS DateTime) AS ""d"",""e"".""credit_limit"" from ""emp"" ""e""",
                     mysql_to_mssql_view.MysqlToMSSQLView("CREATE VIEW `v` AS select date_format(`e`.`hired`,'%m') AS `m`,date_format(`e`.`hired`,'%M') AS `mn`,date_format(`e`.`hired` + interval 1 day,'%Y') AS `y`,str_to_date(concat(`e`.`y`,'-01-01'),'%Y-%m-%d') AS `d`,`e`.`credit_limit` from `emp` `e`"))
        ' DAY and SECOND are not found inside WEEKDAY and MICROSECOND.
        Assert.Equal("CREATE VIEW ""v"" AS select weekday(""e"".""hired"") AS ""w"",DATENAME(d,""e"".""hired"") AS ""d"",microsecond(""e"".""t"") AS ""u"" from ""emp"" ""e""",
                     mysql_to_mssql_view.MysqlToMSSQLView("CREATE VIEW `v` AS select weekday(`e`.`hired`) AS `w`,day(`e`.`hired`) AS `d`,microsecond(`e`.`t`) AS `u` from `emp` `e`"))
    End Sub

    ' MySQL → Oracle (mysql_to_oracle_view).
    <Fact>
    Public Sub MySQLToOracleRules()
        AfterLicence()
        ' Quotes go (DQ, after the licence check), MySQL's comma join becomes CROSS JOIN, a LEFT
        ' JOIN with ON stays.
        Assert.Equal("CREATE OR REPLACE VIEW v AS select e.id AS id,d.dname AS dname from ((emp e CROSS JOIN dept d) left join loc l on(l.id = d.loc_id))",
                     mysql_to_oracle_view.MysqlToOracleView("CREATE OR REPLACE VIEW `v` AS select `e`.`id` AS `id`,`d`.`dname` AS `dname` from ((`emp` `e` join `dept` `d`) left join `loc` `l` on(`l`.`id` = `d`.`loc_id`))"))
        ' IFNULL, NOW(), a simple CASE, DATE_FORMAT symbols (%m too), TIMESTAMPDIFF (later date
        ' first in MONTHS_BETWEEN) and INTERVAL arithmetic are rewritten; LIMIT goes.
        Assert.Equal("CREATE VIEW v AS select NVL(e.bonus,0) AS b,SYSDATE AS t,DECODE(e.dept_id,1,'one','other') AS k,TO_CHAR(e.hired,'yyyy-MM-DD') AS h,TRUNC(MONTHS_BETWEEN(SYSDATE,e.hired)) AS age,ADD_MONTHS(e.hired,-2*12) AS m from emp e where e.hired > SYSDATE-1 order by e.id ",
                     mysql_to_oracle_view.MysqlToOracleView("CREATE VIEW `v` AS select ifnull(`e`.`bonus`,0) AS `b`,now() AS `t`,case `e`.`dept_id` when 1 then 'one' else 'other' end AS `k`,date_format(`e`.`hired`,'%Y-%m-%d') AS `h`,timestampdiff(MONTH,`e`.`hired`,now()) AS `age`,`e`.`hired` - interval 2 year AS `m` from `emp` `e` where `e`.`hired` > now() - interval 1 day order by `e`.`id` limit 10"))
        ' A searched CASE has no DECODE form: it stays as written.
        Assert.Equal("CREATE VIEW v AS select (case when (e.x > 1) then 'a' else 'b' end) AS k from emp e",
                     mysql_to_oracle_view.MysqlToOracleView("CREATE VIEW `v` AS select (case when (`e`.`x` > 1) then 'a' else 'b' end) AS `k` from `emp` `e`"))
        ' GROUP_CONCAT has no rewrite: it comes back as written.
        Assert.Equal("CREATE VIEW v AS select group_concat(e.last separator ',') AS n from emp e",
                     mysql_to_oracle_view.MysqlToOracleView("CREATE VIEW `v` AS select group_concat(`e`.`last` separator ',') AS `n` from `emp` `e`"))
        ' HOUR and %H give 0-23, %I gives 01-12; a name ending in "limit" is no LIMIT clause; a
        ' TIMESTAMPDIFF timestamp with commas of its own stays whole.
        Assert.Equal("CREATE VIEW v AS select TO_CHAR(e.hired,'HH24') AS h,TO_CHAR(e.hired,'hh:mi HH24') AS f,e.credit_limit,TRUNC(MONTHS_BETWEEN(SYSDATE,ADD_MONTHS(e.hired,1))) AS a from emp e",
                     mysql_to_oracle_view.MysqlToOracleView("CREATE VIEW `v` AS select hour(`e`.`hired`) AS `h`,date_format(`e`.`hired`,'%I:%i %H') AS `f`,`e`.`credit_limit`,timestampdiff(MONTH,`e`.`hired` + interval 1 month,now()) AS `a` from `emp` `e`"))
        ' DAY is not found inside LAST_DAY; TIMESTAMPDIFF in hours and (blanks around the unit)
        ' minutes scales the days, and a unit with no Oracle form keeps its call.
        Assert.Equal("CREATE VIEW v AS select last_day(e.hired) AS l,TO_CHAR(e.hired,'dd') AS d,TRUNC((SYSDATE-e.hired)*24) AS h,TRUNC((SYSDATE-e.hired)*1440) AS m,timestampdiff(QUARTER,e.hired,SYSDATE) AS q,TRUNC(SYSDATE-e.hired) AS n from emp e",
                     mysql_to_oracle_view.MysqlToOracleView("CREATE VIEW `v` AS select last_day(`e`.`hired`) AS `l`,day(`e`.`hired`) AS `d`,timestampdiff(HOUR,`e`.`hired`,now()) AS `h`,timestampdiff( MINUTE ,`e`.`hired`,now()) AS `m`,timestampdiff(QUARTER,`e`.`hired`,now()) AS `q`,timestampdiff(DAY,`e`.`hired`,now()) AS `n` from `emp` `e`"))
    End Sub

    ' MS SQL → MySQL (MSSQL_To_MySQLView), on view texts as object_definition gives them.
    <Fact>
    Public Sub MSSQLToMySQLRules()
        AfterLicence()
        ' Brackets become backticks; dbo. and TOP ... PERCENT go; INNER JOIN stays.
        Assert.Equal("CREATE VIEW `v` AS SELECT  e.`id`, d.`dname` FROM emp e INNER JOIN dept d ON e.dept_id = d.id;",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW [dbo].[v] AS SELECT TOP 100 PERCENT e.[id], d.[dname] FROM dbo.emp e INNER JOIN dbo.dept d ON e.dept_id = d.id;"))
        ' ISNULL, + concatenation, GETDATE(), CONVERT, DATEADD with a negative number, DATENAME,
        ' DATEDIFF and CONTAINS are rewritten; a -- comment goes.
        Assert.Equal("CREATE VIEW v AS SELECT IFNULL(e.bonus,0) AS b,CONCAT( 'Mr ' , e.last ) AS n, NOW() AS t, CAST(e.salary AS Decimal) AS s, e.hired + interval -3 day  AS h, DATE_FORMAT(e.hired,'%Y') AS y, TIMESTAMPDIFF(day,e.hired,NOW()) AS a FROM emp e " & vbLf & "WHERE e.last LIKE '%smith%'",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW v AS SELECT ISNULL(e.bonus,0) AS b, 'Mr ' + e.last AS n, GETDATE() AS t, CONVERT(int,e.salary) AS s, DATEADD(day,-3,e.hired) AS h, DATENAME(year,e.hired) AS y, DATEDIFF(day,e.hired,GETDATE()) AS a FROM emp e -- staff only" & vbCrLf & "WHERE CONTAINS(e.last,'smith')"))
        ' TOP n goes alone when PERCENT is only part of a later column name.
        Assert.Equal("CREATE VIEW v AS SELECT e.id, e.pct_PERCENT FROM emp e",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW v AS SELECT TOP 10 e.id, e.pct_PERCENT FROM emp e"))
        ' TOP n goes alone before a name that starts with PERCENT; CONVERT splits at the comma
        ' after the type's own brackets, and a style argument goes.
        Assert.Equal("CREATE VIEW v AS SELECT PercentDone, CAST(e.salary AS decimal(10,2)) AS s, CAST(e.hired AS varchar(10)) AS h FROM emp e",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW v AS SELECT TOP 10 PercentDone, CONVERT(decimal(10,2),e.salary) AS s, CONVERT(varchar(10),e.hired,120) AS h FROM emp e"))
        ' A literal joined to a function call or a converted value is wrapped in CONCAT whole; a
        ' CAST to int after another CAST is rewritten; the week part gives the week of the year, and
        ' DATENAME's month the month's name.
        Assert.Equal("CREATE VIEW v AS SELECT e.id,CONCAT( 'Mr ' , UPPER(e.last) ) AS n,CONCAT( 'No ' , CAST(e.id AS Char) ) AS c FROM emp e",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW v AS SELECT e.id, 'Mr ' + UPPER(e.last) AS n, 'No ' + CONVERT(varchar,e.id) AS c FROM emp e"))
        Assert.Equal("CREATE VIEW v AS SELECT CAST(e.a AS varchar(10)) AS a, CAST(e.b as decimal) AS b, DATE_FORMAT(e.hired,'%U') AS w, DATE_FORMAT(e.hired,'%U') AS p, DATE_FORMAT(e.hired,'%M') AS mn FROM emp e",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW v AS SELECT CAST(e.a AS varchar(10)) AS a, CAST(e.b AS int) AS b, DATENAME(week,e.hired) AS w, DATEPART(week,e.hired) AS p, DATENAME(month,e.hired) AS mn FROM emp e"))
        ' STUFF ... FOR XML PATH has no rewrite: it comes back as written.
        Assert.Equal("CREATE VIEW v AS SELECT STUFF((SELECT ',' + last FROM emp FOR XML PATH('')), 1, 1, '') AS names",
                     MSSQL_To_MySQLView.MSSQLToMySQLView("CREATE VIEW v AS SELECT STUFF((SELECT ',' + last FROM emp FOR XML PATH('')), 1, 1, '') AS names"))
    End Sub

    ' MS SQL → Oracle (MSSQL_To_Oracle_View).
    <Fact>
    Public Sub MSSQLToOracleRules()
        AfterLicence()
        ' Brackets become double quotes; dbo., TOP ... PERCENT and the closing ";" go; INNER JOIN
        ' stays.
        Assert.Equal("CREATE VIEW ""v"" AS SELECT  e.""id"", d.""dname"" FROM emp e INNER JOIN dept d ON e.dept_id = d.id",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW [dbo].[v] AS SELECT TOP 100 PERCENT e.[id], d.[dname] FROM dbo.emp e INNER JOIN dbo.dept d ON e.dept_id = d.id;"))
        ' ISNULL, GETDATE(), a simple CASE, CONVERT, CAST, DATEADD by months and by days, DATENAME
        ' and CONTAINS are rewritten.
        Assert.Equal("CREATE VIEW v AS SELECT NVL(e.bonus,0) AS b, SYSDATE AS t, DECODE(e.dept_id,1,'one','other') AS k, TO_CHAR(e.id) AS c, TO_NUMBER(e.salary) AS s, ADD_MONTHS(e.hired,3) AS m, e.hired-3  AS h, TO_CHAR(e.hired,'yyyy') AS y FROM emp e WHERE e.last LIKE '%smith%'",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT ISNULL(e.bonus,0) AS b, GETDATE() AS t, CASE e.dept_id WHEN 1 THEN 'one' ELSE 'other' END AS k, CONVERT(varchar(10),e.id) AS c, CAST(e.salary AS int) AS s, DATEADD(month,3,e.hired) AS m, DATEADD(day,-3,e.hired) AS h, DATENAME(year,e.hired) AS y FROM emp e WHERE CONTAINS(e.last,'smith')"))
        ' DATEADD by hours adds a fraction of a day; TOP n goes alone when PERCENT is only part of
        ' a later column name; keywords inside literals keep their case.
        Assert.Equal("CREATE VIEW v AS SELECT e.hired + (2)/24  AS a FROM emp e",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT DATEADD(hour,2,e.hired) AS a FROM emp e"))
        Assert.Equal("CREATE VIEW v AS SELECT e.id, e.pct_PERCENT FROM emp e WHERE e.note = 'CONVERT IT' AND e.x = 'THE END'",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT TOP 10 e.id, e.pct_PERCENT FROM emp e WHERE e.note = 'CONVERT IT' AND e.x = 'THE END'"))
        Assert.Equal("CREATE VIEW v AS SELECT PercentDone, TO_NUMBER(e.salary) AS s FROM emp e",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT TOP 10 PercentDone, CONVERT(decimal(10,2),e.salary) AS s FROM emp e"))
        ' DATENAME gives the month's name and the day of the month.
        Assert.Equal("CREATE VIEW v AS SELECT TO_CHAR(e.hired,'fmMonth') AS m, TO_CHAR(e.hired,'dd') AS d FROM emp e",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT DATENAME(month,e.hired) AS m, DATENAME(day,e.hired) AS d FROM emp e"))
        ' A searched CASE has no DECODE form: it stays as written.
        Assert.Equal("CREATE VIEW v AS SELECT e.id, CASE WHEN e.x > 1 THEN 'a' ELSE 'b' END AS k FROM emp e",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT e.id, CASE WHEN e.x > 1 THEN 'a' ELSE 'b' END AS k FROM emp e"))
        ' STUFF ... FOR XML PATH has no rewrite: it comes back as written.
        Assert.Equal("CREATE VIEW v AS SELECT STUFF((SELECT ',' + last FROM emp FOR XML PATH('')), 1, 1, '') AS names",
                     MSSQL_To_Oracle_View.MSSQLToORAView("CREATE VIEW v AS SELECT STUFF((SELECT ',' + last FROM emp FOR XML PATH('')), 1, 1, '') AS names"))
    End Sub

    ' Oracle → MySQL (Ora_to_MySQL_View), on "CREATE VIEW name AS " and all_views.text, as
    ' StartConvertViews builds them.
    <Fact>
    Public Sub OracleToMySQLRules()
        AfterLicence()
        ' Double quotes become backticks; the ANSI join stays.
        Assert.Equal("CREATE OR REPLACE VIEW V_EMP AS select `ID`, d.dname from emp e join dept d on e.dept_id = d.id",
                     Ora_to_MySQL_View.OraToMySQLView("CREATE OR REPLACE VIEW V_EMP AS select ""ID"", d.dname from emp e join dept d on e.dept_id = d.id"))
        ' NVL, nested DECODE, TO_CHAR and TO_DATE masks (hh24 too), TO_NUMBER and SYSDATE are
        ' rewritten; a function name inside a literal is not.
        Assert.Equal("CREATE VIEW V_EMP AS select ifnull(e.bonus,0) b, CASE e.dept_id WHEN 1 THEN CASE e.grade WHEN 0 THEN 'z' ELSE 'nz' END ELSE 'other' END k, DATE_FORMAT(e.hired,'%Y-%m-%d %H:%i:%s') h, STR_TO_DATE(e.first,'%d/%m/%Y') d, CAST(e.code AS DECIMAL) n, NOW() t from emp e where e.note <> 'decode(x)'",
                     Ora_to_MySQL_View.OraToMySQLView("CREATE VIEW V_EMP AS select nvl(e.bonus,0) b, decode(e.dept_id,1,decode(e.grade,0,'z','nz'),'other') k, to_char(e.hired,'yyyy-mm-dd hh24:mi:ss') h, to_date(e.first,'dd/mm/yyyy') d, to_number(e.code) n, sysdate t from emp e where e.note <> 'decode(x)'"))
        ' Two inner DECODEs, one per branch, each become a CASE inside the outer one.
        Assert.Equal("CREATE VIEW V AS select CASE e.a WHEN 1 THEN CASE e.b WHEN 1 THEN 'x' ELSE 'y' END ELSE CASE e.c WHEN 1 THEN 'p' ELSE 'q' END END k from emp e",
                     Ora_to_MySQL_View.OraToMySQLView("CREATE VIEW V AS select decode(e.a,1,decode(e.b,1,'x','y'),decode(e.c,1,'p','q')) k from emp e"))
        ' The (+) outer join has no rewrite: it comes back as written.
        Assert.Equal("CREATE VIEW V_EMP AS select e.id, d.dname from emp e, dept d where e.dept_id = d.id(+)",
                     Ora_to_MySQL_View.OraToMySQLView("CREATE VIEW V_EMP AS select e.id, d.dname from emp e, dept d where e.dept_id = d.id(+)"))
    End Sub

    ' Oracle → MS SQL (Ora_To_MSSQLView).
    <Fact>
    Public Sub OracleToMSSQLRules()
        AfterLicence()
        ' OR REPLACE goes; quotes and the ANSI join stay.
        Assert.Equal("CREATE  VIEW V_EMP AS select ""ID"", d.dname from emp e join dept d on e.dept_id = d.id",
                     Ora_To_MSSQLView.OraToMSSQLView("CREATE OR REPLACE VIEW V_EMP AS select ""ID"", d.dname from emp e join dept d on e.dept_id = d.id"))
        ' NVL, nested DECODE, TO_CHAR and TO_DATE (masks dropped), TO_NUMBER and SYSDATE are
        ' rewritten; a function name inside a literal is not.
        Assert.Equal("CREATE VIEW V_EMP AS select isnull(e.bonus,0) b, CASE e.dept_id WHEN 1 THEN CASE e.grade WHEN 0 THEN 'z' ELSE 'nz' END ELSE 'other' END k, CONVERT(Varchar,e.hired) h, CONVERT(DATETIME,e.first) d, CAST(e.code AS INT) n, GETDATE() t from emp e where e.note <> 'decode(x)'",
                     Ora_To_MSSQLView.OraToMSSQLView("CREATE VIEW V_EMP AS select nvl(e.bonus,0) b, decode(e.dept_id,1,decode(e.grade,0,'z','nz'),'other') k, to_char(e.hired,'yyyy-mm-dd hh24:mi:ss') h, to_date(e.first,'dd/mm/yyyy') d, to_number(e.code) n, sysdate t from emp e where e.note <> 'decode(x)'"))
        ' A TO_CHAR with a mask is rewritten also when one without a mask comes first.
        Assert.Equal("CREATE VIEW V AS select to_char(e.id) b, CONVERT(Varchar,e.d) c from emp e",
                     Ora_To_MSSQLView.OraToMSSQLView("CREATE VIEW V AS select to_char(e.id) b, to_char(e.d, 'mm') c from emp e"))
        ' The (+) outer join has no rewrite: it comes back as written.
        Assert.Equal("CREATE VIEW V_EMP AS select e.id, d.dname from emp e, dept d where e.dept_id = d.id(+)",
                     Ora_To_MSSQLView.OraToMSSQLView("CREATE VIEW V_EMP AS select e.id, d.dname from emp e, dept d where e.dept_id = d.id(+)"))
    End Sub

    ' A column whose name begins with "decode" is no call: both Oracle converters leave it alone,
    ' also as a DECODE argument, and return. They run on a thread of their own so that an endless
    ' loop fails the test instead of hanging it.
    <Fact>
    Public Sub OracleDecodeNamedColumnDoesNotHang()
        AfterLicence()
        Dim Results(3) As String
        Dim Failure As Exception = Nothing
        Dim T As New Threading.Thread(
            Sub()
                Try
                    Results(0) = Ora_to_MySQL_View.OraToMySQLView("CREATE VIEW V AS select e.decode_flag from emp e")
                    Results(1) = Ora_to_MySQL_View.OraToMySQLView("CREATE VIEW V AS select decode(e.a,1,e.decode_flag,0) k from emp e")
                    Results(2) = Ora_To_MSSQLView.OraToMSSQLView("CREATE VIEW V AS select e.decode_flag from emp e")
                    Results(3) = Ora_To_MSSQLView.OraToMSSQLView("CREATE VIEW V AS select decode(e.a,1,e.decode_flag,0) k from emp e")
                Catch ex As Exception
                    Failure = ex
                End Try
            End Sub) With {.IsBackground = True}
        T.Start()
        Dim Finished As Boolean = T.Join(5000)
        If Not Finished Then T.Abort()
        Assert.True(Finished, "the conversion did not return within 5 s")
        Assert.Null(Failure)
        Assert.Equal("CREATE VIEW V AS select e.decode_flag from emp e", Results(0))
        Assert.Equal("CREATE VIEW V AS select CASE e.a WHEN 1 THEN e.decode_flag ELSE 0 END k from emp e", Results(1))
        Assert.Equal("CREATE VIEW V AS select e.decode_flag from emp e", Results(2))
        Assert.Equal("CREATE VIEW V AS select CASE e.a WHEN 1 THEN e.decode_flag ELSE 0 END k from emp e", Results(3))
    End Sub

    ' The job to a MySQL database: the view is created on the target and reads the target's tables;
    ' Finish ends view mode and returns to NavForm.
    <Fact>
    Public Sub MySQLViewsToMySQLDatabase()
        MakeSource()
        MyExec(TgtDb, "CREATE TABLE emp (id INT PRIMARY KEY, last VARCHAR(20), dept_id INT, bonus DECIMAL(10,2))",
               "CREATE TABLE dept (id INT PRIMARY KEY, dname VARCHAR(20))",
               "INSERT INTO emp VALUES (1, 'Smith', 10, NULL)", "INSERT INTO dept VALUES (10, 'Sales')")
        Dim FlagAfter As Boolean = True
        Try
            UI.Run(Sub()
                       AfterLicence()
                       OpenViewMode(F.ConvertViewsFrm.TgtMySQLOpt)
                       PickSourceView()
                       PickTargetDatabase(TgtDb)
                       F.StartConvertViews.StartButton.PerformClick()
                       Assert.Contains("View v_emp Created Successfully", F.StartConvertViews.LogTxt.Text)
                       F.StartConvertViews.FinishButt.PerformClick()
                       FlagAfter = ConvertViewsFlag
                       Assert.True(F.NavForm.Visible)
                   End Sub, AddressOf NoToSave)
            Assert.False(FlagAfter)
            Assert.Equal("Smith|Sales|0.00", MyScalar(TgtDb, "SELECT CONCAT_WS('|', last, dname, bonus) FROM v_emp"))
        Finally
            MyExec("", "DROP DATABASE IF EXISTS " & SrcDb, "DROP DATABASE IF EXISTS " & TgtDb)
        End Try
    End Sub

    ' Cancel, confirmed while the first of two views is created, stops the run before the second.
    <Fact>
    Public Sub CancelStopsBeforeTheNextView()
        Const CSrc As String = "dlt_views_cancel_src", CTgt As String = "dlt_views_cancel_tgt"
        MyExec("", "DROP DATABASE IF EXISTS " & CSrc, "DROP DATABASE IF EXISTS " & CTgt)
        MyExec(CSrc, "CREATE TABLE emp (id INT PRIMARY KEY)", "CREATE VIEW v_a AS SELECT id FROM emp", "CREATE VIEW v_b AS SELECT id FROM emp")
        MyExec(CTgt, "CREATE TABLE emp (id INT PRIMARY KEY)")
        Dim Log As String = ""
        Try
            UI.Run(Sub()
                       AfterLicence()
                       OpenViewMode(F.ConvertViewsFrm.TgtMySQLOpt)
                       PickSourceView(CSrc, {"v_a", "v_b"})
                       PickTargetDatabase(CTgt)
                       ' The click is queued, as a user's click is, once the first view is created.
                       Dim Clicked As Boolean = False
                       AddHandler F.StartConvertViews.LogTxt.TextChanged,
                           Sub()
                               If Clicked OrElse Not F.StartConvertViews.LogTxt.Text.Contains("Created Successfully") Then Return
                               Clicked = True
                               F.StartConvertViews.BeginInvoke(Sub() F.StartConvertViews.CNCLButt.PerformClick())
                           End Sub
                       F.StartConvertViews.StartButton.PerformClick()
                       Log = F.StartConvertViews.LogTxt.Text
                       F.StartConvertViews.FinishButt.PerformClick()
                   End Sub, Function(D As Form) If(D.Text = "Cancel Loading", DialogResult.Yes, NoToSave(D)))
            Assert.Contains("View v_a Created Successfully", Log)
            Assert.DoesNotContain("v_b", Log)
            Assert.Equal(0L, CLng(MyScalar(CTgt, "SELECT COUNT(*) FROM information_schema.views WHERE table_schema = DATABASE() AND table_name = 'v_b'")))
        Finally
            MyExec("", "DROP DATABASE IF EXISTS " & CSrc, "DROP DATABASE IF EXISTS " & CTgt)
        End Try
    End Sub

    ' The job to a SQL file: the SQL-file choice sends MySQLSrc's Next straight to
    ' StartConvertViewsSQLDump, which shows the converted text and saves it as plain text.
    <Fact>
    Public Sub MySQLViewsToSQLFile()
        MakeSource()
        Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_views_mssql.sql")
        IO.File.Delete(FileName)
        Dim Converted As String = ""
        Try
            UI.Run(Sub()
                       AfterLicence()
                       OpenViewMode(F.ConvertViewsFrm.TgtMSSQLOpt, SQLFile:=True)
                       PickSourceView()
                       Assert.True(F.StartConvertViewsSQLDump.Visible)
                       F.StartConvertViewsSQLDump.StartButton.PerformClick()
                       Converted = F.StartConvertViewsSQLDump.TgtTxtBox.Text
                       F.StartConvertViewsSQLDump.SaveTgtButton.PerformClick()
                       F.StartConvertViewsSQLDump.FinishButt.PerformClick()
                       Assert.False(ConvertViewsFlag Or SQLDumpViews)
                       Assert.True(F.NavForm.Visible)
                   End Sub,
                   Function(D As Form) As DialogResult
                       ' The save dialog: the file name goes in its name box, then Save.
                       Dim Save As Button = D.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text = "Save")
                       If Save Is Nothing Then Return DialogResult.None
                       D.Controls.OfType(Of ComboBox).First(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                       Save.PerformClick()
                       Return DialogResult.None
                   End Function)
            Dim View As String = "CREATE VIEW  ""v_emp"" AS select ""e"".""id"" AS ""id"",""e"".""last"" AS ""last"",ISNULL(""e"".""bonus"",0) AS ""bonus"",""d"".""dname"" AS ""dname"" from (""emp"" ""e"" join ""dept"" ""d"" on(""e"".""dept_id"" = ""d"".""id""))"
            Assert.Contains(View, Converted)
            Assert.Equal(Converted, IO.File.ReadAllText(FileName))
        Finally
            MyExec("", "DROP DATABASE IF EXISTS " & SrcDb)
            IO.File.Delete(FileName)
        End Try
    End Sub

    ' The job to Oracle (the stand-in, through Form9 with ODAC): the converted view is created there.
    <Fact>
    Public Sub MySQLViewsToOracle()
        MakeSource()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_views_ora")
        If IO.Directory.Exists(Dir) Then IO.Directory.Delete(Dir, True)
        IO.Directory.CreateDirectory(Dir)
        Dim OldDir As String = Environment.GetEnvironmentVariable("DL_ORACLE_STUB_DIR")
        Environment.SetEnvironmentVariable("DL_ORACLE_STUB_DIR", Dir)
        Dim OraConn As String = "Data Source=ORCL;User ID=SCOTT;Password=tiger;"
        Dim ViewText As String = ""
        Try
            UI.Run(Sub()
                       AfterLicence()
                       Dim Ora As New DLClass
                       Ora.OpenConnection(OraConn, "ODAC", "ORACLE")
                       Ora.GetCommand("CREATE TABLE EMP (ID NUMBER(10) PRIMARY KEY, LAST VARCHAR2(20), DEPT_ID NUMBER(10), BONUS NUMBER(10,2))").ExecuteNonQuery()
                       Ora.GetCommand("CREATE TABLE DEPT (ID NUMBER(10) PRIMARY KEY, DNAME VARCHAR2(20))").ExecuteNonQuery()
                       Ora.CloseConnection()
                       OpenViewMode(F.ConvertViewsFrm.TgtOracleOpt)
                       PickSourceView()
                       Assert.True(F.Form9.Visible)
                       F.Form9.NetSrvOpt.Checked = True
                       F.Form9.TB_OrclSvc.Text = "ORCL"
                       F.Form9.OrclUsr.Text = "SCOTT"
                       F.Form9.OrclPwd.Text = "tiger"
                       F.Form9.ConnButt.PerformClick()
                       F.Form9.NXTButt.PerformClick()
                       ' Both screens saved their password not as typed, and new ones read it back.
                       Assert.NotEqual(MyPwd, DL45.My.MySettings.Default.MySrcPwd)
                       Assert.NotEqual("tiger", DL45.My.MySettings.Default.OraTgtPwd)
                       Using S As New MySQLSrc, O As New Form9
                           S.Show()
                           O.Show()
                           Assert.Equal(MyPwd, S.PassTbox.Text)
                           Assert.Equal("tiger", O.OrclPwd.Text)
                       End Using
                       F.StartConvertViews.StartButton.PerformClick()
                       Assert.Contains("View v_emp Created Successfully", F.StartConvertViews.LogTxt.Text)
                       Ora.OpenConnection(OraConn, "ODAC", "ORACLE")
                       Dim R As IDataReader = Ora.GetReader("SELECT TEXT FROM all_views WHERE VIEW_NAME = 'V_EMP'")
                       If R.Read() Then ViewText = R(0).ToString()
                       R.Close()
                       Ora.CloseConnection()
                       F.StartConvertViews.FinishButt.PerformClick()
                   End Sub, AddressOf NoToSave)
            Assert.Equal("select e.id AS id,e.last AS last,NVL(e.bonus,0) AS bonus,d.dname AS dname from (emp e join dept d on(e.dept_id = d.id))", ViewText)
        Finally
            Environment.SetEnvironmentVariable("DL_ORACLE_STUB_DIR", OldDir)
            MyExec("", "DROP DATABASE IF EXISTS " & SrcDb)
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub

    ' Back on the source screen returns to ConvertViewsFrm; its Cancel (Yes) ends view mode, so the
    ' next session's source screen lists tables and its Next doesn't go to the SQL-file run screen.
    <Fact>
    Public Sub BackThenCancelEndsViewMode()
        Dim Flags As Boolean = True
        UI.Run(Sub()
                   AfterLicence()
                   OpenViewMode(F.ConvertViewsFrm.TgtMySQLOpt, SQLFile:=True)
                   Assert.True(ConvertViewsFlag And SQLDumpViews)
                   F.MySQLSrc.BCK.PerformClick()
                   Assert.True(F.ConvertViewsFrm.Visible)
                   F.ConvertViewsFrm.CNCL.PerformClick()
                   Flags = ConvertViewsFlag Or SQLDumpViews
                   Assert.True(F.NavForm.Visible)
               End Sub, Function(D As Form) If(D.Text = "Cancel", DialogResult.Yes, DialogResult.None))
        Assert.False(Flags)
    End Sub
End Class
