Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' The command-line run's error paths, repository backup and restore, the DB browser and the
''' scheduler status with DLSD.exe.
''' </summary>
Public Class RepositoryToolsTests
    Private Const TgtDB As String = "dlt_tools_tgt"
    Private Const BrowseDB As String = "dlt_tools_browse"

    ''' <summary>The program's default form instances (My.Forms of DL45).</summary>
    Private Shared Function Forms() As DL45.My.MyProject.MyForms
        Return DL45.My.MyProject.Forms
    End Function

    ''' <summary>Runs SQL on the repository through the program's own connection class.</summary>
    Private Shared Function Rep(ByVal Sql As String) As Object
        Dim C As New DLClass
        C.OpenConnection(RepConnection, "SQLCE")
        Try
            Return C.GetCommand(Sql).ExecuteScalar()
        Finally
            C.CloseConnection()
        End Try
    End Function

    Private Shared Function LogFile() As String
        Return Path.Combine(DLLogFolder.Replace("\"c, "/"c), "DataLoader.log")
    End Function

    ' DL45.exe <id> SHOWOUTPUT with an id the repository lacks: the run is logged to
    ' DLLogFolder\DataLoader.log, reported, and no loader runs (no progress window).
    <Fact>
    Public Sub CommandLineRunOfMissingSessionIsLoggedAndRunsNothing()
        Env.InstallRepo()
        Env.AfterLicence()
        Dim Id As Integer = CInt(Rep("select coalesce(max(SessionID), 0) + 1000 from sessions"))
        Dim Before As Long = If(File.Exists(LogFile), New FileInfo(LogFile).Length, 0)
        Dim Opened As New List(Of String)
        Try
            UI.Run(Sub()
                       DLR = True
                       DLShowOutput = True
                       RunScheduleSession.RunScheduleSessions(Id)
                       Opened.AddRange(Application.OpenForms.Cast(Of Form).Select(Function(F) F.Name))
                   End Sub)
        Finally
            Env.AfterLicence()
        End Try
        Dim Logged As String
        Using R As New FileStream(LogFile, FileMode.Open, FileAccess.Read)
            R.Seek(Before, SeekOrigin.Begin)
            Logged = New StreamReader(R).ReadToEnd()
        End Using
        Assert.Contains("Error Occurred in Running Session ID:" & Id, Logged)
        Assert.Contains("not found in the repository", Logged)
        Assert.Contains(UI.Messages, Function(M) M.Contains("Session ID:" & Id))
        Assert.DoesNotContain("Form14", Opened)
    End Sub

    ' A table whose DELETE fails on the target makes the run record SessionError=1; editing a
    ' session that is not there opens no wizard form.
    <Fact>
    Public Sub FailedTableSetsSessionErrorAndMissingSessionIsNotEdited()
        Env.InstallRepo()
        Env.AfterLicence()
        Env.MyExec(TgtDB)
        Dim Missing As Integer = CInt(Rep("select coalesce(max(SessionID), 0) + 1000 from sessions"))
        Dim Conn As String = Env.MyConnStr(TgtDB)
        Dim Opened As New List(Of String)
        Dim Id As Integer
        Try
            Rep("insert into sessions (SessionName, SourceDBName, TargetDBName, SourceConnStr, TargetConnStr, SConnType, DConnType, SrcDBFPath, DBFPath, MySQLDestDBName, FolderName, FPattern, FRename, RowBatchSize, MSSQL_Bulk, MSSQL_CodePage, MSSQL_WorkDir, TruncDel, IsTgtSQLDump) values ('dlt_tools', 'MySQL', 'MySQL', '" & Conn & "', '" & Conn & "', 'MYSQLNET', 'MYSQLNET', '', '', '" & TgtDB & "', '', '', '', 1000, 'N', '', '', 'D', 'N')")
            Id = CInt(Rep("select max(SessionID) from sessions where SessionName='dlt_tools'"))
            Rep("insert into dltabs (SessionID, TabId, SourceTableName, SourceOwnerName, DestTableName, DestOwnerName, TableExists, WhereCond, LoadOption, ErrAllowed) values (" & Id & ", 1, 't_src', '', 't_missing', '', 1, '', 'DELETE', 100)")
            Rep("insert into srcdcols (SessionID, TabId, TName, Pos, CPos, SCName, SCCount, SDtype, SWidth, SScale, SOrgDtype, GenericDatatype, DCName, DCCount, DDType, DWidth, DScale, Ignor, SSelected) values (" & Id & ", 1, 't_src', 1, 1, 'id', 1, 'Int32', 4, 0, 'int', 'INTEGER', 'id', 1, 'int', 4, 0, 0, 1)")
            UI.Run(Sub()
                       DLR = True
                       RunScheduleSession.RunScheduleSessions(Id)
                       Env.AfterLicence()
                       EditSessionModule.EditSession(Missing)
                       Opened.AddRange(Application.OpenForms.Cast(Of Form).Select(Function(F) F.Name))
                   End Sub)
            Assert.Equal(1L, CLng(Rep("select SessionError from sessions where SessionID=" & Id)))
            Assert.False(IsDBNull(Rep("select LastRunDate from sessions where SessionID=" & Id)))
            Assert.DoesNotContain("Form4", Opened)
            Assert.DoesNotContain("Form4SQL", Opened)
        Finally
            Env.AfterLicence()
            For Each T As String In {"dltabs", "srcdcols"}
                Rep("delete from " & T & " where SessionID in (select SessionID from sessions where SessionName='dlt_tools')")
            Next
            Rep("delete from sessions where SessionName='dlt_tools'")
            Env.MyExec("", "DROP DATABASE IF EXISTS `" & TgtDB & "`")
        End Try
    End Sub

    ' Menu Repository: Backup copies the repository into the chosen folder (the picker, answered
    ' with Cancel, keeps the path), Restore copies it back over a changed repository.
    <Fact>
    Public Sub BackupThenRestoreBringsBackTheRepository()
        Env.InstallRepo()
        Env.AfterLicence()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "dlt_tools_backup")
        Dim BackDir As String = Path.Combine(Dir, "DLRepoBackup")
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Directory.CreateDirectory(Dir)
        Dim DefaultDest As String = "", AfterCancel As String = "", Marked As Object = Nothing
        Try
            UI.Run(Sub()
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.mRepOpen.PerformClick()
                       DefaultDest = Forms.BackupRepo.BckDest.Text
                       Forms.BackupRepo.BelvanorButton1.PerformClick()
                       AfterCancel = Forms.BackupRepo.BckDest.Text
                       Forms.BackupRepo.BckDest.Text = BackDir
                       Forms.BackupRepo.BelvanorButton3.PerformClick()

                       Rep("insert into sessions (SessionName) values ('dlt_tools_marker')")
                       Marked = Rep("select count(*) from sessions where SessionName='dlt_tools_marker'")

                       Forms.MDIForm1.mRepStatus.PerformClick()
                       Forms.RestoreRepo.BckDest.Text = Path.Combine(BackDir, "DLRepo.sdf")
                       Forms.RestoreRepo.RestoreButt.PerformClick()
                   End Sub,
                   Function(F) If(F.Text = "Restore Repository?", DialogResult.Yes,
                                  If(F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing, DialogResult.Cancel, DialogResult.None)))
            Assert.StartsWith(DLFolder & "\DLRepoBackup", DefaultDest)
            Assert.Equal(DefaultDest, AfterCancel)
            Assert.Contains(UI.Messages, Function(M) M.Contains("Repository Successfully Backed Up"))
            Assert.Equal(1L, CLng(Marked))
            Assert.Contains(UI.Messages, Function(M) M.Contains("Repository Successfully Restored"))
            Assert.Equal(0L, CLng(Rep("select count(*) from sessions where SessionName='dlt_tools_marker'")))
        Finally
            Rep("delete from sessions where SessionName='dlt_tools_marker'")
            Directory.Delete(Dir, True)
        End Try
    End Sub

    ' Form14's Browse DB button on a MariaDB target: the tree lists the tables and their columns,
    ' double-clicking a table shows its rows, and a typed query shows its rows.
    <Fact>
    Public Sub DBBrowserListsTablesAndShowsQueryRows()
        Env.AfterLicence()
        Env.MyExec(BrowseDB, "CREATE TABLE t_one (id int, name varchar(20))", "INSERT INTO t_one VALUES (1, 'a'), (2, 'b')", "CREATE TABLE t_two (x int)")
        Dim Tables As New List(Of String), Columns As New List(Of String)
        Dim TableRows As String = "", QueryValue As Object = Nothing, QueryLabel As String = "", ErrShown As Boolean = True
        Try
            UI.Run(Sub()
                       DConn = Env.MyConnStr(BrowseDB)
                       DConnType = "MYSQLNET"
                       DDB_Renamed = "MySQL"
                       Forms.Form14.Show()
                       Forms.Form14.HLPButt.PerformClick()
                       Dim B As DBBrowser = Application.OpenForms.OfType(Of DBBrowser).Single()
                       ErrShown = B.ErrLabel2.Visible
                       Dim Root As TreeNode = B.Tv1.Nodes("Root")
                       For Each N As TreeNode In Root.Nodes
                           Tables.Add(N.Text)
                           Columns.AddRange(N.Nodes.Cast(Of TreeNode).Select(Function(C) N.Text & "." & C.Text))
                       Next
                       B.Tv1.SelectedNode = Root.Nodes.Cast(Of TreeNode).First(Function(N) N.Text = "t_one")
                       GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(B.Tv1, {EventArgs.Empty})
                       TableRows = B.TSLabel3.Text
                       B.SQLQueryTBox.Text = "select name from t_one where id = 2"
                       B.Button2.PerformClick()
                       QueryValue = B.DGV1.Rows(0).Cells(0).Value
                       QueryLabel = B.TabNameLabel.Text
                   End Sub)
            Assert.False(ErrShown)
            Assert.Equal({"t_one", "t_two"}, Tables.ToArray())
            Assert.Equal({"t_one.id", "t_one.name", "t_two.x"}, Columns.ToArray())
            Assert.Equal("Rows:2", TableRows)
            Assert.Equal("b", QueryValue)
            Assert.Equal("Query", QueryLabel)
        Finally
            Env.AfterLicence()
            Env.MyExec("", "DROP DATABASE IF EXISTS `" & BrowseDB & "`")
        End Try
    End Sub

    ' A view whose base table is dropped fails its select: it gets no column nodes and one error,
    ' and the next table gets its own columns.
    <Fact>
    Public Sub DBBrowserGivesBrokenViewNoColumns()
        Env.AfterLicence()
        Const Db As String = "dlt_tools_badview"
        Env.MyExec(Db, "CREATE TABLE b (x int)", "CREATE VIEW a_bad AS SELECT x FROM b", "CREATE TABLE t_one (id int, name varchar(20))", "CREATE VIEW t_zbad AS SELECT x FROM b", "DROP TABLE b")
        Dim Columns As New List(Of String)
        Try
            UI.Run(Sub()
                       DConn = Env.MyConnStr(Db)
                       DConnType = "MYSQLNET"
                       DDB_Renamed = "MySQL"
                       Forms.Form14.Show()
                       Forms.Form14.HLPButt.PerformClick()
                       Dim B As DBBrowser = Application.OpenForms.OfType(Of DBBrowser).Single()
                       For Each N As TreeNode In B.Tv1.Nodes("Root").Nodes
                           Columns.AddRange(N.Nodes.Cast(Of TreeNode).Select(Function(C) N.Text & "." & C.Text))
                       Next
                       GetType(ToolStripItem).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(B.ErrLabel2, {EventArgs.Empty})
                   End Sub)
            Assert.Equal({"t_one.id", "t_one.name"}, Columns.ToArray())
            Assert.Equal(2, UI.Messages.Single().Split({"Error is Loading Tables and Columns"}, StringSplitOptions.None).Length - 1)
        Finally
            Env.AfterLicence()
            Env.MyExec("", "DROP DATABASE IF EXISTS `" & Db & "`")
        End Try
    End Sub

    ''' <summary>
    ''' Mono's registry keeps HKLM in files under MONO_REGISTRY_PATH (default /etc/mono/registry); the
    ''' tests point it at a fresh folder (Mono takes the folder at this process's first registry
    ''' access). A process caches a key once read, so the Run value that DLSD.exe (another process)
    ''' writes is read back from its file.
    ''' </summary>
    Private Shared Function RunValueStored(ByVal Store As String) As Boolean
        Dim F As String = Path.Combine(Store, "LocalMachine", "software", "microsoft", "windows", "currentversion", "run", "values.xml")
        Return File.Exists(F) AndAlso File.ReadAllText(F).Contains("Data Loader Scheduler")
    End Function

    Private Shared Sub WaitFor(ByVal Cond As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(60)
        While Not Cond() AndAlso Now < Until
            Threading.Thread.Sleep(200)
        End While
    End Sub

    ''' <summary>DLSD.exe beside DL45.exe, as the build puts it (xunit runs DL45.exe from a shadow copy).</summary>
    Private Shared Function DLSDPath() As String
        Dim Target As String = Path.Combine(Path.GetDirectoryName(GetType(DLClass).Assembly.Location), "DLSD.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DLSD.exe"), Target, True)
        Return Target
    End Function

    ' Menu Session → Check Status of Scheduler: with no Run value the box is clear; ticking it and
    ' closing runs DLSD.exe SETKEY, which stores the value; the form then shows it ticked (the Run
    ' key is new to this process then: Mono caches a key once read), and clearing it and closing
    ' runs DLSD.exe DELKEY, which removes it. Start reports that DataLoaderScheduler.exe is missing.
    <Fact>
    Public Sub CheckSchSetsAndDeletesTheRunValueThroughDLSD()
        Env.AfterLicence()
        DLSDPath()
        Dim Store As String = Path.Combine(Path.GetTempPath(), "dlt_tools_registry")
        If Directory.Exists(Store) Then Directory.Delete(Store, True)
        Dim OldStore As String = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Store)
        Dim FirstChecked As Boolean = True, FirstLabel As String = "", StartLabel As String = "", SecondChecked As Boolean = False
        Dim StoredAfterSet As Boolean = False
        Try
            UI.Run(Sub()
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.mStatSes.PerformClick()
                       FirstChecked = Forms.CheckSch.CheckBox1.Checked
                       FirstLabel = Forms.CheckSch.Label1.Text
                       Forms.CheckSch.startit.PerformClick()
                       StartLabel = Forms.CheckSch.Label1.Text
                       Forms.CheckSch.CheckBox1.Checked = True
                       Forms.CheckSch.CloseButt.PerformClick()
                   End Sub)
            Assert.Contains(UI.Messages, Function(M) M.Contains("File not found"))
            WaitFor(Function() RunValueStored(Store))
            StoredAfterSet = RunValueStored(Store)
            UI.Run(Sub()
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.mStatSes.PerformClick()
                       SecondChecked = Forms.CheckSch.CheckBox1.Checked
                       Forms.CheckSch.CheckBox1.Checked = False
                       Forms.CheckSch.CloseButt.PerformClick()
                   End Sub)
            WaitFor(Function() Not RunValueStored(Store))
            Assert.False(FirstChecked)
            Assert.Equal("Data Loader Scheduler is Not Running", FirstLabel)
            Assert.Equal(FirstLabel, StartLabel)
            Assert.True(StoredAfterSet)
            Assert.True(SecondChecked)
            Assert.False(RunValueStored(Store))
        Finally
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", OldStore)
            If Directory.Exists(Store) Then Directory.Delete(Store, True)
        End Try
    End Sub

    ' DLSD.exe without an argument exits -1 (255 as a Unix exit status) before the registry is
    ' opened (Mono creates its store folder on first use); DELKEY without a prior SETKEY shows the
    ' error in its message box, which the test closes, and exits 1.
    <Fact>
    Public Sub DLSDErrorPaths()
        Dim Exe As String = DLSDPath()
        Dim Store As String = Path.Combine(Path.GetTempPath(), "dlt_tools_registry_err")
        If Directory.Exists(Store) Then Directory.Delete(Store, True)
        Try
            Dim NoArg As Process = StartDLSD(Exe, "", Store)
            Assert.True(NoArg.WaitForExit(60000))
            Assert.Equal(255, NoArg.ExitCode)
            Assert.False(Directory.Exists(Store))

            Dim Del As Process = StartDLSD(Exe, "DELKEY", Store)
            Dim Shown As Boolean = X11.CloseWindows("Data Loader", Del)
            If Not Del.HasExited Then Del.Kill()
            Del.WaitForExit()
            Assert.True(Shown)
            Assert.Equal(1, Del.ExitCode)
            Assert.True(Directory.Exists(Store))
        Finally
            If Directory.Exists(Store) Then Directory.Delete(Store, True)
        End Try
    End Sub

    Private Shared Function StartDLSD(ByVal Exe As String, ByVal Args As String, ByVal Store As String) As Process
        Dim Psi As New ProcessStartInfo(Exe, Args) With {.UseShellExecute = False}
        Psi.EnvironmentVariables("MONO_REGISTRY_PATH") = Store
        Return Process.Start(Psi)
    End Function

    ''' <summary>
    ''' Closes other processes' top-level windows by their title, as a window manager's close button
    ''' does (WM_DELETE_WINDOW), on the display the tests run on.
    ''' </summary>
    Private Class X11
        Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal Name As IntPtr) As IntPtr
        Private Declare Function XCloseDisplay Lib "libX11.so.6" (ByVal D As IntPtr) As Integer
        Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal D As IntPtr) As IntPtr
        Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal D As IntPtr, ByVal W As IntPtr, ByRef Root As IntPtr, ByRef Parent As IntPtr, ByRef Children As IntPtr, ByRef Count As Integer) As Integer
        Private Declare Function XFetchName Lib "libX11.so.6" (ByVal D As IntPtr, ByVal W As IntPtr, ByRef Name As IntPtr) As Integer
        Private Declare Function XInternAtom Lib "libX11.so.6" (ByVal D As IntPtr, ByVal Name As String, ByVal OnlyIfExists As Integer) As IntPtr
        Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal D As IntPtr, ByVal W As IntPtr, ByVal Propagate As Integer, ByVal Mask As IntPtr, ByVal Ev As IntPtr) As Integer
        Private Declare Function XFlush Lib "libX11.so.6" (ByVal D As IntPtr) As Integer
        Private Declare Function XFree Lib "libX11.so.6" (ByVal P As IntPtr) As Integer

        ''' <summary>
        ''' Closes each window with the title until Owner exits (60 s at most), so a box another process
        ''' left open does not stand in for Owner's; True when one was closed. X11 windows of Mono carry no
        ''' process id to tell them apart.
        ''' </summary>
        Public Shared Function CloseWindows(ByVal Title As String, ByVal Owner As Process) As Boolean
            Dim D As IntPtr = XOpenDisplay(IntPtr.Zero)
            Assert.NotEqual(IntPtr.Zero, D)
            Dim Closed As Boolean = False
            Try
                Dim Until As Date = Now.AddSeconds(60)
                While Now < Until AndAlso Not Owner.HasExited
                    Dim W As IntPtr = Find(D, XDefaultRootWindow(D), Title)
                    If W <> IntPtr.Zero Then
                        Dim Ev As IntPtr = Marshal.AllocHGlobal(192)
                        For I As Integer = 0 To 191 Step 8
                            Marshal.WriteInt64(Ev, I, 0)
                        Next
                        Marshal.WriteInt32(Ev, 0, 33)                                           ' ClientMessage
                        Marshal.WriteInt32(Ev, 16, 1)                                           ' send_event
                        Marshal.WriteIntPtr(Ev, 24, D)
                        Marshal.WriteIntPtr(Ev, 32, W)
                        Marshal.WriteIntPtr(Ev, 40, XInternAtom(D, "WM_PROTOCOLS", 0))          ' message_type
                        Marshal.WriteInt32(Ev, 48, 32)                                          ' format
                        Marshal.WriteIntPtr(Ev, 56, XInternAtom(D, "WM_DELETE_WINDOW", 0))      ' data.l[0]
                        XSendEvent(D, W, 0, IntPtr.Zero, Ev)
                        XFlush(D)
                        Marshal.FreeHGlobal(Ev)
                        Closed = True
                    End If
                    Threading.Thread.Sleep(200)
                End While
                Return Closed
            Finally
                XCloseDisplay(D)
            End Try
        End Function

        Private Shared Function Find(ByVal D As IntPtr, ByVal W As IntPtr, ByVal Title As String) As IntPtr
            Dim NamePtr As IntPtr
            If XFetchName(D, W, NamePtr) <> 0 AndAlso NamePtr <> IntPtr.Zero Then
                Dim Name As String = Marshal.PtrToStringAnsi(NamePtr)
                XFree(NamePtr)
                If Name = Title Then Return W
            End If
            Dim Root, Parent, Children As IntPtr, Count As Integer
            If XQueryTree(D, W, Root, Parent, Children, Count) = 0 Then Return IntPtr.Zero
            Try
                For I As Integer = 0 To Count - 1
                    Dim Found As IntPtr = Find(D, Marshal.ReadIntPtr(Children, I * IntPtr.Size), Title)
                    If Found <> IntPtr.Zero Then Return Found
                Next
            Finally
                If Children <> IntPtr.Zero Then XFree(Children)
            End Try
            Return IntPtr.Zero
        End Function
    End Class
End Class
