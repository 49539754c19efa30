Imports P = DL45.My.MyProject

''' <summary>
''' Database to text files and database to SQL script, driven through the wizard's own screens
''' from Form1 to Form4 / Form4SQL, then started as Form13 hands the run to Form14.
''' </summary>
Public Class TextAndScriptTests
    ''' <summary>
    ''' Name of the MySQL source database that MakeSource fills, ChooseMySQLSource selects from, and
    ''' most tests drop at their end; Env.MyExec takes it as its first argument to run statements
    ''' inside that database, while an empty first argument runs server-level statements such as
    ''' DROP DATABASE.
    ''' </summary>
    Friend Const SrcDB As String = "dlt_textscript_src"


    ''' <summary>
    ''' Rebuilds the three source tables from scratch, dropping each one first so a rerun starts
    ''' from the same rows. The customers table has a NULL city and a name containing an apostrophe.
    ''' The orders table has a two-place decimal, a datetime and a NULL datetime. The readings table
    ''' gets 60 rows, numbered 1 to 60 by the recursive CTE. That is more than the 50-row trial
    ''' limit used further down.
    ''' </summary>
    Friend Shared Sub MakeSource()
        ' The doubled apostrophe is SQL escaping, so the stored name holds one apostrophe. The
        ' text file then shows it single inside the qualifier, and each script doubles it again.
        Env.MyExec(SrcDB, "DROP TABLE IF EXISTS customers", "DROP TABLE IF EXISTS orders", "DROP TABLE IF EXISTS readings",
                   "CREATE TABLE customers (id int NOT NULL PRIMARY KEY, name varchar(20), city varchar(15))",
                   "INSERT INTO customers VALUES (1, 'Ann', 'Oslo'), (2, 'Bob O''Neil', NULL), (3, 'Cy', 'Rome')",
                   "CREATE TABLE orders (orderno int NOT NULL PRIMARY KEY, custid int, amount decimal(8,2), shipped datetime)",
                   "INSERT INTO orders VALUES (10, 1, 12.50, '2024-03-07 14:05:09'), (11, 3, 7.25, NULL)",
                   "CREATE TABLE readings (n int)",
                   "INSERT INTO readings WITH RECURSIVE s(n) AS (SELECT 1 UNION ALL SELECT n + 1 FROM s WHERE n < 60) SELECT n FROM s")
    End Sub

    ''' <summary>Form1 → MySQLSrc, connected to the test database, the tables chosen, Next.</summary>
    Friend Shared Sub ChooseMySQLSource(ByVal TargetOption As Integer, ByVal ParamArray Tables() As String)
        ' Kinds picks the MySQL source kind and the given target option, and MySQLSource connects
        ' and selects the tables. An empty ParamArray arrives as a zero-length array, not Nothing,
        ' so the Length test falls back to customers and orders. The trial test passes "readings"
        ' on its own.
        Wizard.Kinds(Wizard.MySQLKind, TargetOption)
        Wizard.MySQLSource(SrcDB, If(Tables.Length = 0, {"customers", "orders"}, Tables))
    End Sub

    ''' <summary>
    ''' Any folder left from an earlier run is deleted recursively before it is recreated. The file
    ''' assertions, and Assert.Single on a name pattern, then see only what this run wrote.
    ''' </summary>
    Friend Shared Function NewFolder(ByVal Name As String) As String
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), Name)
        If IO.Directory.Exists(Dir) Then IO.Directory.Delete(Dir, True)
        IO.Directory.CreateDirectory(Dir)
        Return Dir
    End Function

    ' A MySQL source into delimited text files: the chosen delimiter, text qualifier (strings
    ' only, NULL left empty), header line and extension, one file per table in the chosen folder.
    <Fact>
    Public Sub MySQLTablesToDelimitedTextFiles()
        Env.AfterLicence()
        Env.InstallRepo()
        MakeSource()
        Dim Dir As String = NewFolder("dlt_text_delim")
        Dim Log As String = ""
        UI.Run(Sub()
                   ChooseMySQLSource(6)
                   ' Option1(2), the TQ entry at index 1, the header check and the "csv" extension
                   ' give the semicolons, single quotes, header line and .csv names expected
                   ' below. The folder in FName is where one file per table is written.
                   P.Forms.Form12c.Option1(2).Checked = True
                   P.Forms.Form12c.TQ.SelectedIndex = 1
                   P.Forms.Form12c.ColNames.Checked = True
                   P.Forms.Form12c.DefExt.Text = "csv"
                   P.Forms.Form12c.FName.Text = Dir
                   P.Forms.Form12c.NXTBUTT.PerformClick()
                   P.Forms.Form4.NXTButt.PerformClick()
                   ' The run is given a log path inside the output folder. The returned text and
                   ' the log file are checked separately below: the file must hold the customers
                   ' count and the returned text the orders count.
                   Log = Wizard.Run(IO.Path.Combine(Dir, "run.log"))
               End Sub)
        ' The header comes from ColNames. Only string values get the qualifier, and numbers do
        ' not. The NULL city leaves nothing after the final semicolon. The inner apostrophe is
        ' written as is, not doubled.
        Assert.Equal({"id;name;city", "1;'Ann';'Oslo'", "2;'Bob O'Neil';", "3;'Cy';'Rome'"}, IO.File.ReadAllLines(IO.Path.Combine(Dir, "customers.csv")))
        ' The datetime is compared through CStr of a Date literal, so the expected text follows
        ' the current culture's date format, just as the written file does. The decimal keeps both
        ' places that decimal(8,2) stores.
        Assert.Equal({"orderno;custid;amount;shipped", "10;1;12.50;" & CStr(#3/7/2024 2:05:09 PM#), "11;3;7.25;"}, IO.File.ReadAllLines(IO.Path.Combine(Dir, "orders.csv")))
        Assert.Contains("3 Rows Loaded", IO.File.ReadAllText(IO.Path.Combine(Dir, "run.log")))
        Assert.Contains("2 Rows Loaded", Log)
        Env.MyExec("", "DROP DATABASE " & SrcDB)
    End Sub

    ' An Oracle source (the stand-in) into fixed-width files with the default extension: each
    ' value padded to its column's width, no delimiter or qualifier; a table with a long (BLOB)
    ' column can't be written fixed and is skipped after its header; columns typed MEDIUMINT and
    ' LONGINT in Form5 get header cells as wide as their numbers.
    <Fact>
    Public Sub OracleTablesToFixedWidthTextFiles()
        Env.AfterLicence()
        Env.InstallRepo()
        ' The tables are prepared through the program's own DLClass with the provider names "ODAC"
        ' and "ORACLE". That connection is closed again before the wizard opens its own. STOCK has
        ' numbers of precision 6 and 12 and a five-character string, DEPT has a NULL LOC, and
        ' PHOTO has a BLOB column.
        Dim OraConn As String = "Data Source=dlttextora:1521/ORCL;User Id=SCOTT;Password=tiger"
        Dim Ora As New DLClass
        Ora.OpenConnection(OraConn, "ODAC", "ORACLE")
        For Each S As String In {"DROP TABLE IF EXISTS DEPT", "DROP TABLE IF EXISTS PHOTO", "DROP TABLE IF EXISTS STOCK",
                                 "CREATE TABLE STOCK (QTY NUMBER(6), BIG NUMBER(12), ITEM VARCHAR2(5))", "INSERT INTO STOCK VALUES (5, 123456, 'pen')",
                                 "CREATE TABLE DEPT (DEPTNO NUMBER(4), DNAME VARCHAR2(10), LOC VARCHAR2(8))",
                                 "INSERT INTO DEPT VALUES (10, 'SALES', 'PARIS'), (20, 'RESEARCH', NULL), (30, 'OPS', 'LIMA')",
                                 "CREATE TABLE PHOTO (ID NUMBER(4), PIC BLOB)", "INSERT INTO PHOTO VALUES (1, x'0102')"}
            Ora.GetCommand(S).ExecuteNonQuery()
        Next
        Ora.CloseConnection()
        Dim Dir As String = NewFolder("dlt_text_fixed")
        Dim Log As String = ""
        UI.Run(Sub()
                   ' ConnButt fills OraSrcTables from the connection, so the three names can only
                   ' be selected after the click. They are selected by name, not by position.
                   Wizard.Kinds(Wizard.OracleKind, 6)
                   With P.Forms.Form6
                       .OrclUsr.Text = "SCOTT"
                       .OrclPwd.Text = "tiger"
                       .HostOrIP.Text = "dlttextora"
                       .TB_SID.Text = "ORCL"
                       .ConnButt.PerformClick()
                       .OraSrcTables.SelectedItems.Add("DEPT")
                       .OraSrcTables.SelectedItems.Add("PHOTO")
                       .OraSrcTables.SelectedItems.Add("STOCK")
                       .NXTButt.PerformClick()
                   End With
                   P.Forms.Form12c.FileFormatOpt(1).Checked = True
                   P.Forms.Form12c.ColNames.Checked = True
                   ' An empty extension gives the .txt names read back below.
                   P.Forms.Form12c.DefExt.Text = ""
                   P.Forms.Form12c.FName.Text = Dir
                   P.Forms.Form12c.NXTBUTT.PerformClick()
                   ' Clicking column 1 of row 2 of Form4's grid opens Form5 as a dialog for the
                   ' third table. Form5's first two rows being QTY and BIG shows that this is
                   ' STOCK. OnDialog then retypes those two columns.
                   WizardTests.ClickGridCell(P.Forms.Form4.DG, 1, 2)
                   P.Forms.Form4.NXTButt.PerformClick()
                   ' An empty log path: the log text is only returned, and the "Cannot Create" and
                   ' "Skipping" lines are looked for in it.
                   Log = Wizard.Run("")
               End Sub,
               OnDialog:=Function(F)
                             ' OnDialog is handed each dialog the run opens. Anything other than
                             ' Form5 is given DialogResult.None. Form5 is closed through its own
                             ' OK button after its TgtType cells are changed.
                             Dim Map As Form5 = TryCast(F, Form5)
                             If Map Is Nothing Then Return DialogResult.None
                             Map.DG.Rows(0).Cells("TgtType").Value = "MEDIUMINT"
                             Map.DG.Rows(1).Cells("TgtType").Value = "LONGINT"
                             Map.OKButt.PerformClick()
                             Return DialogResult.None
                         End Function)
        ' DEPT.txt has one header line and three rows. DEPTNO values are right-aligned in 7
        ' characters ("     10"), so the header's DEPTNO gets at least one trailing space. DNAME
        ' is left-aligned in 10 and LOC in 8, and the NULL LOC becomes eight spaces.
        Dim Dept() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "DEPT.txt"))
        Assert.Equal(4, Dept.Length)
        Assert.Matches("^DEPTNO +DNAME     LOC     $", Dept(0))
        Assert.Equal({"     10SALES     PARIS   ", "     20RESEARCH          ", "     30OPS       LIMA    "}, Dept.Skip(1))
        ' PHOTO.txt holds only its header line, because the BLOB column stops the rows after the
        ' header.
        Assert.Equal(1, IO.File.ReadAllLines(IO.Path.Combine(Dir, "PHOTO.txt")).Length)
        ' With the Form5 types, QTY and BIG both take 7 characters: 5 becomes six spaces and "5",
        ' and 123456 gets one leading space. ITEM keeps its width of 5 and is left-aligned ("pen
        ' "), and the header cells are padded to the same widths.
        Assert.Equal({"QTY    BIG    ITEM ", "      5 123456pen  "}, IO.File.ReadAllLines(IO.Path.Combine(Dir, "STOCK.txt")))
        Assert.Contains("Cannot Create Fixed Length File", Log)
        Assert.Contains("Skipping table", Log)
    End Sub

    ' Text files, and a polled text file, into fixed-width text files, their columns typed Text in
    ' Form5: each value padded to its own column's width (the header's), and a file with no rows
    ' gets its header line and is closed, so the same run again can write it. The Jet text
    ' provider can't be had here, so after the source screen the Oracle stand-in's SQLite file
    ' serves the same files' rows.
    <Fact>
    Public Sub TextFilesToFixedWidthTextFiles()
        Env.AfterLicence()
        Env.InstallRepo()
        ' people.txt has a header and two rows, and nobody.txt has only the header. Both sit in a
        ' fresh folder, so the file list offers exactly these two.
        Dim Src As String = NewFolder("dlt_t2t_src"), Dir As String = NewFolder("dlt_t2t_dst")
        IO.File.WriteAllText(IO.Path.Combine(Src, "people.txt"), "CODE,NAME" & vbCrLf & "A1,Ann" & vbCrLf & "B22,Bob" & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(Src, "nobody.txt"), "CODE,NAME" & vbCrLf)
        Dim Ora As New DLClass
        ' A separate database holds tables named after the two files, with matching rows. CHAR(4)
        ' and CHAR(8) set the widths: "CODE" fills 4 and "NAME" is padded to 8, making a header of
        ' 12 characters. "A1" is padded to 4 and "Ann" to 8.
        Ora.OpenConnection("Data Source=dlttexttotext", "ODAC", "ORACLE")
        For Each S As String In {"DROP TABLE IF EXISTS [people.txt]", "DROP TABLE IF EXISTS [nobody.txt]",
                                 "CREATE TABLE [people.txt] (CODE CHAR(4), NAME CHAR(8))", "INSERT INTO [people.txt] VALUES ('A1', 'Ann'), ('B22', 'Bob')",
                                 "CREATE TABLE [nobody.txt] (CODE CHAR(4), NAME CHAR(8))"}
            Ora.GetCommand(S).ExecuteNonQuery()
        Next
        Ora.CloseConnection()
        Dim Logs As New List(Of String)
        ' This is the shared tail of all three sessions. SConn and SConnType are set after the
        ' source screen's Next, so the later screens and the run read rows through this
        ' connection. It then chooses fixed-width output with a header and the given extension,
        ' types each table's columns, runs, and finishes.
        Dim ToFixed As Action(Of String) =
            Sub(Ext)
                SConn = "Data Source=dlttexttotext"
                SConnType = "ODAC"
                P.Forms.Form12c.FileFormatOpt(1).Checked = True
                P.Forms.Form12c.ColNames.Checked = True
                P.Forms.Form12c.DefExt.Text = Ext
                P.Forms.Form12c.FName.Text = Dir
                P.Forms.Form12c.NXTBUTT.PerformClick()
                ' STabs holds the chosen tables, and one grid row is clicked for each. Form5
                ' therefore opens once per table, and OnDialog sets every column to Text.
                For Row As Integer = 0 To UBound(STabs)
                    WizardTests.ClickGridCell(P.Forms.Form4.DG, 1, Row)
                Next
                P.Forms.Form4.NXTButt.PerformClick()
                Logs.Add(Wizard.Run(""))
                ' Finishing Form14 ends the session, so the next pass can start a new wizard
                ' inside the same UI.Run.
                P.Forms.Form14.FinishButt.PerformClick()
            End Sub
        UI.Run(Sub()
                   ' The two passes write the same .txt files into the same folder. The second
                   ' pass can only write nobody.txt if the first closed it after its header. The
                   ' "File already open" check below depends on that.
                   For Pass As Integer = 1 To 2
                       ' Source kind 6 is followed by Form11 and kind 7 by Form11Poll, as the
                       ' screens filled next show.
                       Wizard.Kinds(6, 6)
                       With P.Forms.Form11
                           .FolderName.Text = Src
                           ' The first extension entry lists the folder's files. Both are checked,
                           ' and the first is also selected.
                           .FileExtCombo.SelectedIndex = 0
                           .FilesList.SelectedIndex = 0
                           .FilesList.SetItemChecked(0, True)
                           .FilesList.SetItemChecked(1, True)
                           .NXTBUTT.PerformClick()
                       End With
                       ToFixed("txt")
                   Next
                   Wizard.Kinds(7, 6)
                   With P.Forms.Form11Poll
                       .TxtFile.Text = Src & "\people.txt"
                       ' TQ is moved to index 1 and back to 0. This raises its change event at
                       ' least once, while the screen ends on the first entry.
                       .TextPreview.Text = "x"
                       .TQ.SelectedIndex = 1
                       .TQ.SelectedIndex = 0
                       .NXTBUTT.PerformClick()
                   End With
                   ' The polled file uses the "lst" extension, so its output is people.lst. It has
                   ' to match people.txt line for line.
                   ToFixed("lst")
               End Sub,
               OnDialog:=Function(F)
                             Dim Map As Form5 = TryCast(F, Form5)
                             If Map Is Nothing Then Return DialogResult.None
                             For Each Row As DataGridViewRow In Map.DG.Rows
                                 Row.Cells("TgtType").Value = "Text"
                             Next
                             Map.OKButt.PerformClick()
                             Return DialogResult.None
                         End Function)
        For Each Name As String In {"people.txt", "people.lst"}
            ' Each value is padded to its column's CHAR width, and no delimiter separates the
            ' columns.
            Assert.Equal({"CODENAME    ", "A1  Ann     ", "B22 Bob     "}, IO.File.ReadAllLines(IO.Path.Combine(Dir, Name)))
        Next
        Assert.Equal({"CODENAME    "}, IO.File.ReadAllLines(IO.Path.Combine(Dir, "nobody.txt")))
        ' Logs holds three entries: two folder passes and the polled file. Each must report the
        ' two people rows and no file conflict.
        Assert.All(Logs, Sub(L) Assert.Contains("2 Rows Loaded", L))
        Assert.All(Logs, Sub(L) Assert.DoesNotContain("File already open", L))
    End Sub

    ' Form12c and SQLTargetFrm keep the wizard where it is while a folder, a delimiter, a file
    ' name or the database to create is missing, or the delimiter is a double quote.
    <Fact>
    Public Sub TextAndScriptTargetsRefuseMissingInputs()
        Env.AfterLicence()
        MakeSource()
        Dim Form4Shown As Boolean = True, Form4SQLShown As Boolean = True
        UI.Run(Sub()
                   ' This sequence should produce three messages in order. An empty folder gives
                   ' the first one on Next. A folder together with Other (Option1(3)) and an empty
                   ' OthFormat gives the second on Next. Typing the double quote into OthFormat
                   ' gives the third, without another Next.
                   ChooseMySQLSource(6)
                   P.Forms.Form12c.FName.Text = ""
                   P.Forms.Form12c.NXTBUTT.PerformClick()
                   P.Forms.Form12c.FName.Text = IO.Path.GetTempPath()
                   P.Forms.Form12c.Option1(3).Checked = True
                   P.Forms.Form12c.NXTBUTT.PerformClick()
                   P.Forms.Form12c.OthFormat.Text = """"
                   Form4Shown = P.Forms.Form4.Visible
               End Sub)
        ' Only the text after the first ": " is compared. For "Caption: Text" that keeps "Text". A
        ' message with no ": " would lose only its first character, because IndexOf gives -1 and
        ' -1 + 2 = 1.
        Assert.Equal({"Please enter the Folder Name", "Please enter Delimiting Characater", "Invalid Delimiting Character"}, UI.Messages.Select(Function(M) M.Substring(M.IndexOf(": ") + 2)))
        Assert.False(Form4Shown)
        UI.Run(Sub()
                   ' Two messages are expected on SQLTargetFrm. An empty script file name gives
                   ' the first. With a name set, ticking CRDBChk with an empty MySQLDB gives the
                   ' second.
                   ChooseMySQLSource(7)
                   P.Forms.SQLTargetFrm.SQLFName.Text = ""
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.SQLTargetFrm.SQLFName.Text = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_script_refused.sql")
                   P.Forms.SQLTargetFrm.CRDBChk.Checked = True
                   P.Forms.SQLTargetFrm.MySQLDB.Text = ""
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   Form4SQLShown = P.Forms.Form4SQL.Visible
               End Sub)
        Env.AfterLicence()
        ' Only the two SQLTargetFrm messages are in UI.Messages at this point. The three Form12c
        ' messages from the first UI.Run are no longer in the list.
        Assert.Equal({"Please enter the output SQL Filename", "Please enter the name from target MySQL Database"}, UI.Messages.Select(Function(M) M.Substring(M.IndexOf(": ") + 2)))
        Assert.False(Form4SQLShown)
        Env.MyExec("", "DROP DATABASE " & SrcDB)
    End Sub

    ' A MySQL source into a MySQL script: create database, table options (engine, character set,
    ' version), bulk inserts, comments and Unix line breaks, over an existing file; fed to the
    ' MariaDB client the script builds the same rows in a new database.
    <Fact>
    Public Sub MySQLTablesToMySQLScript()
        Env.AfterLicence()
        Env.InstallRepo()
        MakeSource()
        Dim Tgt As String = "dlt_textscript_tgt"
        ' The target database is dropped first so that the script's CREATE DATABASE, and feeding
        ' it to the client below, succeed on a rerun.
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Tgt)
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_script_mysql.sql")
        ' The existing content proves the overwrite option. The StartsWith check below fails if
        ' "old content" is still at the front.
        IO.File.WriteAllText(Script, "old content")
        UI.Run(Sub()
                   ChooseMySQLSource(7)
                   P.Forms.SQLTargetFrm.SQLFName.Text = Script
                   P.Forms.SQLTargetFrm.SQLFNameOverwriteOpt.Checked = True
                   ' Option2 goes with the line-feed-only breaks checked below, as Option1 goes
                   ' with CRLF in the MS SQL test.
                   P.Forms.SQLTargetFrm.Option2.Checked = True
                   P.Forms.SQLTargetFrm.InsComments.Checked = True
                   P.Forms.SQLTargetFrm.CRDBChk.Checked = True
                   P.Forms.SQLTargetFrm.MySQLDB.Text = Tgt
                   P.Forms.SQLTargetFrm.TgtEngine.Text = "MyISAM"
                   P.Forms.SQLTargetFrm.CharSetList.Text = "latin1"
                   P.Forms.SQLTargetFrm.OptionMySQLVer56.Checked = True
                   P.Forms.SQLTargetFrm.BulkInsertChk.Checked = True
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   Wizard.Run("")
               End Sub)
        Env.AfterLicence()
        Dim Text As String = IO.File.ReadAllText(Script)
        Assert.StartsWith("#MySQL SQL Dump File. Created on: ", Text)
        Assert.DoesNotContain(vbCr, Text)
        ' The expected tail shows how the options come out. CREATE DATABASE and USE are present.
        ' Comment blocks start with "#". int becomes INTEGER. CharSet and Engine follow the column
        ' list. The bulk insert joins rows with ",\n" and ends with ";". The apostrophe is
        ' doubled. The datetime has hyphens between all its parts, time included.
        Assert.EndsWith(
            "CREATE DATABASE dlt_textscript_tgt;" & vbLf & "USE dlt_textscript_tgt;" & vbLf &
            "#" & vbLf & "# Tables Structure for : customers" & vbLf & "#" & vbLf & " " & vbLf &
            "CREATE TABLE `customers` (" & vbLf & "`id` INTEGER," & vbLf & "`name` VARCHAR(20)," & vbLf & "`city` VARCHAR(15)" & vbLf & ") CharSet=latin1 Engine=MyISAM;" & vbLf & " " & vbLf &
            "#" & vbLf & "# Dumping Rows for Table : customers" & vbLf & "#" & vbLf & " " & vbLf &
            "INSERT INTO `customers` ( `id`, `name`, `city`) VALUES (1,'Ann','Oslo')," & vbLf & "(2,'Bob O''Neil',NULL)," & vbLf & "(3,'Cy','Rome');" & vbLf & " " & vbLf &
            "#" & vbLf & "# Tables Structure for : orders" & vbLf & "#" & vbLf & " " & vbLf &
            "CREATE TABLE `orders` (" & vbLf & "`orderno` INTEGER," & vbLf & "`custid` INTEGER," & vbLf & "`amount` DECIMAL(8,2)," & vbLf & "`shipped` DATETIME" & vbLf & ") CharSet=latin1 Engine=MyISAM;" & vbLf & " " & vbLf &
            "#" & vbLf & "# Dumping Rows for Table : orders" & vbLf & "#" & vbLf & " " & vbLf &
            "INSERT INTO `orders` ( `orderno`, `custid`, `amount`, `shipped`) VALUES (10,1,12.50,'2024-03-07-14-05-09')," & vbLf & "(11,3,7.25,NULL);" & vbLf & " " & vbLf, Text)

        ' The password follows -p with no space, as the mysql client expects. Standard input is
        ' closed after the script so the client sees end of input and exits. Standard error is
        ' read to its end before WaitForExit, so a full error pipe cannot block the client; the
        ' error text is then shown if the exit code is not 0.
        Dim Client As New Process With {.StartInfo = New ProcessStartInfo("mysql", "-h " & Env.MyHost & " -u " & Env.MyUser & " -p" & Env.MyPwd) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardError = True}}
        Client.Start()
        Client.StandardInput.Write(Text)
        Client.StandardInput.Close()
        Dim ClientErr As String = Client.StandardError.ReadToEnd()
        Client.WaitForExit()
        Assert.True(Client.ExitCode = 0, ClientErr)
        ' The MyISAM engine option must reach the created table, as seen from information_schema.
        Assert.Equal("MyISAM", Env.MyScalar(Tgt, "SELECT engine FROM information_schema.tables WHERE table_schema = '" & Tgt & "' AND table_name = 'orders'"))
        ' Each query folds a whole table into one string, with QUOTE around every value and rows
        ' in key order. QUOTE turns NULL into the word NULL, so NULL cells are compared too. Equal
        ' strings in source and target mean the hyphenated datetime was read back as the same
        ' value.
        For Each Q As String In {"SELECT GROUP_CONCAT(CONCAT_WS(',', QUOTE(id), QUOTE(name), QUOTE(city)) ORDER BY id SEPARATOR ';') FROM customers",
                                 "SELECT GROUP_CONCAT(CONCAT_WS(',', QUOTE(orderno), QUOTE(custid), QUOTE(amount), QUOTE(shipped)) ORDER BY orderno SEPARATOR ';') FROM orders"}
            Assert.Equal(Env.MyScalar(SrcDB, Q), Env.MyScalar(Tgt, Q))
        Next
        Env.MyExec("", "DROP DATABASE " & Tgt, "DROP DATABASE " & SrcDB)
    End Sub

    ' The MS SQL dialect appended to an existing file, with Windows line breaks and no comments:
    ' bracketed names, sized decimals, one statement a row without terminator.
    <Fact>
    Public Sub MySQLTablesToMSSQLScript()
        Env.AfterLicence()
        Env.InstallRepo()
        MakeSource()
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_script_mssql.sql")
        ' The line written first has to survive: the append option adds the dump after it, and
        ' StartsWith checks for both.
        IO.File.WriteAllText(Script, "-- kept" & vbCrLf)
        UI.Run(Sub()
                   ChooseMySQLSource(5)
                   P.Forms.SQLTargetFrm.SQLFName.Text = Script
                   P.Forms.SQLTargetFrm.SQLFNameAppendOpt.Checked = True
                   P.Forms.SQLTargetFrm.Option1.Checked = True
                   P.Forms.SQLTargetFrm.InsComments.Checked = False
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   Wizard.Run("")
               End Sub)
        Env.AfterLicence()
        Dim Text As String = IO.File.ReadAllText(Script)
        Assert.StartsWith("-- kept" & vbCrLf & "--MSSQL SQL Dump File. Created on: ", Text)
        ' The counts agree only when every line feed belongs to a CRLF pair. A text with one bare
        ' LF among CRLF lines gives one more part on the vbLf split.
        Assert.Equal(Text.Split(vbLf).Length, Text.Split(vbCrLf).Length)
        ' In the MS SQL form, names are bracketed, int becomes INT, and decimal(8,2) becomes
        ' NUMERIC(8,2). Each row gets its own INSERT with no semicolon, and the datetime keeps a
        ' space between date and time. With InsComments off, the "--" structure and row headings
        ' are absent.
        Assert.EndsWith(
            "-- " & vbCrLf &
            "CREATE TABLE [customers] (" & vbCrLf & "[id] INT," & vbCrLf & "[name] VARCHAR(20)," & vbCrLf & "[city] VARCHAR(15)" & vbCrLf & ");" & vbCrLf &
            "INSERT INTO [customers] ( [id], [name], [city]) VALUES (1,'Ann','Oslo')" & vbCrLf &
            "INSERT INTO [customers] ( [id], [name], [city]) VALUES (2,'Bob O''Neil',NULL)" & vbCrLf &
            "INSERT INTO [customers] ( [id], [name], [city]) VALUES (3,'Cy','Rome')" & vbCrLf &
            "CREATE TABLE [orders] (" & vbCrLf & "[orderno] INT," & vbCrLf & "[custid] INT," & vbCrLf & "[amount] NUMERIC(8,2)," & vbCrLf & "[shipped] DATETIME" & vbCrLf & ");" & vbCrLf &
            "INSERT INTO [orders] ( [orderno], [custid], [amount], [shipped]) VALUES (10,1,12.50,'2024-03-07 14:05:09')" & vbCrLf &
            "INSERT INTO [orders] ( [orderno], [custid], [amount], [shipped]) VALUES (11,3,7.25,NULL)" & vbCrLf, Text)
        Env.MyExec("", "DROP DATABASE " & SrcDB)
    End Sub

    ' The Oracle dialect with the NEW option: the named file stays as it was and the script goes
    ' to a new file named after it and the time; SQL*Plus scan off around it, TO_DATE for dates.
    <Fact>
    Public Sub MySQLTablesToOracleScriptInNewFile()
        Env.AfterLicence()
        Env.InstallRepo()
        MakeSource()
        Dim Dir As String = NewFolder("dlt_script_ora")
        Dim Script As String = IO.Path.Combine(Dir, "ora.sql")
        ' The NEW option must leave this file unchanged and write next to it instead.
        IO.File.WriteAllText(Script, "kept")
        UI.Run(Sub()
                   ChooseMySQLSource(8)
                   P.Forms.SQLTargetFrm.SQLFName.Text = Script
                   P.Forms.SQLTargetFrm.SQLFNameNewOpt.Checked = True
                   P.Forms.SQLTargetFrm.Option2.Checked = True
                   P.Forms.SQLTargetFrm.InsComments.Checked = True
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   Wizard.Run("")
               End Sub)
        Env.AfterLicence()
        Assert.Equal("kept", IO.File.ReadAllText(Script))
        ' Exactly one "ora_*.sql" file may exist, which holds because NewFolder emptied the
        ' folder. The regex requires the base name, then two digits, a three-letter month, a
        ' four-digit year and three two-digit groups, all joined by underscores.
        Dim NewFile As String = Assert.Single(IO.Directory.GetFiles(Dir, "ora_*.sql"))
        Assert.Matches("^ora_\d\d_[A-Za-z]{3}_\d{4}_\d\d_\d\d_\d\d\.sql$", IO.Path.GetFileName(NewFile))
        Dim Text As String = IO.File.ReadAllText(NewFile)
        Assert.StartsWith("--ORACLE SQL Dump File. Created on: ", Text)
        ' In the Oracle form, SET SCAN OFF and SET SCAN ON wrap the script. int and decimal both
        ' become NUMBER without precision, varchar becomes VARCHAR2, and datetime becomes DATE.
        ' Each row is its own INSERT ending in ";". The datetime is passed through TO_DATE with a
        ' dd-mon-yyyy hh24:mi:ss mask.
        Assert.EndsWith(
            "-- " & vbLf & "SET SCAN OFF" & vbLf &
            "--" & vbLf & "-- Tables Structure for : customers" & vbLf & "--" & vbLf & " " & vbLf &
            "CREATE TABLE customers (" & vbLf & "id NUMBER," & vbLf & "name VARCHAR2(20)," & vbLf & "city VARCHAR2(15)" & vbLf & ");" & vbLf & " " & vbLf &
            "--" & vbLf & "-- Dumping Rows for Table: customers" & vbLf & "--" & vbLf & " " & vbLf &
            "INSERT INTO customers (id,name,city) VALUES (1,'Ann','Oslo');" & vbLf &
            "INSERT INTO customers (id,name,city) VALUES (2,'Bob O''Neil',NULL);" & vbLf &
            "INSERT INTO customers (id,name,city) VALUES (3,'Cy','Rome');" & vbLf & " " & vbLf &
            "--" & vbLf & "-- Tables Structure for : orders" & vbLf & "--" & vbLf & " " & vbLf &
            "CREATE TABLE orders (" & vbLf & "orderno NUMBER," & vbLf & "custid NUMBER," & vbLf & "amount NUMBER," & vbLf & "shipped DATE" & vbLf & ");" & vbLf & " " & vbLf &
            "--" & vbLf & "-- Dumping Rows for Table: orders" & vbLf & "--" & vbLf & " " & vbLf &
            "INSERT INTO orders (orderno,custid,amount,shipped) VALUES (10,1,12.50,TO_DATE('07-Mar-2024 14:05:09','dd-mon-yyyy hh24:mi:ss'));" & vbLf &
            "INSERT INTO orders (orderno,custid,amount,shipped) VALUES (11,3,7.25,NULL);" & vbLf & " " & vbLf &
            "SET SCAN ON;" & vbLf, Text)
        Env.MyExec("", "DROP DATABASE " & SrcDB)
    End Sub

    ' A MySQL TINYINT(1) column (width 0) becomes a bare NUMBER in the Oracle script.
    <Fact>
    Public Sub ZeroWidthColumnIsBareNumberInOracleScript()
        Env.AfterLicence()
        Env.InstallRepo()
        ' Only the structure matters here, so the table stays empty.
        Env.MyExec("dlt_zerowidth_src", "DROP TABLE IF EXISTS stock", "CREATE TABLE stock (in_stock tinyint(1))")
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_script_zerowidth.sql")
        UI.Run(Sub()
                   Wizard.Kinds(Wizard.MySQLKind, 8)
                   Wizard.MySQLSource("dlt_zerowidth_src", "stock")
                   P.Forms.SQLTargetFrm.SQLFName.Text = Script
                   P.Forms.SQLTargetFrm.Option2.Checked = True
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   Wizard.Run("")
               End Sub)
        Env.AfterLicence()
        ' The column type must be NUMBER with no size, followed at once by the line break and the
        ' table's closing ");".
        Assert.Contains("in_stock NUMBER" & vbLf & ");", IO.File.ReadAllText(Script))
        Env.MyExec("", "DROP DATABASE dlt_zerowidth_src")
    End Sub

    ' A script session edited from Form15 and finished, then a new script session of one table in
    ' the same run: the new session is saved with that table's columns, not the edited session's.
    <Fact>
    Public Sub NewScriptSessionAfterAnEditedOneSavesItsOwnColumns()
        Env.AfterLicence()
        MakeDatabases("dlt_editscript_src", "dlt_editscript_dst")
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_editscript.sql")
        Dim SesId, NewId As Integer
        ' SaveSession saves a script session for the database pair under the given name and
        ' returns its id. That id is later used to pick the session's row in Form15.
        UI.Run(Sub() SesId = SaveSession("dlt_editscript_src", "dlt_editscript_dst", "script edited", Script))
        UI.Run(Sub()
                   P.Forms.MDIForm1.Show()
                   ' The session is reopened through the main window's menu. Form15's current cell
                   ' is moved to the saved session's row before Edit, so Edit opens that session.
                   P.Forms.MDIForm1.mOpenSes.PerformClick()
                   P.Forms.Form15.SesDBGrid.CurrentCell = SessionListTests.RowOf(SesId).Cells(0)
                   P.Forms.Form15.EditButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   ' The edited session is saved again under its own name, started and finished.
                   ' Then a second session with only "orders" is built and saved in the same
                   ' UI.Run.
                   SaveInForm13("script edited")
                   P.Forms.Form14.StartButton.PerformClick()
                   P.Forms.Form14.FinishButt.PerformClick()
                   Wizard.Kinds(Wizard.MySQLKind, 7)
                   Wizard.MySQLSource("dlt_editscript_src", "orders")
                   P.Forms.SQLTargetFrm.SQLFName.Text = Script
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   NewId = SaveInForm13("script new")
               End Sub)
        Env.AfterLicence()
        ' The new session's saved source columns must number 3, the count for its one table, not
        ' the columns left from the edited session.
        Assert.Equal(3L, CLng(RepScalar("select count(*) from srcdcols where SessionID=" & NewId)))
        DeleteSaved()
        IO.File.Delete(Script)
        Env.MyExec("", "DROP DATABASE dlt_editscript_src", "DROP DATABASE dlt_editscript_dst")
    End Sub

    ' The trial edition's row limit (as MyMain leaves it) stops the text file and the MySQL
    ' script after 50 rows, with the edition's message and the upgrade button.
    <Fact>
    Public Sub TrialEditionStopsTextAndScriptAtItsRowLimit()
        Env.AfterLicence("T")
        ' The limit and message are set as MyMain sets them for the trial edition, so both runs
        ' stop at 50 of the 60 readings rows.
        MaxRowsLimit = 50
        LimitMsg = "Reached Trial Edition limit of " & MaxRowsLimit & " Rows. Please purchase a registered version of Data Loader to remove this limit"
        Env.InstallRepo()
        MakeSource()
        Dim Dir As String = NewFolder("dlt_text_trial")
        Dim Script As String = IO.Path.Combine(Dir, "readings.sql")
        Dim TextLog As String = "", ScriptLog As String = "", Upgrade As Boolean
        UI.Run(Sub()
                   ChooseMySQLSource(6, "readings")
                   P.Forms.Form12c.FName.Text = Dir
                   P.Forms.Form12c.NXTBUTT.PerformClick()
                   P.Forms.Form4.NXTButt.PerformClick()
                   TextLog = Wizard.Run("")
                   ' Form14's upgrade button is read while the run's screen is still open, inside
                   ' the same UI.Run.
                   Upgrade = P.Forms.Form14.UpgButton.Visible
               End Sub)
        UI.Run(Sub()
                   ChooseMySQLSource(7, "readings")
                   P.Forms.SQLTargetFrm.SQLFName.Text = Script
                   P.Forms.SQLTargetFrm.BulkInsertChk.Checked = True
                   P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                   P.Forms.Form4SQL.NXTButt.PerformClick()
                   ScriptLog = Wizard.Run("")
               End Sub)
        Env.AfterLicence()
        Assert.True(Upgrade)
        ' The file must hold exactly the values 1 to 50, one per line, with no header, no
        ' qualifier and nothing past the limit.
        Assert.Equal(Enumerable.Range(1, 50).Select(Function(N) CStr(N)), IO.File.ReadAllLines(IO.Path.Combine(Dir, "readings.csv")))
        Assert.Contains("Reached Trial Edition limit of 50 Rows", TextLog)
        Dim Text As String = IO.File.ReadAllText(Script)
        ' The first bulk row ends with "," and a CRLF break. The 50th row closes the statement,
        ' and row 51 must not appear.
        Assert.Contains("VALUES (1)," & vbCrLf, Text)
        Assert.Contains("(50);", Text)
        Assert.DoesNotContain("(51)", Text)
        Assert.Contains("Reached Trial Edition limit of 50 Rows", ScriptLog)
        Env.MyExec("", "DROP DATABASE " & SrcDB)
    End Sub

    ' A chosen table dropped from the source before Start: the MS SQL and the MySQL script stop
    ' that table at the error limit, and the run goes on to its end.
    <Fact>
    Public Sub TableGoneFromTheSourceIsAbortedInTheScript()
        Env.AfterLicence()
        Env.InstallRepo()
        Dim Db As String = "dlt_fix3_scriptgone"
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_fix3_scriptgone.sql")
        Dim Logs As New List(Of String)
        ' Each target option gets a fresh "gone" table. The table is dropped only after Form4SQL's
        ' Next and before Run, so the run itself meets the missing table. Logs(0) comes from
        ' option 5 and Logs(1) from option 7.
        For Each Target As Short In {5, 7}
            Env.MyExec(Db, "DROP TABLE IF EXISTS gone", "CREATE TABLE gone (id int)")
            UI.Run(Sub()
                       Wizard.Kinds(Wizard.MySQLKind, Target)
                       Wizard.MySQLSource(Db, "gone")
                       P.Forms.SQLTargetFrm.SQLFName.Text = Script
                       P.Forms.SQLTargetFrm.NXTButt.PerformClick()
                       P.Forms.Form4SQL.NXTButt.PerformClick()
                       Env.MyExec(Db, "DROP TABLE gone")
                       Logs.Add(Wizard.Run(""))
                   End Sub)
        Next
        Env.AfterLicence()
        Assert.Contains("Aborting Loading Rows for Table :gone", Logs(0))
        Assert.Contains("Aborting Generation of Rows for Table :gone", Logs(1))
        ' "F.I.N.I.S.H" in both logs shows that each run went on to its end after aborting the
        ' table.
        Assert.All(Logs, Sub(L) Assert.Contains("F.I.N.I.S.H", L))
        IO.File.Delete(Script)
        Env.MyExec("", "DROP DATABASE " & Db)
    End Sub

    ' Other with a double quote typed, then Next: the quote is refused and cleared, so Next finds
    ' no delimiter and the wizard stays on Form12c.
    <Fact>
    Public Sub DoubleQuoteDelimiterIsRefusedAtNext()
        Env.AfterLicence()
        Env.MyExec("dlt_fix3_quote", "DROP TABLE IF EXISTS t", "CREATE TABLE t (id int)")
        Dim Form4Shown As Boolean = True
        UI.Run(Sub()
                   Wizard.Kinds(Wizard.MySQLKind, 6)
                   Wizard.MySQLSource("dlt_fix3_quote", "t")
                   P.Forms.Form12c.FName.Text = IO.Path.GetTempPath()
                   P.Forms.Form12c.Option1(3).Checked = True
                   ' Unlike the earlier check, Next is clicked after the quote is typed. The last
                   ' message must be the missing-delimiter one, which shows the quote was cleared
                   ' before Next checked for it.
                   P.Forms.Form12c.OthFormat.Text = """"
                   P.Forms.Form12c.NXTBUTT.PerformClick()
                   Form4Shown = P.Forms.Form4.Visible
               End Sub)
        Assert.False(Form4Shown)
        Assert.EndsWith(": Please enter Delimiting Characater", UI.Messages.Last())
        Env.MyExec("", "DROP DATABASE dlt_fix3_quote")
    End Sub
End Class
