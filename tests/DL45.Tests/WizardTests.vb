Imports System.Reflection
Imports Oracle.DataAccess.Client

''' <summary>
''' The wizard's screens: the Oracle source (Form6), column mapping (Form5, Form5SQL)
''' and the data window (Form7), driven through the program's own handlers. Oracle is the stand-in
''' (SQLite file of the Data Source "dltwizard:1521/ORCL", user scott); MariaDB databases
''' dlt_wizard_src and dlt_wizard_tgt are made and dropped here.
''' </summary>
Public Class WizardTests
    ''' <summary>
    ''' Test 1 asserts that SConn equals this string exactly, so Form6 must build the same text from
    ''' the four fields that ConnectOracleSource fills; changing the host, SID, user or password in
    ''' one place and not the other fails that test.
    ''' </summary>
    Private Const OraConn As String = "Data Source=dltwizard:1521/ORCL;User ID=scott;Password=tiger;"
    ''' <summary>
    ''' Each test that uses these names drops the databases in its Finally block, so they must only
    ''' ever name scratch databases.
    ''' </summary>
    Private Const SrcDb As String = "dlt_wizard_src"
    Private Const TgtDb As String = "dlt_wizard_tgt"

    ''' <summary>
    ''' Use this only inside a UI.Run body. The default instances it returns belong to the thread
    ''' that asks, and UI.Run makes that thread new for each test, so every test starts from fresh
    ''' forms.
    ''' </summary>
    Private Shared ReadOnly Property Forms As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Two tables and a view owned by scott in the stand-in Oracle database.</summary>
    Private Shared Sub MakeOracleSource()
        ' One connection runs every statement in order and is disposed when the loop ends; a
        ' statement that throws stops the rest and fails the test before UI.Run starts.
        Using Cn As New OracleConnection(OraConn)
            Cn.Open()
            ' The view is dropped before the tables because it selects from emp. IF EXISTS lets
            ' every rerun start from the same rows. emp's key is its second column on purpose, and
            ' the third emp row has NULL salary and date so the copy's NULL handling is checked.
            For Each S As String In New String() {
                "DROP VIEW IF EXISTS emp_v", "DROP TABLE IF EXISTS emp", "DROP TABLE IF EXISTS dept",
                "CREATE TABLE dept (dept_id NUMBER(4) PRIMARY KEY, dname VARCHAR2(20))",
                "CREATE TABLE emp (emp_name VARCHAR2(30), emp_id NUMBER(6) PRIMARY KEY, salary NUMBER(8,2), hired DATE)",
                "CREATE INDEX emp_name_ix ON emp (emp_name)", "CREATE VIEW emp_v AS SELECT emp_id, emp_name FROM emp",
                "INSERT INTO dept VALUES (10, 'Sales')", "INSERT INTO dept VALUES (20, 'Research')",
                "INSERT INTO emp VALUES ('Ann', 1, 1234.5, '2020-01-02 00:00:00')",
                "INSERT INTO emp VALUES ('Bob', 2, 99.25, '2021-03-04 00:00:00')",
                "INSERT INTO emp VALUES ('Cy', 3, NULL, NULL)"}
                Call New OracleCommand(S, Cn).ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>Form6 as the user fills it, then Connect.</summary>
    Private Shared Sub ConnectOracleSource()
        ' The form is shown before its fields are set, as a user sees it. On success, Connect's
        ' handler fills OraSrcTables, which the tests read straight afterwards.
        Forms.Form6.Show()
        Forms.Form6.OrclUsr.Text = "scott"
        Forms.Form6.OrclPwd.Text = "tiger"
        Forms.Form6.HostOrIP.Text = "dltwizard"
        Forms.Form6.TB_SID.Text = "ORCL"
        Forms.Form6.ConnButt.PerformClick()
    End Sub

    ''' <summary>
    ''' A grid has no PerformClick, so the protected OnCellClick is called through reflection. It
    ''' raises CellClick with this column and row, and the form's own handler runs as on a mouse
    ''' click. Column 1, row 0 is the second cell of the first table's row.
    ''' </summary>
    Friend Shared Sub ClickGridCell(ByVal Grid As DataGridView, ByVal Col As Integer, ByVal Row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, New Object() {New DataGridViewCellEventArgs(Col, Row)})
    End Sub

    ''' <summary>
    ''' First throws when no column has this source name, so a column the reader lost fails the test
    ''' here. If two tables share a column name, the first one in SDCols wins.
    ''' </summary>
    Private Shared Function SDColOf(ByVal SCName As String) As SrcDCols
        Return SDCols.First(Function(C) C.SCName = SCName)
    End Function

    <Fact>
    Public Sub Form6NextFillsSTabsAndOpensTheTargetScreen()
        ' This runs on the test thread before UI.Run, so the tables exist before Form6 connects.
        MakeOracleSource()
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' The test enters at Form6 instead of through Form1, so the source and target
                   ' kinds are set directly. With the target set to MySQL, Next is expected to
                   ' open MySQLDest.
                   SDB = "ORACLE"
                   DDB_Renamed = "MySQL"
                   ConnectOracleSource()
                   ' The list holds tables only: the view emp_v is absent. Names come back in
                   ' upper case although they were created in lower case, and the list is sorted.
                   Assert.Equal(New String() {"DEPT", "EMP"}, Forms.Form6.OraSrcTables.Items.Cast(Of String).ToArray())
                   Forms.Form6.OraSrcTables.SelectedItems.Add("DEPT")
                   Forms.Form6.OraSrcTables.SelectedItems.Add("EMP")
                   Forms.Form6.NXTButt.PerformClick()

                   ' STabs follows the selection order. TabId is the zero-based position,
                   ' OnlyTabName has no owner prefix, and OwnName is the connecting user in upper
                   ' case.
                   Assert.Equal(New String() {"DEPT", "EMP"}, STabs.Select(Function(T) T.TableName).ToArray())
                   Assert.Equal(New String() {"DEPT", "EMP"}, STabs.Select(Function(T) T.OnlyTabName).ToArray())
                   Assert.All(STabs, Sub(T) Assert.Equal("SCOTT", T.OwnName))
                   Assert.Equal(New Short() {0, 1}, STabs.Select(Function(T) T.TabId).ToArray())
                   Assert.Equal("ORACLE", SDB)
                   Assert.Equal("ODAC", SConnType)
                   Assert.Equal(OraConn, SConn)
                   ' Next hides Form6 and opens the target screen rather than closing it.
                   Assert.False(Forms.Form6.Visible)
                   Assert.True(Forms.MySQLDest.Visible)
               End Sub)
        ' Messages is read after UI.Run has joined the UI thread. Emptiness proves that no message
        ' box appeared during connect or Next.
        Assert.Empty(UI.Messages)
    End Sub

    ' Next stays on Form6 until Connect has succeeded and a table is chosen.
    <Fact>
    Public Sub Form6NextNeedsAConnectionAndATable()
        MakeOracleSource()
        UI.Run(Sub()
                   Env.AfterLicence()
                   SDB = "ORACLE"
                   DDB_Renamed = "MySQL"
                   ' Clearing STabs lets the later assertion prove that neither Next filled it.
                   STabs = Nothing
                   Forms.Form6.Show()
                   ' Next before any connection is the first refusal.
                   Forms.Form6.NXTButt.PerformClick()
                   ConnectOracleSource()
                   ' Next after a successful connect, but with nothing selected, is the second
                   ' refusal.
                   Forms.Form6.NXTButt.PerformClick()
                   Assert.Null(STabs)
                   Assert.True(Forms.Form6.Visible)
               End Sub)
        ' There is exactly one message for each refused Next, in that order; the successful
        ' Connect adds none.
        Assert.Equal(2, UI.Messages.Count)
        Assert.Contains("Please connect to Oracle Source first", UI.Messages(0))
        Assert.Contains("Please select atleast one table", UI.Messages(1))
    End Sub

    ' Converting views, Connect lists the user's views (all_views) and no tables; StartConvertViews
    ' reads each view's text by the name and owner Next puts in STabs.
    <Fact>
    Public Sub Form6ListsOnlyViewsWhenConvertingViews()
        MakeOracleSource()
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' ConvertViewsFlag is a global that outlives this test's thread. The Finally
                   ' block resets it so the tests that run later list tables again.
                   ConvertViewsFlag = True
                   SDB = "ORACLE"
                   DDB_Renamed = "MySQL"
                   Try
                       ConnectOracleSource()
                       ' With the flag set, the list holds only the view, named in upper case like
                       ' the tables.
                       Assert.Equal(New String() {"EMP_V"}, Forms.Form6.OraSrcTables.Items.Cast(Of String).ToArray())
                       Forms.Form6.OraSrcTables.SelectedItems.Add("EMP_V")
                       Forms.Form6.NXTButt.PerformClick()
                       ' STabs keeps the view's name and owner, which are what StartConvertViews
                       ' needs to read its text.
                       Assert.Equal("EMP_V", STabs(0).TableName)
                       Assert.Equal("SCOTT", STabs(0).OwnName)
                   Finally
                       ConvertViewsFlag = False
                   End Try
               End Sub)
        Assert.Empty(UI.Messages)
    End Sub

    ' The whole Oracle-source session: Form6 -> MySQLDest -> Form4 (columns, types and keys read
    ' from the stand-in) -> Next -> the run as Form14 starts it, with constraints and indexes on:
    ' the target gets EMP's primary key and index.
    <Fact>
    Public Sub OracleToMySQLCopiesTwoTables()
        Env.InstallRepo()
        MakeOracleSource()
        ' The target database is rebuilt empty before the run and dropped in Finally, even if an
        ' assertion fails.
        Env.MyExec("", "DROP DATABASE IF EXISTS " & TgtDb, "CREATE DATABASE " & TgtDb)
        Try
            ' WithSettings wraps UI.Run, so the constraint and index options are already "Y" when
            ' the wizard's screens read them. The old values are put back and saved afterwards,
            ' even when the body throws.
            Wizard.WithSettings(Sub() UI.Run(Sub()
                       Env.AfterLicence()
                       SDB = "ORACLE"
                       DDB_Renamed = "MySQL"
                       ConnectOracleSource()
                       Forms.Form6.OraSrcTables.SelectedItems.Add("DEPT")
                       Forms.Form6.OraSrcTables.SelectedItems.Add("EMP")
                       Forms.Form6.NXTButt.PerformClick()
                       Wizard.MySQLTarget(TgtDb)
                       ' MySQLTarget's Next leads straight to Form4, the column screen for this
                       ' session.
                       Assert.True(Forms.Form4.Visible)
                       ' EMP's key is its second column, so only the reader's IsKey can name it.
                       Assert.Equal("EMP_ID", STabs(1).SCName1)
                       ' Form4's Next leads to Form13. Wizard.Run fills it, presses Form14's Start
                       ' and returns the log.
                       Forms.Form4.NXTButt.PerformClick()
                       Wizard.Run()
                       ' The match is case-sensitive and looks only for the word "Error" in
                       ' Form14's log.
                       Assert.DoesNotContain("Error", Forms.Form14.LogTxt.Text)
                   End Sub), "ConsOpt", "Y", "IndOpt", "Y")
            Assert.Empty(UI.Messages)
            ' The target's tables and columns carry the upper-case names the source reported.
            Assert.Equal("Sales,Research", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(DNAME ORDER BY DEPT_ID) FROM DEPT"))
            ' 1234.5 reads back as 1234.50, so SALARY kept the scale of 2 from NUMBER(8,2), and
            ' DATE() drops the time part. CONCAT_WS skips NULLs, so the third row shows only its
            ' name.
            Assert.Equal("Ann 1234.50 2020-01-02|Bob 99.25 2021-03-04|Cy", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(CONCAT_WS(' ', EMP_NAME, SALARY, DATE(HIRED)) ORDER BY EMP_ID SEPARATOR '|') FROM EMP"))
            ' The expected text lists the name index with its column and the primary key on
            ' EMP_ID, in the form ConstraintsIndexesTests.Keys writes them.
            Assert.Equal("EMP_NAME_IX(EMP_NAME) PRIMARY unique(EMP_ID)", ConstraintsIndexesTests.Keys(TgtDb, "EMP"))
        Finally
            Env.MyExec("", "DROP DATABASE IF EXISTS " & TgtDb)
        End Try
    End Sub

    ' Form5, opened from Form4's grid, renames a target column, changes another's type and a
    ' decimal's width and scale; Next keeps the change in SDCols and the run creates and fills the
    ' table that way.
    <Fact>
    Public Sub Form5ChangesTargetColumnsThatTheLoadCreates()
        Env.InstallRepo()
        ' price has eight decimals so that narrowing it to (6,2) must round: 1.23456789 becomes
        ' 1.23 and 0.5 becomes 0.50.
        Env.MyExec(SrcDb, "DROP TABLE IF EXISTS items", "CREATE TABLE items (id INT PRIMARY KEY, name VARCHAR(20), qty INT, price DECIMAL(10,8))",
                   "INSERT INTO items VALUES (1, 'pen', 5, 1.23456789), (2, 'ink', 7, 0.5)")
        Env.MyExec("", "DROP DATABASE IF EXISTS " & TgtDb, "CREATE DATABASE " & TgtDb)
        ' The body and OnDialog share this flag. Both run on the UI thread, because the Forms
        ' timer ticks on the thread that created it.
        Dim Opened As Boolean = False
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       ' The connection globals are set directly, bypassing the source and target
                       ' screens. Form4 then reads columns through SConn and writes through DConn.
                       SDB = "MySQL" : SConnType = "MYSQLNET" : SConn = Env.MyConnStr(SrcDb) : MySQLSrcDB = SrcDb
                       DDB_Renamed = "MySQL" : DConnType = "MYSQLNET" : DConn = Env.MyConnStr(TgtDb) : MySQLDestDB = TgtDb
                       ReDim STabs(0)
                       STabs(0).TableName = "items"
                       STabs(0).OwnName = SrcDb
                       ' STabSql is set to 0, as in every test here that opens Form4 or Form4SQL
                       ' directly.
                       STabSql = 0
                       Forms.Form4.Show()
                       ' The click opens Form5 modally. ShowDialog returns only after OnDialog has
                       ' pressed OK, so Opened is already true on the next line.
                       ClickGridCell(Forms.Form4.DG, 1, 0)
                       Assert.True(Opened)
                       ' Next is what copies Form5's edits into SDCols; the asserts that follow
                       ' read SDCols after it.
                       Forms.Form4.NXTButt.PerformClick()
                       Assert.Equal("full_name", SDColOf("name").DCName)
                       Assert.Equal(60, SDColOf("name").DWidth)
                       Assert.Equal("BigInt", SDColOf("qty").DDType)
                       Wizard.Run()
                   End Sub,
                   OnDialog:=Function(F)
                                 Dim Map As Form5 = TryCast(F, Form5)
                                 ' The timer keeps ticking while the dialog closes. Opened makes
                                 ' the edits and the OK press happen once. Returning None asks the
                                 ' helper to leave DialogResult to OK's own handler.
                                 If Map Is Nothing Or Opened Then Return DialogResult.None
                                 Opened = True
                                 Assert.Equal("items", Map.SourceTabName.Text)
                                 For Each Row As DataGridViewRow In Map.DG.Rows
                                     ' Cells are found by the grid's column names, so renaming a
                                     ' Form5 grid column breaks this lookup.
                                     If Row.Cells("SrcCol").Value = "name" Then
                                         Row.Cells("TgtCol").Value = "full_name"
                                         Row.Cells("TgtWidth").Value = "60"
                                     ElseIf Row.Cells("SrcCol").Value = "qty" Then
                                         Row.Cells("TgtType").Value = "BigInt"
                                     ElseIf Row.Cells("SrcCol").Value = "price" Then
                                         Row.Cells("TgtWidth").Value = "6"
                                         Row.Cells("TgtScale").Value = "2"
                                     End If
                                 Next
                                 Map.OKButt.PerformClick()
                                 Return DialogResult.None
                             End Function)
            Assert.Empty(UI.Messages)
            ' For price, CHARACTER_MAXIMUM_LENGTH is NULL, so IFNULL adds nothing and the entry
            ' reads "decimal". That is why the width and scale are checked separately below.
            Assert.Equal("id:int,full_name:varchar(60),qty:bigint,price:decimal", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(CONCAT(COLUMN_NAME, ':', DATA_TYPE, IFNULL(CONCAT('(', CHARACTER_MAXIMUM_LENGTH, ')'), '')) ORDER BY ORDINAL_POSITION) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA='" & TgtDb & "' AND TABLE_NAME='items'"))
            ' The rows arrive under the renamed column, with price rounded to scale 2.
            Assert.Equal("pen 5 1.23,ink 7 0.50", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(CONCAT_WS(' ', full_name, qty, price) ORDER BY id) FROM items"))
            Assert.Equal("decimal(6,2)", Env.MyScalar(TgtDb, "SELECT COLUMN_TYPE FROM information_schema.COLUMNS WHERE TABLE_SCHEMA='" & TgtDb & "' AND TABLE_NAME='items' AND COLUMN_NAME='price'"))
        Finally
            Env.MyExec("", "DROP DATABASE IF EXISTS " & TgtDb, "DROP DATABASE IF EXISTS " & SrcDb)
        End Try
    End Sub

    ' Cancel keeps SDCols as they were; OK skips a row whose Load box is cleared or whose target is
    ' SkipColumn, and touches only the rows of its own table.
    <Fact>
    Public Sub Form5CancelKeepsSDColsAndOKSkipsUntickedAndSkipColumnRows()
        ' Pass is declared outside the loop so that the OnDialog lambda sees which pass the open
        ' dialog belongs to.
        Dim Pass As Integer
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' There are four columns named c0 to c3, all selected Varchar(10): c0 to c2
                   ' belong to table 0 and c3 to table 1. SrcDCols must be a structure, since the
                   ' fields of ReDim'd elements are set without New.
                   ReDim SDCols(3)
                   ReDim STabs(1)
                   ReDim DTabs(1)
                   STabs(1).TabId = 1
                   For i As Integer = 0 To 3
                       SDCols(i).TabId = IIf(i < 3, 0, 1)
                       SDCols(i).SCName = "c" & i
                       SDCols(i).DCName = "c" & i
                       SDCols(i).DDType = "Varchar"
                       SDCols(i).DWidth = 10
                       SDCols(i).SSelected = 1
                   Next
                   ' Because the elements are structures, ToArray copies their values. Before is a
                   ' snapshot, and Assert.Equal compares it element by element.
                   Dim Before() As SrcDCols = SDCols.ToArray()
                   For Pass = 0 To 1
                       Dim Map As New Form5
                       ' The label chooses the table whose rows Form5 shows. OnDialog checks that
                       ' it shows three rows, not c3.
                       Map.TabIDLabel.Text = "0"
                       Map.ShowDialog()
                       ' After Cancel, SDCols is unchanged even though the grid was edited.
                       If Pass = 0 Then Assert.Equal(Before, SDCols)
                   Next
                   Assert.Equal("Integer", SDCols(0).DDType)
                   ' After OK: c1 has its Load box cleared and c2 targets SkipColumn, so both
                   ' become 0. c3 belongs to table 1 and keeps its 1.
                   Assert.Equal(New Short() {1, 0, 0, 1}, SDCols.Select(Function(C) C.SSelected).ToArray())
                   Assert.Equal(Before(3), SDCols(3))
               End Sub,
               OnDialog:=Function(F)
                             Dim Map As Form5 = TryCast(F, Form5)
                             ' A DialogResult other than None means a button has already answered,
                             ' so the ticks that arrive before the form closes leave it alone.
                             If Map Is Nothing OrElse Map.DialogResult <> DialogResult.None Then Return DialogResult.None
                             Assert.Equal(3, Map.DG.Rows.Count)
                             Map.DG.Rows(0).Cells("TgtType").Value = "Integer"
                             Map.DG.Rows(1).Cells("Sel").Value = False
                             Map.DG.Rows(2).Cells("TgtCol").Value = SkipColumn
                             If Pass = 0 Then Map.CNCLButt.PerformClick() Else Map.OKButt.PerformClick()
                             Return DialogResult.None
                         End Function)
        Assert.Empty(UI.Messages)
    End Sub

    ' Form4SQL for an Excel source whose columns can't be read shows the error, closes and sends
    ' the user back to ExcelSrc. (No OLE DB here: a connection to a missing MySQL database stands
    ' in for the workbook that fails to open.)
    <Fact>
    Public Sub Form4SQLSendsAnUnreadableExcelSourceBackToExcelSrc()
        ' The flags are read on the UI thread before UI.Run disposes every open form, then
        ' asserted once the thread has ended.
        Dim Shown As Boolean, Closed As Boolean
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' A connection to a database that does not exist makes the column read fail the
                   ' way an unreadable workbook would.
                   SDB = "EXCEL" : SConnType = "MYSQLNET" : SConn = Env.MyConnStr("dlt_nosuchdb")
                   DDB_Renamed = "MySQL" : SQLDump = True
                   ReDim STabs(0)
                   STabs(0).TableName = "Sheet1$"
                   STabSql = 0
                   Dim Columns As Form4SQL = Forms.Form4SQL
                   Columns.Show()
                   ' Pump lets the Shown-time work run. The error box is recorded and answered OK
                   ' by the timer, then Form4SQL closes and ExcelSrc opens.
                   UI.Pump()
                   Shown = Forms.ExcelSrc.Visible
                   Closed = Columns.IsDisposed
               End Sub)
        Assert.True(Shown, "ExcelSrc")
        Assert.True(Closed, "Form4SQL")
        ' Assert.Single requires exactly one message box, and its text must name the database that
        ' failed.
        Assert.Contains("dlt_nosuchdb", Assert.Single(UI.Messages))
    End Sub

    ' Form5SQL, opened from Form4SQL's grid, leaves a cleared column out of the table's script
    ' columns; the others stay selected. A click on the column's header opens nothing.
    <Fact>
    Public Sub Form5SQLDeselectsAColumnOfTheScript()
        Env.MyExec(SrcDb, "DROP TABLE IF EXISTS items", "CREATE TABLE items (id INT PRIMARY KEY, name VARCHAR(20), qty INT)")
        Dim Opened As Boolean = False
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       SDB = "MySQL" : SConnType = "MYSQLNET" : SConn = Env.MyConnStr(SrcDb) : MySQLSrcDB = SrcDb
                       DDB_Renamed = "MySQL"
                       ReDim STabs(0)
                       STabs(0).TableName = "items"
                       STabs(0).OwnName = SrcDb
                       STabSql = 0
                       Forms.Form4SQL.Show()
                       ' Windows raises CellClick with row -1 for a header click; Mono's grid can't, so
                       ' the form's handler gets it as Windows would pass it.
                       GetType(Form4SQL).GetMethod("DG_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.Form4SQL, New Object() {Forms.Form4SQL.DG, New DataGridViewCellEventArgs(1, -1)})
                       Assert.False(Opened)
                       ClickGridCell(Forms.Form4SQL.DG, 1, 0)
                       Assert.True(Opened)
                       ' The entries follow the table's column order id, name, qty. The third row
                       ' was cleared in the dialog, so only qty is 0.
                       Assert.Equal(New Short() {1, 1, 0}, SDCols.Select(Function(C) C.SSelected).ToArray())
                   End Sub,
                   OnDialog:=Function(F)
                                 Dim Map As Form5SQL = TryCast(F, Form5SQL)
                                 If Map Is Nothing Or Opened Then Return DialogResult.None
                                 Opened = True
                                 ' SrcNam shows the table with a "Source:" prefix.
                                 Assert.Equal("Source:items", Map.SrcNam.Text)
                                 Map.DG.Rows(2).Cells("Sel").Value = False
                                 Map.OKButt.PerformClick()
                                 Return DialogResult.None
                             End Function)
            Assert.Empty(UI.Messages)
        Finally
            Env.MyExec("", "DROP DATABASE IF EXISTS " & SrcDb)
        End Try
    End Sub

    ' Form5, opened from Form4's grid for each table: customers gets a WHERE condition, and orders,
    ' whose existing target names its key order_no, UPSERT compared on ono = order_no. The wizard's
    ' run and the saved session's run from the command line both act on them.
    <Fact>
    Public Sub Form5SetsWhereAndUpsertKeysThatBothRunsUse()
        ' MakeDatabases builds the source and target databases whose rows the assertions below
        ' count on.
        SavedSessions.MakeDatabases(SrcDb, TgtDb)
        ' The target orders table already exists with key order_no and the rows 10 and 12, so
        ' UPSERT has one row to update and one to leave alone.
        Env.MyExec(TgtDb, "CREATE TABLE orders (order_no INT PRIMARY KEY, cid INT, item VARCHAR(20))", "INSERT INTO orders VALUES (10, 1, 'old'), (12, 3, 'cap')")
        Dim SesId As Integer
        Dim Log As String = ""
        Try
            Wizard.WithSettings(
                Sub()
                    UI.Run(Sub()
                               Env.AfterLicence()
                               Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                               Wizard.MySQLSource(SrcDb, "customers", "orders")
                               Wizard.MySQLTarget(TgtDb)
                               ' Grid rows follow the selection order, so row 0 opens Form5 for
                               ' customers and row 1 opens it for orders.
                               ClickGridCell(Forms.Form4.DG, 1, 0)
                               ClickGridCell(Forms.Form4.DG, 1, 1)
                               Forms.Form4.NXTButt.PerformClick()
                               ' The session is saved from Form13 before the run, and its id is
                               ' kept for the command-line run.
                               SesId = SavedSessions.SaveInForm13("form5 options")
                               Forms.Form14.StartButton.PerformClick()
                               Log = Forms.Form14.LogTxt.Text
                               Forms.Form14.FinishButt.PerformClick()
                           End Sub,
                           OnDialog:=Function(F)
                                         Dim Map As Form5 = TryCast(F, Form5)
                                         If Map Is Nothing OrElse Map.DialogResult <> DialogResult.None Then Return DialogResult.None
                                         ' The load option frame must be visible for orders, whose
                                         ' target exists, and hidden for customers.
                                         Assert.Equal(Map.SourceTabName.Text = "orders", Map.LoadOptFrame.Visible)
                                         If Map.SourceTabName.Text = "customers" Then
                                             Map.WhereTBox.Text = "balance >= 0"
                                         Else
                                             Map.LoadOptCombo.Text = "UPSERT"
                                             ' The first key row pairs the source key ono with the
                                             ' target's order_no.
                                             Map.KeyDG.Rows(0).Cells("TgtKey").Value = "order_no"
                                         End If
                                         Map.OKButt.PerformClick()
                                         Return DialogResult.None
                                     End Function)
                    ' Source rows 10 and 11 meet target rows 10 and 12: 10 is updated from 'old'
                    ' to 'pen', 11 is inserted and 12 is untouched.
                    Assert.Contains("2 Rows Processed. 1 Rows Updated. 1 Rows Inserted.", Log)
                    Assert.Equal("1,3", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(id ORDER BY id) FROM customers"))
                    Assert.Equal("10:1:pen,11:2:ink,12:3:cap", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(CONCAT_WS(':', order_no, cid, item) ORDER BY order_no) FROM orders"))

                    ' One source row is changed and one is added, and the target customers are
                    ' cleared. The saved session must therefore reapply both the WHERE condition
                    ' and the UPSERT key by itself.
                    Env.MyExec(SrcDb, "UPDATE orders SET item = 'nib' WHERE ono = 11", "INSERT INTO orders VALUES (13, 3, 'pad')")
                    Env.MyExec(TgtDb, "DELETE FROM customers")
                    SavedSessions.RunAsCommandLine(SesId)
                    Assert.Equal("1,3", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(id ORDER BY id) FROM customers"))
                    ' Row 11 is updated to 'nib', 13 is inserted, and 10 and 12 keep their values.
                    Assert.Equal("10:1:pen,11:2:nib,12:3:cap,13:3:pad", Env.MyScalar(TgtDb, "SELECT GROUP_CONCAT(CONCAT_WS(':', order_no, cid, item) ORDER BY order_no) FROM orders"))
                End Sub, "LoadOpt", "APPEND", "JustUpdate", "N", "DelRows", "N", "ConsOpt", "N", "IndOpt", "N")
        Finally
            SavedSessions.DeleteSaved()
            Env.MyExec("", "DROP DATABASE IF EXISTS " & TgtDb, "DROP DATABASE IF EXISTS " & SrcDb)
        End Try
    End Sub

    ' Form5 makes pets, whose target exists, DELETE; then people's target is changed in Form4's grid
    ' to the existing persons. pets keeps DELETE, so its target holds only the source rows.
    <Fact>
    Public Sub Form5LoadOptionOfATableStaysWhenAnotherTargetChanges()
        Const OSrc As String = "dlt_wizard_opt_src", OTgt As String = "dlt_wizard_opt_tgt"
        Env.InstallRepo()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & OSrc, "DROP DATABASE IF EXISTS " & OTgt)
        Env.MyExec(OSrc, "CREATE TABLE people (id INT PRIMARY KEY, name VARCHAR(20))", "CREATE TABLE pets (id INT PRIMARY KEY, kind VARCHAR(10))",
                   "INSERT INTO people VALUES (1, 'Ann'), (2, 'Bob')", "INSERT INTO pets VALUES (1, 'cat'), (2, 'dog'), (3, 'emu')")
        ' The target pets holds row 9 and persons is empty. After DELETE and the load, pets may
        ' hold only source rows 1 to 3.
        Env.MyExec(OTgt, "CREATE TABLE persons (id INT, name VARCHAR(20))", "CREATE TABLE pets (id INT, kind VARCHAR(10))", "INSERT INTO pets VALUES (9, 'old')")
        Try
            Wizard.WithSettings(Sub() UI.Run(Sub()
                       Env.AfterLicence()
                       Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                       Wizard.MySQLSource(OSrc, "people", "pets")
                       Wizard.MySQLTarget(OTgt)
                       ' Row 1 is pets, the second selected table.
                       ClickGridCell(Forms.Form4.DG, 1, 1)
                       Forms.Form4.DG.Rows(0).Cells("TgtTab").Value = "persons"
                       ' Editing people's target cell in row 0 must not reset the option Form5 set
                       ' for pets.
                       Assert.Equal("DELETE", STabs(1).LoadOpt)
                       Forms.Form4.NXTButt.PerformClick()
                       Wizard.Run()
                   End Sub,
                   OnDialog:=Function(F)
                                 Dim Map As Form5 = TryCast(F, Form5)
                                 If Map Is Nothing OrElse Map.DialogResult <> DialogResult.None Then Return DialogResult.None
                                 Map.LoadOptCombo.Text = "DELETE"
                                 Map.OKButt.PerformClick()
                                 Return DialogResult.None
                             End Function), "LoadOpt", "APPEND", "TruncDel", "D", "ConsOpt", "N", "IndOpt", "N")
            Assert.Equal("1:cat,2:dog,3:emu", Env.MyScalar(OTgt, "SELECT GROUP_CONCAT(CONCAT(id, ':', kind) ORDER BY id) FROM pets"))
            Assert.Equal("1:Ann,2:Bob", Env.MyScalar(OTgt, "SELECT GROUP_CONCAT(CONCAT(id, ':', name) ORDER BY id) FROM persons"))
        Finally
            Env.MyExec("", "DROP DATABASE IF EXISTS " & OTgt, "DROP DATABASE IF EXISTS " & OSrc)
        End Try
    End Sub

    ' Form5SQL, opened from Form4SQL's grid, makes customers CREATEDROP with a WHERE condition: the
    ' script drops and creates the table and holds only the matching rows.
    <Fact>
    Public Sub Form5SQLSetsCreateDropAndWhereOfTheScript()
        SavedSessions.MakeDatabases(SrcDb, TgtDb)
        ' The script goes to a fixed temp path. It is deleted first so that ReadAllText reads only
        ' this run's output; File.Delete does not throw when the file is absent.
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_form5sql.sql")
        IO.File.Delete(Script)
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       Wizard.Kinds(Wizard.MySQLKind, 7)
                       Wizard.MySQLSource(SrcDb, "customers")
                       Forms.SQLTargetFrm.SQLFName.Text = Script
                       Forms.SQLTargetFrm.Option2.Checked = True
                       Forms.SQLTargetFrm.NXTButt.PerformClick()
                       ' Row 0 of Form4SQL's grid is customers, the only selected table, and the
                       ' click opens Form5SQL for it.
                       ClickGridCell(Forms.Form4SQL.DG, 1, 0)
                       Forms.Form4SQL.NXTButt.PerformClick()
                       Wizard.Run()
                   End Sub,
                   OnDialog:=Function(F)
                                 Dim Map As Form5SQL = TryCast(F, Form5SQL)
                                 If Map Is Nothing OrElse Map.DialogResult <> DialogResult.None Then Return DialogResult.None
                                 Map.WhereTBox.Text = "balance >= 0"
                                 Map.LoadOptCombo.Text = "CREATEDROP"
                                 Map.OKButt.PerformClick()
                                 Return DialogResult.None
                             End Function)
            Dim Text As String = IO.File.ReadAllText(Script)
            ' [\s\S]* spans line breaks. The pattern requires DROP before CREATE, then the row
            ' with id 1 and later the row with id 3.
            Assert.Matches("DROP TABLE `customers`;[\s\S]*CREATE TABLE `customers`[\s\S]*VALUES \(1,'Ann'[\s\S]*\(3,", Text)
            ' An apostrophe in a name is written to the script with the quote doubled. Absence of
            ' that text shows the WHERE condition kept the row out.
            Assert.DoesNotContain("O''Brien", Text)
        Finally
            SavedSessions.DeleteSaved()
            Env.MyExec("", "DROP DATABASE IF EXISTS " & TgtDb, "DROP DATABASE IF EXISTS " & SrcDb)
        End Try
    End Sub

    ' With SStr set, Form7 shows that query's rows, read from the source connection.
    <Fact>
    Public Sub Form7ShowsTheRowsOfSStrFromTheSource()
        MakeOracleSource()
        UI.Run(Sub()
                   Env.AfterLicence()
                   SDB = "ORACLE" : SConnType = "ODAC" : SConn = OraConn
                   ' SStr must be set before Show, because the grid is already filled when Show
                   ' returns.
                   Forms.Form7.SStr = "select * from DEPT"
                   Forms.Form7.Show()
                   Dim Rows As DataTable = Forms.Form7.DataGridView1.DataSource
                   ' The rows come back in the table's insertion order, 10 then 20, with each id
                   ' and name joined by a space.
                   Assert.Equal("10 Sales|20 Research", String.Join("|", Rows.Rows.Cast(Of DataRow).Select(Function(R) R("DEPT_ID") & " " & R("DNAME"))))
               End Sub)
        Assert.Empty(UI.Messages)
    End Sub
End Class
