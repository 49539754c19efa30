''' <summary>
''' MySQL source into MySQL (MySQLDest): the load options, the bulk loader and the foreign-key box,
''' rejected rows with their error limit, the edition's row limit and a cancelled run.
''' </summary>
Public Class LoadOptionsTests
    ''' <summary>
    ''' Source and target databases are dropped at the start and end of each test, so the names can
    ''' be shared by every test in the class.
    ''' </summary>
    Private Const Src As String = "dlt_loadopt_src"
    Private Const Tgt As String = "dlt_loadopt_tgt"
    ''' <summary>
    ''' customers is keyed on one column and orderlines on two, so the UPSERT and INSERT checks
    ''' cover both a single and a composite comparison key.
    ''' </summary>
    Private ReadOnly Both() As String = {"customers", "orderlines"}

    ''' <summary>
    ''' Each test starts from this: licence globals, an installed repository, an empty target
    ''' database and a source with 5 customers and 4 order lines. The source database comes into
    ''' being through MyExec's CREATE DATABASE IF NOT EXISTS.
    ''' </summary>
    Private Sub Source(ByVal ParamArray More() As String)
        Env.AfterLicence()
        Env.InstallRepo()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Tgt, "CREATE DATABASE " & Tgt)
        Env.MyExec(Src, "CREATE TABLE customers (id int NOT NULL PRIMARY KEY, name varchar(20), city varchar(20))",
                   "CREATE TABLE orderlines (orderno int NOT NULL, lineno int NOT NULL, qty int, PRIMARY KEY (orderno, lineno))",
                   "INSERT INTO customers VALUES (1,'Ann','Oslo'),(2,'Bobby','Rome'),(3,'Cy','Lima'),(4,'Dora','Kyiv'),(5,'Ed','Riga')",
                   "INSERT INTO orderlines VALUES (1,1,5),(1,2,6),(2,1,7),(3,1,8)")
        ' More runs after the base data, so a test can trim rows or add tables before the wizard
        ' reads the source; with no arguments the loop runs no statement.
        Env.MyExec(Src, More)
    End Sub

    ''' <summary>
    ''' Convert.ToString turns the DBNull that group_concat returns for an empty table into "",
    ''' which is how an empty table compares below.
    ''' </summary>
    Private Function Rows(ByVal Sql As String) As String
        Return Convert.ToString(Env.MyScalar(Tgt, Sql))
    End Function

    ''' <summary>
    ''' One string for the whole table, rows as id:name:city in id order, for example
    ''' "1:Ann:Oslo,2:Bobby:Rome".
    ''' </summary>
    Private Function Customers() As String
        Return Rows("select group_concat(concat_ws(':',id,name,city) order by id) from customers")
    End Function

    ''' <summary>
    ''' Order lines as orderno:lineno:qty, sorted on both key columns so the string doesn't depend
    ''' on insert order.
    ''' </summary>
    Private Function Lines() As String
        Return Rows("select group_concat(concat_ws(':',orderno,lineno,qty) order by orderno,lineno) from orderlines")
    End Function

    ''' <summary>
    ''' SaveErrRows is reset here because AfterLicence leaves it alone and one test sets it to "Y";
    ''' AfterLicence then undoes the edition, row limit and error limit that tests change.
    ''' </summary>
    Private Sub Finish()
        SaveErrRows = "N"
        Env.AfterLicence()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Tgt)
    End Sub

    ' Each load option of the session, in turn on the same two tables; UPSERT and INSERT compare on
    ' the source's primary key (one column, and two for orderlines).
    <Fact>
    Public Sub EachLoadOptionOnTheSameTables()
        ' Only ids 1 to 3 stay, so ids 4 and 5 can be added to the source later to drive the
        ' UPSERT and INSERT counts.
        Source("DELETE FROM customers WHERE id > 3")
        Dim Log As String
        ' The trailing arguments pair setting names with their starting values (LoadOpt, TruncDel,
        ' DelRows and the rest); the body then changes LoadOpt, TruncDel and DelRows itself
        ' between runs, so each step below depends on the ones before it.
        Wizard.WithSettings(
            Sub()
                ' The first APPEND run into an empty target creates both tables from the source's
                ' definitions.
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("customers Table Created Successfully", Log)
                ' MariaDB reports a plain int column as int(11).
                Assert.Equal("int(11),varchar(20),varchar(20)", Rows("select group_concat(column_type order by ordinal_position) from information_schema.columns where table_schema='" & Tgt & "' and table_name='customers'"))
                Assert.Equal("1:Ann:Oslo,2:Bobby:Rome,3:Cy:Lima", Customers())
                Assert.Equal("1:1:5,1:2:6,2:1:7,3:1:8", Lines())

                ' A second APPEND run adds every row again: 3+3 customers and 4+4 lines, so the
                ' created tables accept duplicates.
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Equal("6/8", Rows("select concat((select count(*) from customers),'/',(select count(*) from orderlines))"))

                DL45.My.MySettings.Default.LoadOpt = "DELETE"
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("Existing Rows deleted succesfully from table customers", Log)
                Assert.Equal("1:Ann:Oslo,2:Bobby:Rome,3:Cy:Lima", Customers())
                ' With TruncDel "T" the existing rows are truncated instead of deleted, and the
                ' setting is saved with the session that FSesId names.
                DL45.My.MySettings.Default.TruncDel = "T"
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("Existing Rows truncated succesfully from table orderlines", Log)
                Assert.Equal("T", RepScalar("select TruncDel from sessions where SessionID=" & FSesId))
                Assert.Equal("1:1:5,1:2:6,2:1:7,3:1:8", Lines())

                ' The extra target column only goes away if DROP recreates the table from the
                ' source's three columns.
                Env.MyExec(Tgt, "ALTER TABLE customers ADD extra int")
                DL45.My.MySettings.Default.LoadOpt = "DROP"
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("customers Table dropped", Log)
                Assert.Equal("3", Rows("select count(*) from information_schema.columns where table_schema='" & Tgt & "' and table_name='customers'"))
                Assert.Equal("1:Ann:Oslo,2:Bobby:Rome,3:Cy:Lima", Customers())

                ' id 2 changes, id 4 is new and target row 9 has no source row: UPSERT updates ids
                ' 1 to 3 and inserts 4 (4 processed), and updates 4 order lines and inserts (1,3)
                ' (5 processed). Row 9 stays because DelRows is "N".
                Env.MyExec(Src, "UPDATE customers SET city='Bern' WHERE id=2", "INSERT INTO customers VALUES (4,'Dora','Kyiv')",
                           "UPDATE orderlines SET qty=60 WHERE orderno=1 AND lineno=2", "INSERT INTO orderlines VALUES (1,3,9)")
                Env.MyExec(Tgt, "INSERT INTO customers VALUES (9,'Old','Gone')", "INSERT INTO orderlines VALUES (9,9,9)")
                DL45.My.MySettings.Default.LoadOpt = "UPSERT"
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("4 Rows Processed. 3 Rows Updated. 1 Rows Inserted.", Log)
                Assert.Contains("5 Rows Processed. 4 Rows Updated. 1 Rows Inserted.", Log)
                Assert.Equal("1:Ann:Oslo,2:Bobby:Bern,3:Cy:Lima,4:Dora:Kyiv,9:Old:Gone", Customers())
                Assert.Equal("1:1:5,1:2:60,1:3:9,2:1:7,3:1:8,9:9:9", Lines())

                ' INSERT only adds missing keys: id 5 goes in and ids 1 to 4 are skipped, so Cy
                ' keeps Lima although the source now says Graz.
                Env.MyExec(Src, "UPDATE customers SET city='Graz' WHERE id=3", "INSERT INTO customers VALUES (5,'Ed','Riga')")
                DL45.My.MySettings.Default.LoadOpt = "INSERT"
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("5 Rows Processed. 4 Rows Skipped. 1 Rows Inserted.", Log)
                Assert.Equal("1:Ann:Oslo,2:Bobby:Bern,3:Cy:Lima,4:Dora:Kyiv,5:Ed:Riga,9:Old:Gone", Customers())

                ' UPSERT with DelRows "Y" applies Graz and removes row 9, the one of the six
                ' target customers absent from the source; order line (9,9) goes the same way.
                DL45.My.MySettings.Default.LoadOpt = "UPSERT"
                DL45.My.MySettings.Default.DelRows = "Y"
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("1 of 6 deleted because they were not existing in source table.", Log)
                Assert.Equal("1:Ann:Oslo,2:Bobby:Bern,3:Cy:Graz,4:Dora:Kyiv,5:Ed:Riga", Customers())
                Assert.Equal("1:1:5,1:2:60,1:3:9,2:1:7,3:1:8", Lines())
            End Sub, "LoadOpt", "APPEND", "TruncDel", "D", "DelRows", "N", "JustUpdate", "N", "ImpDefVal", "N", "ConsOpt", "N", "IndOpt", "N", "MySQL_Bulk", "Y", "DLRowBatchSize", 1000)
        Finish()
    End Sub

    ' UPSERT and INSERT need each source key column paired with a target column: a target whose key
    ' column has another name keeps the session on Form4.
    <Fact>
    Public Sub UpsertNeedsTheKeyColumnInTheTarget()
        ' The target's key column is cust_id, not id, so no target column pairs with the source
        ' key.
        Source()
        Env.MyExec(Tgt, "CREATE TABLE customers (cust_id int, name varchar(20), city varchar(20))")
        Dim OnForm4 As Boolean
        Wizard.WithSettings(
            Sub()
                UI.Run(Sub()
                           Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                           Wizard.MySQLSource(Src, "customers")
                           Wizard.MySQLTarget(Tgt)
                           Wizard.F.Form4.NXTButt.PerformClick()
                           ' True only if Form4 is still shown and Form13 never opened.
                           OnForm4 = Wizard.F.Form4.Visible And Not Wizard.F.Form13.Visible
                       End Sub)
            End Sub, "LoadOpt", "UPSERT")
        Assert.True(OnForm4)
        Assert.Contains(UI.Messages, Function(M) M.Contains("Please Choose Comparison Columns for table: customers for UPSERT or INSERT loading option"))
        Finish()
    End Sub

    ' MySqlBulkLoader in batches and for the rest, and the foreign-key box: checked, rows whose
    ' parent is missing load; unchecked, the target refuses them.
    <Fact>
    Public Sub BulkLoaderAndForeignKeyChecks()
        ' Order line (7,1) has no customer 7. seq_1_to_2500 is MariaDB's sequence table, and the
        ' doubled backslashes store names like C:\temp\new1. With a batch size of 1000, the 2500
        ' rows make two full batches and a rest of 500.
        Source("INSERT INTO orderlines VALUES (7,1,1)",
               "CREATE TABLE big (id int NOT NULL PRIMARY KEY, name varchar(20), amount decimal(10,2), made datetime)",
               "INSERT INTO big SELECT seq, concat('C:\\temp\\new', seq), seq / 4, '2024-01-02 03:04:05' FROM seq_1_to_2500")
        ' The target's foreign key makes order 7's line refused unless foreign-key checks are off.
        Env.MyExec(Tgt, "CREATE TABLE customers (id int NOT NULL PRIMARY KEY, name varchar(20), city varchar(20))",
                   "CREATE TABLE orderlines (orderno int NOT NULL, lineno int NOT NULL, qty int, PRIMARY KEY (orderno, lineno), FOREIGN KEY (orderno) REFERENCES customers(id))")
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                ' With the foreign-key box checked, the orphan line (7,1,1) loads along with the
                ' others.
                Log = Wizard.MySQLSession(Src, {"big", "customers", "orderlines"}, Tgt, BulkLoad:=True, NoFKChecks:=True)
                Assert.Contains("Using Bulk Load Method.", Log)
                Assert.Equal("2500", Rows("select count(*) from big"))
                Assert.Equal("C:\temp\new2500:625.00:2024-01-02 03:04:05", Rows("select concat(name,':',amount,':',made) from big where id=2500"))
                Assert.Equal("1:1:5,1:2:6,2:1:7,3:1:8,7:1:1", Lines())

                ' Children go first, since the foreign key blocks deleting customers that still
                ' have lines.
                Env.MyExec(Tgt, "DELETE FROM orderlines", "DELETE FROM customers")
                ' With checks on, the customers load but no order line does, not even those whose
                ' customer exists.
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("a foreign key constraint fails", Log)
                Assert.Equal("5", Rows("select count(*) from customers"))
                Assert.Equal("0", Rows("select count(*) from orderlines"))

                ' With zero dates not allowed on the source screen, a row whose date can't be read
                ' is logged and not loaded.
                Env.MyExec(Src, "SET SESSION sql_mode=''", "INSERT INTO big VALUES (2501, 'zero', 1, '0000-00-00')")
                ' Emptying big means the count below shows only what this run loaded.
                Env.MyExec(Tgt, "DELETE FROM big")
                UI.Run(Sub()
                           Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                           ' The box is cleared before the source screen reads the table; the zero
                           ' date was stored under an empty sql_mode.
                           Wizard.F.MySQLSrc.AllowZeroDTChk.Checked = False
                           Wizard.MySQLSource(Src, "big")
                           Wizard.MySQLTarget(Tgt, BulkLoad:=True)
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Log = Wizard.Run()
                       End Sub)
                ' The 2500 readable rows load and the zero-date row is logged instead.
                Assert.Contains("Error Loading Row:2500", Log)
                Assert.Equal("2500", Rows("select count(*) from big"))
            End Sub, "LoadOpt", "APPEND", "MySQL_Bulk", "Y", "DLRowBatchSize", 1000)
        Finish()
    End Sub

    ' Rows whose value doesn't fit the target column are logged, saved with SaveErrRows, and stop
    ' the table at the error limit; the next table still loads. Row by row (MySQL_Bulk N) and in
    ' multi-row statements (Y), where a refused statement drops its rows.
    <Fact>
    Public Sub RejectedRowsAreSavedUntilTheErrorLimit()
        Source()
        ' name fits 3 characters, so Bobby (row 2) and Dora (row 4) are refused, while Ann, Cy and
        ' Ed fit.
        Env.MyExec(Tgt, "CREATE TABLE customers (id int NOT NULL PRIMARY KEY, name varchar(3), city varchar(20))")
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_loadopt_run.log")
        Dim ErrFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_loadopt_run-ErrRows.log")
        IO.File.Delete(LogFile)
        IO.File.Delete(ErrFile)
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                SaveErrRows = "Y"
                ' With a limit of 2, the second error (Dora) stops customers, so Ed never loads;
                ' the rejected rows land in the file named after LogFile plus -ErrRows.
                G_ErrAllowed = 2
                Log = Wizard.MySQLSession(Src, Both, Tgt, LogFile:=LogFile)
                Assert.Contains("Row 2 has error Data too long for column 'name'", Log)
                Assert.Contains("Aborting Loading Rows for Table :customers As Errors Exceeded 2 Allowed", Log)
                Assert.Equal("1:Ann:Oslo,3:Cy:Lima", Customers())
                Assert.Equal({"2,'Bobby','Rome'", "4,'Dora','Kyiv'"}, IO.File.ReadAllLines(ErrFile))
                Assert.Equal("1:1:5,1:2:6,2:1:7,3:1:8", Lines())

                ' orderlines is dropped so the second run creates it again and still fills it
                ' after customers aborts.
                Env.MyExec(Tgt, "DELETE FROM customers", "DROP TABLE orderlines")
                DL45.My.MySettings.Default.MySQL_Bulk = "Y"
                ' In 2-row statements, Bobby's error refuses the statement holding Ann as well;
                ' that one error reaches the limit of 1, so no customer loads.
                G_ErrAllowed = 1
                Log = Wizard.MySQLSession(Src, Both, Tgt)
                Assert.Contains("Data too long for column 'name'", Log)
                Assert.Contains("Aborting Loading Rows for Table :customers As Errors Exceeded 1 Allowed", Log)
                Assert.Equal("", Customers())
                Assert.Equal("1:1:5,1:2:6,2:1:7,3:1:8", Lines())
            End Sub, "LoadOpt", "APPEND", "MySQL_Bulk", "N", "DLRowBatchSize", 2)
        IO.File.Delete(LogFile)
        IO.File.Delete(ErrFile)
        Finish()
    End Sub

    ' The row limit MyMain sets for the Trial (50) and Standard (100000) editions stops each table
    ' there and shows the upgrade button: through the bulk loader, and in multi-row statements whose
    ' batch size doesn't divide the limit.
    <Fact>
    Public Sub EditionRowLimits()
        ' 100001 rows is one more than the Standard limit.
        Source("CREATE TABLE big (id int NOT NULL PRIMARY KEY, name varchar(20))",
               "INSERT INTO big SELECT seq, concat('n', seq) FROM seq_1_to_100001")
        Dim Log As String = ""
        Dim Upgrade As Boolean
        ' Read after the run, while Form14 still shows the upgrade button.
        Dim Check As Action = Sub() Upgrade = Wizard.F.Form14.UpgButton.Visible
        Wizard.WithSettings(
            Sub()
                ' Trial: the bulk loader must stop big at 50 rows, while customers' 5 rows stay
                ' under the limit.
                DLEdition = "T"
                MaxRowsLimit = 50
                LimitMsg = "Reached Trial Edition limit of 50 Rows. Please purchase a registered version of Data Loader to remove this limit"
                Log = Wizard.MySQLSession(Src, {"big", "customers"}, Tgt, BulkLoad:=True, AfterRun:=Check)
                Assert.Contains("Reached Trial Edition limit of 50 Rows.", Log)
                Assert.True(Upgrade)
                Assert.Equal("50/5", Rows("select concat((select count(*) from big),'/',(select count(*) from customers))"))

                DLEdition = "S"
                MaxRowsLimit = 100000
                LimitMsg = "Reached Standard Edition limit of 100000 Rows. Please purchase a Professional or Enterprise Edition of Data Loader to remove this limit"
                Upgrade = False
                ' Without the bulk loader, 300-row statements don't divide 100000 (333 full
                ' batches reach 99900), so the last one must stop at 100 rows. LoadOpt DELETE with
                ' TruncDel T empties the tables first, so the count is not added to the Trial
                ' run's 50.
                Log = Wizard.MySQLSession(Src, {"big", "customers"}, Tgt, AfterRun:=Check)
                Assert.Contains("Reached Standard Edition limit of 100000 Rows.", Log)
                Assert.True(Upgrade)
                Assert.Equal("100000/5", Rows("select concat((select count(*) from big),'/',(select count(*) from customers))"))
            End Sub, "LoadOpt", "DELETE", "TruncDel", "T", "MySQL_Bulk", "Y", "DLRowBatchSize", 300)
        Finish()
    End Sub

    ' Form14's Cancel during a run: the table stops at the next batch sent, and the next table is not
    ' loaded.
    <Fact>
    Public Sub CancelledRunStopsAtTheNextBatch()
        ' 2500 rows in batches of 1000 give at least two label updates before the table ends.
        Source("CREATE TABLE big (id int NOT NULL PRIMARY KEY, name varchar(20))",
               "INSERT INTO big SELECT seq, concat('n', seq) FROM seq_1_to_2500")
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                Log = Wizard.MySQLSession(Src, {"big", "customers"}, Tgt, BeforeRun:=
                    Sub()
                        ' When Label2 first reports "Rows Loaded" with Cancel enabled, Cancel is
                        ' clicked; the confirmation prompt shows up in UI.Messages.
                        AddHandler Wizard.F.Form14.Label2.TextChanged,
                            Sub(Lbl, E)
                                If CType(Lbl, Label).Text.EndsWith("Rows Loaded") And Wizard.F.Form14.CNCLButt.Enabled Then Wizard.F.Form14.CNCLButt.PerformClick()
                            End Sub
                    End Sub)
            End Sub, "LoadOpt", "APPEND", "MySQL_Bulk", "Y", "DLRowBatchSize", 1000)
        Assert.Contains(UI.Messages, Function(M) M.Contains("Are you sure to cancel Loading"))
        Assert.Contains("User Requested to cancel loading", Log)
        Assert.DoesNotContain("customers", Log)
        ' 2000 rows: the first batch, then the one sent after the click; the last 500 never go.
        Assert.Equal("2000", Rows("select count(*) from big"))
        ' The cancelled run never reaches customers, so its table is not even created.
        Assert.Equal("0", Rows("select count(*) from information_schema.tables where table_schema='" & Tgt & "' and table_name='customers'"))
        Finish()
    End Sub

    ' UPSERT into existing tables, deleting target rows missing from the source: a NULL BLOB after
    ' a non-NULL one stays NULL, orders, whose target key order_no is paired with the source's
    ' ono (as Form5 sets it), loses its row 99, and folders, keyed on a Windows path, updates its
    ' C:\data\ row and loses D:\old\.
    <Fact>
    Public Sub UpsertKeepsNullBlobAndDeletesWithTheTargetKeyName()
        Dim S As String = "dlt_fix3_upsert_src", T As String = "dlt_fix3_upsert_tgt"
        Env.AfterLicence()
        Env.InstallRepo()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & S, "DROP DATABASE IF EXISTS " & T)
        ' Photo 2's NULL BLOB follows photo 1's value. Orders are keyed on ono, and the folder
        ' path is stored as C:\data\ after SQL unescaping.
        Env.MyExec(S, "CREATE TABLE photos (id int PRIMARY KEY, pic blob)", "INSERT INTO photos VALUES (1,'abc'),(2,NULL)",
                   "CREATE TABLE orders (ono int PRIMARY KEY, item varchar(20))", "INSERT INTO orders VALUES (10,'pen'),(11,'ink')",
                   "CREATE TABLE folders (path varchar(20) PRIMARY KEY, files int)", "INSERT INTO folders VALUES ('C:\\data\\',5)")
        ' The target keys orders on order_no and holds order 99 and folder D:\old\, neither of
        ' which is in the source.
        Env.MyExec(T, "CREATE TABLE photos (id int PRIMARY KEY, pic blob)",
                   "CREATE TABLE orders (order_no int PRIMARY KEY, item varchar(20))", "INSERT INTO orders VALUES (10,'old'),(99,'gone')",
                   "CREATE TABLE folders (path varchar(20) PRIMARY KEY, files int)", "INSERT INTO folders VALUES ('C:\\data\\',1),('D:\\old\\',2)")
        Wizard.WithSettings(
            Sub()
                UI.Run(Sub()
                           Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                           Wizard.MySQLSource(S, "photos", "orders", "folders")
                           Wizard.MySQLTarget(T)
                           ' Pairs orders' source key with order_no, as Form5 would, before Next
                           ' runs Form4's comparison-column check.
                           STabs(Array.FindIndex(STabs, Function(X) X.TableName = "orders")).DCName1 = "order_no"
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Wizard.Run()
                       End Sub)
            End Sub, "LoadOpt", "UPSERT", "DelRows", "Y", "JustUpdate", "N")
        ' Photo 2 stays NULL, orders 10 and 11 take the source's items while 99 is deleted, and
        ' C:\data\ is updated to 5 files while D:\old\ is deleted.
        Assert.Equal("1:abc,2:NULL", Env.MyScalar(T, "select group_concat(concat(id,':',ifnull(cast(pic as char),'NULL')) order by id) from photos"))
        Assert.Equal("10:pen,11:ink", Env.MyScalar(T, "select group_concat(concat(order_no,':',item) order by order_no) from orders"))
        Assert.Equal("C:\data\:5", Env.MyScalar(T, "select group_concat(concat(path,':',files) order by path) from folders"))
        ' Dropped here instead of in Finish, since these databases have their own names.
        Env.MyExec("", "DROP DATABASE " & S, "DROP DATABASE " & T)
    End Sub
End Class
