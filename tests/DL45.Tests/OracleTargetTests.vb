Imports Oracle.DataAccess.Client

''' <summary>
''' MySQL source into Oracle (the stand-in) through Form9's ODAC connection: create table, insert
''' through the OracleCommandBuilder, direct load with OracleBulkCopy, and their error paths.
''' </summary>
Public Class OracleTargetTests
    ''' <summary>
    ''' The MySQL source database, the Oracle data source and the Oracle user that every session and
    ''' every Ora query use.
    ''' </summary>
    Private Const Src As String = "dlt_oratgt_src"
    Private Const Service As String = "DLTORATGT"
    Private Const Owner As String = "dlt"

    ''' <summary>
    ''' Builds customers (primary key id, unique name, NULLs in born and score) and orderlines
    ''' (composite key, 70 rows from seq_1_to_70 with qty = 2·seq, so the sum is 2·(70·71/2) =
    ''' 4970). The More statements run after the base rows, and the Oracle data is cleared last.
    ''' </summary>
    Private Sub Source(ByVal ParamArray More() As String)
        Env.AfterLicence()
        Env.InstallRepo()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src)
        Env.MyExec(Src, "CREATE TABLE customers (id int NOT NULL PRIMARY KEY, name varchar(20), city varchar(20), born date, score decimal(6,2), CONSTRAINT uq_name UNIQUE (name))",
                   "CREATE TABLE orderlines (orderno int NOT NULL, lineno int NOT NULL, qty int, PRIMARY KEY (orderno, lineno))",
                   "INSERT INTO customers VALUES (1,'Ann','Oslo','1990-01-02',1.5),(2,'Bob','Rome',NULL,2.25),(3,'Cy','Lima','2001-12-31',NULL)",
                   "INSERT INTO orderlines SELECT seq, 1, seq * 2 FROM seq_1_to_70")
        Env.MyExec(Src, More)
        DropOracle(Service)
    End Sub

    ''' <summary>Removes the stand-in's file of an Oracle data source.</summary>
    Public Shared Sub DropOracle(ByVal DataSource As String)
        ' Uses the directory from DL_ORACLE_STUB_DIR, or the temp folder, and deletes the .db,
        ' .db-wal and .db-shm files named after the data source; File.Delete does not fail when a
        ' file is missing.
        Dim Dir As String = Environment.GetEnvironmentVariable("DL_ORACLE_STUB_DIR")
        If String.IsNullOrEmpty(Dir) Then Dir = IO.Path.GetTempPath()
        For Each Suffix As String In {".db", ".db-wal", ".db-shm"}
            IO.File.Delete(IO.Path.Combine(Dir, DataSource & Suffix))
        Next
    End Sub

    ''' <summary>
    ''' One wizard pass over both tables. BeforeRun runs after Form4's Next and before the load
    ''' starts. The dialog callback answers Yes only to the "Cancel Loading" question and None to
    ''' anything else.
    ''' </summary>
    Private Function Session(ByVal DirectLoad As Boolean, Optional ByVal LogFile As String = "", Optional ByVal BeforeRun As Action = Nothing) As String
        Dim Log As String = ""
        UI.Run(Sub()
                   Wizard.Kinds(Wizard.MySQLKind, Wizard.OracleKind)
                   Wizard.MySQLSource(Src, "customers", "orderlines")
                   Wizard.OracleTarget(Service, Owner, DirectLoad)
                   Wizard.F.Form4.NXTButt.PerformClick()
                   If BeforeRun IsNot Nothing Then BeforeRun()
                   Log = Wizard.Run(LogFile)
               End Sub, Function(D) If(D.Text = "Cancel Loading", DialogResult.Yes, DialogResult.None))
        Return Log
    End Function

    ''' <summary>Runs SQL on the Oracle target; the rows come back as "a:b,c:d" (dates as yyyy-MM-dd).</summary>
    Private Function Ora(ByVal Sql As String) As String
        Dim Rows As New List(Of String)
        Using Cn As New OracleConnection("Data Source=" & Service & ";User Id=" & Owner)
            Cn.Open()
            Using R As OracleDataReader = New OracleCommand(Sql, Cn).ExecuteReader()
                While R.Read()
                    Dim Vals As New List(Of String)
                    For I As Integer = 0 To R.FieldCount - 1
                        ' Dates become yyyy-MM-dd, and other values use the invariant culture, so
                        ' 1.5 keeps its dot; DBNull becomes an empty field, as in
                        ' "2:Bob:Rome::2.25". DDL sent through this method returns "".
                        Vals.Add(If(TypeOf R.GetValue(I) Is Date, CDate(R.GetValue(I)).ToString("yyyy-MM-dd"), Convert.ToString(R.GetValue(I), Globalization.CultureInfo.InvariantCulture)))
                    Next
                    Rows.Add(String.Join(":", Vals))
                End While
            End Using
        End Using
        Return String.Join(",", Rows)
    End Function

    Private Sub Finish()
        ' SaveErrRows is a global that RowsTheTargetRefuses turns on, so it is reset here for the
        ' tests that follow.
        SaveErrRows = "N"
        Env.AfterLicence()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src)
        DropOracle(Service)
    End Sub

    ' A first run creates the tables with Oracle types, inserts through the command builder and
    ' makes the source's primary and unique keys;
    ' later runs load directly (OracleBulkCopy) after DELETE, and after DROP into the recreated table.
    <Fact>
    Public Sub CreateInsertAndDirectLoad()
        Source()
        Dim Log As String
        Wizard.WithSettings(
            Sub()
                ' The first session, without direct load, creates both tables: int and decimal map
                ' to Number, varchar(20) to Varchar2(20), and date to Date.
                Log = Session(False)
                Assert.Contains("customers Table Created Successfully", Log)
                Assert.DoesNotContain("Using Oracle Direct Load", Log)
                Assert.Equal("ID:Number,NAME:Varchar2(20),CITY:Varchar2(20),BORN:Date,SCORE:Number", Ora("SELECT column_name, data_type FROM all_tab_cols WHERE table_name='CUSTOMERS' ORDER BY column_id"))
                Assert.Equal("1:Ann:Oslo:1990-01-02:1.5,2:Bob:Rome::2.25,3:Cy:Lima:2001-12-31:", Ora("SELECT * FROM customers ORDER BY id"))
                Assert.Equal("70:4970", Ora("SELECT count(*), sum(qty) FROM orderlines"))
                ' With ConsOpt and IndOpt on, the primary keys become <TABLE>_PK, with orderlines'
                ' columns in key order, and the unique constraint keeps its name in upper case.
                Assert.Equal("CUSTOMERS_PK:ID,ORDERLINES_PK:ORDERNO,ORDERLINES_PK:LINENO,UQ_NAME:NAME", Ora("SELECT i.index_name, c.column_name FROM all_indexes i JOIN all_ind_columns c ON c.index_name = i.index_name WHERE i.uniqueness = 'UNIQUE' ORDER BY 1, c.column_position"))

                ' DELETE with TruncDel "D" empties each table before the direct load, so the
                ' counts stay 3 and 70 instead of doubling.
                DL45.My.MySettings.Default.LoadOpt = "DELETE"
                Log = Session(True)
                Assert.Contains("Existing Rows deleted succesfully from table orderlines", Log)
                Assert.Contains("Using Oracle Direct Load", Log)
                Assert.Equal("1:Ann:Oslo:1990-01-02:1.5,2:Bob:Rome::2.25,3:Cy:Lima:2001-12-31:", Ora("SELECT * FROM customers ORDER BY id"))
                Assert.Equal("70:4970", Ora("SELECT count(*), sum(qty) FROM orderlines"))

                ' The added column shows the DROP: after the table is recreated it has 5 columns
                ' again.
                Ora("ALTER TABLE customers ADD extra NUMBER")
                DL45.My.MySettings.Default.LoadOpt = "DROP"
                Log = Session(True)
                Assert.Contains("customers Table dropped", Log)
                Assert.Equal("5", Ora("SELECT count(*) FROM all_tab_cols WHERE table_name='CUSTOMERS'"))
                Assert.Equal("1:Ann:Oslo:1990-01-02:1.5,2:Bob:Rome::2.25,3:Cy:Lima:2001-12-31:", Ora("SELECT * FROM customers ORDER BY id"))
            End Sub, "LoadOpt", "APPEND", "TruncDel", "D", "ImpDefVal", "N", "ConsOpt", "Y", "IndOpt", "Y", "DLRowBatchSize", 1000)
        Finish()
    End Sub

    ' Rows the target refuses (NULL into a NOT NULL column): through the command builder they are
    ' logged, saved and stop the table at the error limit; a direct load reports the failure. The
    ' next table loads either way.
    <Fact>
    Public Sub RowsTheTargetRefuses()
        ' Bob's city is set to NULL and ids 4 and 5 are added with NULL cities, so ids 2, 4 and 5
        ' break the NOT NULL city column created next.
        Source("INSERT INTO customers VALUES (4,'Di',NULL,NULL,NULL),(5,'Ed',NULL,NULL,NULL)", "UPDATE customers SET city=NULL WHERE id=2")
        Ora("CREATE TABLE customers (id NUMBER, name VARCHAR2(20), city VARCHAR2(20) NOT NULL, born DATE, score NUMBER)")
        ' The error-row file is named after the log file with -ErrRows added. Both files are
        ' deleted first so they hold only this run's output.
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_oratgt_run.log")
        Dim ErrFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_oratgt_run-ErrRows.log")
        IO.File.Delete(LogFile)
        IO.File.Delete(ErrFile)
        Dim Log As String
        Wizard.WithSettings(
            Sub()
                SaveErrRows = "Y"
                ' Limit of 2: Bob and Di fail and the table is aborted, so Ed is never sent. Only
                ' ids 1 and 3 load, and the error file holds two rows, with strings quoted and
                ' NULLs spelt out.
                G_ErrAllowed = 2
                Log = Session(False, LogFile)
                Assert.Contains("Row 2 has error", Log)
                Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Log, "NOT NULL constraint failed: customers.city").Count)
                Assert.Contains("Aborting Loading Rows for Table :customers As Errors Exceeded 2 Allowed", Log)
                Assert.Equal("1,3", Ora("SELECT id FROM customers ORDER BY id"))
                Assert.Equal({"2,'Bob',NULL,NULL,2.25", "4,'Di',NULL,NULL,NULL"}, IO.File.ReadAllLines(ErrFile))
                ' orderlines still loads all 70 rows after customers is aborted.
                Assert.Equal("70", Ora("SELECT count(*) FROM orderlines"))

                ' With DELETE and direct load, the same NULL rows make the bulk copy fail; the
                ' failure is logged, and orderlines is emptied and reloaded to 70 again.
                DL45.My.MySettings.Default.LoadOpt = "DELETE"
                Log = Session(True)
                Assert.Contains("Error occurred in Direct Loading", Log)
                Assert.Contains("NOT NULL constraint failed: customers.city", Log)
                Assert.Equal("70", Ora("SELECT count(*) FROM orderlines"))
            End Sub, "LoadOpt", "APPEND", "TruncDel", "D", "DLRowBatchSize", 2)
        IO.File.Delete(LogFile)
        IO.File.Delete(ErrFile)
        Finish()
    End Sub

    ' The Trial edition has no direct load: the rows go through the command builder, up to the
    ' edition's 50 rows per table.
    <Fact>
    Public Sub TrialEditionLoadsWithoutDirectLoad()
        Source()
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                ' The Trial settings: edition "T", a 50-row cap and its message. Session(True)
                ' asks for direct load, but the log shows the fallback to the command builder.
                DLEdition = "T"
                MaxRowsLimit = 50
                LimitMsg = "Reached Trial Edition limit of 50 Rows. Please purchase a registered version of Data Loader to remove this limit"
                Log = Session(True)
            End Sub, "LoadOpt", "APPEND", "DLRowBatchSize", 1000)
        Assert.Contains("Oracle Direct Insert is not available in Trial Edition", Log)
        Assert.DoesNotContain("Using Oracle Direct Load", Log)
        Assert.Contains("Reached Trial Edition limit of 50 Rows.", Log)
        Assert.Equal("3", Ora("SELECT count(*) FROM customers"))
        ' customers has only 3 rows, under the cap, while orderlines stops at 50 of its 70.
        Assert.Equal("50", Ora("SELECT count(*) FROM orderlines"))
        Finish()
    End Sub

    ' Form14's Cancel while the command builder sends a table's rows: the rows sent so far stay, and
    ' the next table is not created.
    <Fact>
    Public Sub CancelledRunStopsTheCurrentTable()
        Source()
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                Log = Session(False, BeforeRun:=
                    Sub()
                        ' Watches Form14's progress label. The first "Rows Loaded" update, after
                        ' one batch of 2 rows, clicks Cancel while it is enabled, and Session's
                        ' callback confirms it with Yes; so customers keeps ids 1 and 2.
                        AddHandler Wizard.F.Form14.Label2.TextChanged,
                            Sub(Lbl, E)
                                If CType(Lbl, Label).Text.EndsWith("Rows Loaded") And Wizard.F.Form14.CNCLButt.Enabled Then Wizard.F.Form14.CNCLButt.PerformClick()
                            End Sub
                    End Sub)
            End Sub, "LoadOpt", "APPEND", "DLRowBatchSize", 2)
        Assert.Contains(UI.Messages, Function(M) M.Contains("Are you sure to cancel Loading"))
        Assert.Contains("User Requested to cancel loading", Log)
        Assert.Equal("1,2", Ora("SELECT id FROM customers ORDER BY id"))
        ' cat lists the user's tables, and a count of 0 means orderlines was never created.
        Assert.Equal("0", Ora("SELECT count(*) FROM cat WHERE table_name='ORDERLINES'"))
        Finish()
    End Sub
End Class
