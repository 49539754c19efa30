Imports System.Reflection

''' <summary>
''' Form15, the list of saved sessions, on sessions the wizard saved: the list (with the time of a
''' run from the command line), edit connections, view/remove tables, delete one, several or all,
''' view log; and the checks its buttons and EditConnSettings make.
''' </summary>
Public Class SessionListTests
    Implements IDisposable

    Private Const Src As String = "dlt_sessions_src"
    Private Const Dst As String = "dlt_sessions_dst"

    ''' <summary>The program's default form instances (those of the calling thread).</summary>
    Private Shared ReadOnly Property Forms As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so the two databases are made
    ''' before every test and dropped again by Dispose after it.
    ''' </summary>
    Public Sub New()
        MakeDatabases(Src, Dst)
    End Sub

    ''' <summary>
    ''' Saved sessions are deleted first and the databases dropped second. The sessions come from
    ''' the Saved list, which DeleteAllEmptiesRepositoryAndLogFolder clears itself because its
    ''' sessions live only in a repository it deletes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DeleteSaved()
        ' The empty database name runs both statements with no default database. IF EXISTS keeps
        ' Dispose from failing when a database is already gone.
        MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst)
    End Sub

    ''' <summary>
    ''' Matches the session ID in the grid's first cell and returns Nothing when the session is not
    ''' listed, which is how the delete tests show that a row has gone.
    ''' </summary>
    Friend Shared Function RowOf(ByVal SesId As Integer) As DataGridViewRow
        Return Forms.Form15.SesDBGrid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(R) CInt(R.Cells(0).Value) = SesId)
    End Function

    ''' <summary>Form15's rows chosen as a user clicks their headers (with Ctrl for more than one).</summary>
    Private Shared Sub Choose(ByVal ParamArray SesIds() As Integer)
        ' CurrentCell is set first because setting it can change the selection; ClearSelection
        ' then leaves exactly the given rows selected. The first ID stays the current row, which
        ' Edit needs. Every ID must be listed, or RowOf returns Nothing and this line throws.
        Forms.Form15.SesDBGrid.CurrentCell = RowOf(SesIds(0)).Cells(0)
        Forms.Form15.SesDBGrid.ClearSelection()
        For Each Id As Integer In SesIds
            RowOf(Id).Selected = True
        Next
    End Sub

    ''' <summary>The session's rows in each repository table.</summary>
    Private Shared Function RowsOf(ByVal SesId As Integer) As Long()
        ' Counts are always in the order sessions, dltabs, srcdcols, SQLDumpSessions. In these
        ' tests a plain saved session gives {1, 2, 7, 0}, a SQL script session {1, 2, 7, 1} (its
        ' SQLDumpSessions row), and a deleted one {0, 0, 0, 0}.
        Return {"sessions", "dltabs", "srcdcols", "SQLDumpSessions"}.Select(Function(T) CLng(RepScalar("select count(*) from " & T & " where SessionID=" & SesId))).ToArray()
    End Function

    ' The job: menu Session → Open lists the saved session from the repository's query; run as the
    ' command line runs it with SHOWOUTPUT, its output shows in Form14, and the list opened from
    ' NavForm then shows the run's date and time.
    <Fact>
    Public Sub ListShowsSavedSessionAndTheCommandLineRun()
        ' These are declared outside the lambdas so that values set in one UI.Run block reach the
        ' next block and the assertions after it.
        Dim SesId As Integer
        Dim Before As String = "", After As String = ""
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveSession(Src, Dst, "sessions list")
                   ' The log name is read right after saving, so the grid's column 7 can be
                   ' checked against the name the session was saved with.
                   Dim Log As String = Forms.Form14.SesLogFname
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   ' Label4 counts every session in the repository, not only this test's, so it is
                   ' compared with a count query rather than a fixed number.
                   Assert.Equal(RepScalar("select count(*) from sessions").ToString, Forms.Form15.Label4.Text)
                   Dim Row As DataGridViewRow = RowOf(SesId)
                   Assert.Equal({"sessions list", "MySQL", "MySQL", Log}, {Row.Cells(1).Value, Row.Cells(2).Value, Row.Cells(3).Value, Row.Cells(7).Value})
                   ' The session has not run yet, so its LastRunTime cell holds DBNull.
                   Assert.True(IsDBNull(Row.Cells("LastRunTime").Value))
                   ' Closing disposes Form15's default instance. The next access to Forms.Form15
                   ' therefore makes a new list, loaded after the run.
                   Forms.Form15.CloseButt.PerformClick()
                   Env.AfterLicence()
               End Sub)
        UI.Run(Sub()
                   Env.AfterLicence()
                   DLR = True
                   DLShowOutput = True
                   ' Times are zero-padded 24-hour strings, so string order is time order within
                   ' one day. For example, "09:59:58" sorts before "10:00:01". That lets InRange
                   ' below bracket the stored run time.
                   Before = Now.ToString("HH:mm:ss")
                   RunScheduleSession.RunScheduleSessions(SesId)
                   After = Now.ToString("HH:mm:ss")
                   ' Single throws unless exactly one Form14 is open, so this also checks that the
                   ' run did not open a second output form.
                   Dim Output As Form14 = Application.OpenForms.OfType(Of Form14).Single()
                   Assert.True(Output.Visible)
                   Assert.False(Output.StartButton.Visible)
                   Assert.True(Output.FinishButt.Enabled)
                   Env.AfterLicence()
               End Sub)
        ' UI.Messages collects the text of each message box raised inside UI.Run. Being empty
        ' means neither block raised any message box.
        Assert.Empty(UI.Messages)
        ' Two rows in the target's orders table show that the command-line run actually loaded
        ' data.
        Assert.Equal(2L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM orders")))
        UI.Run(Sub()
                   Env.AfterLicence()
                   Forms.MDIForm1.Show()
                   ' NavForm's link "Manage Existing Sessions", as a click on it raises LinkClicked.
                   GetType(NavForm).GetMethod("LinkLabel2_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.NavForm, New Object() {Forms.NavForm.LinkLabel2, New LinkLabelLinkClickedEventArgs(Forms.NavForm.LinkLabel2.Links(0))})
                   ' The row is found again in the list that NavForm's link opened, not in the one
                   ' closed above.
                   Dim Row As DataGridViewRow = RowOf(SesId)
                   ' Only the date part is compared, because the time of day is checked separately
                   ' in LastRunTime.
                   Assert.Equal(Today, CDate(Row.Cells("LastRunDate").Value).Date)
                   Assert.Matches("^\d\d:\d\d:\d\d$", CStr(Row.Cells("LastRunTime").Value))
                   Assert.InRange(CStr(Row.Cells("LastRunTime").Value), Before, After)
                   Env.AfterLicence()
               End Sub)
    End Sub

    ' The job: Edit Connection tests both new connection strings with the session's connection
    ' types, then saves them in the session's row.
    <Fact>
    Public Sub EditConnectionsTestsBothAndSavesThem()
        ' These are set inside the OnDialog callback, which runs apart from the UI.Run block, and
        ' are asserted once UI.Run has returned.
        Dim SesId As Integer
        Dim Shown() As String = Nothing
        Dim Result As DialogResult
        Dim SConnOld As String = "", DConnOld As String = ""
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveSession(Src, Dst, "sessions connections")
                   SConnOld = SConn
                   DConnOld = DConn
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   Choose(SesId)
                   Forms.Form15.EditConnButt.PerformClick()
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F)
                             ' Any form that is not the connection dialog, such as a message box,
                             ' is answered with OK.
                             Dim Dlg As EditConnSettings = TryCast(F, EditConnSettings)
                             If Dlg Is Nothing Then Return DialogResult.OK
                             ' The callback can see the same open dialog again. Only the first
                             ' call records its starting texts and queues the clicks; later calls
                             ' return None, which leaves it open.
                             If Shown IsNot Nothing Then Return DialogResult.None
                             ' The dialog's starting state is recorded before any edit: both
                             ' current connection strings and the group box titles that name each
                             ' side's database type.
                             Shown = {Dlg.SrcConnTB.Text, Dlg.TgtConnTB.Text, Dlg.SrcGroupBox.Text, Dlg.TgtGroupBox.Text}
                             ' Appending a timeout makes each new string differ from the old one
                             ' while still connecting. The saved values then prove that OK stored
                             ' the edited text.
                             Dlg.SrcConnTB.Text = SConnOld & ";Connection Timeout=20"
                             Dlg.TgtConnTB.Text = DConnOld & ";Connection Timeout=30"
                             ' Clicked from the dialog's own loop, so that the timer answers any message box.
                             Dlg.BeginInvoke(Sub()
                                                 ' OK tests both strings and closes the dialog with
                                                 ' OK when both connect. Result is read straight
                                                 ' after the click, before anything else can change
                                                 ' it.
                                                 Dlg.OK_Button.PerformClick()
                                                 Result = Dlg.DialogResult
                                                 ' If OK left the dialog open, Cancel closes it so
                                                 ' UI.Run does not wait forever; the assertion on
                                                 ' Result then reports the failure.
                                                 If Dlg.Visible Then Dlg.Cancel_Button.PerformClick()
                                             End Sub)
                             ' None leaves the dialog up for the queued clicks to drive.
                             Return DialogResult.None
                         End Function)
        Assert.Empty(UI.Messages)
        ' Expected order: source text, target text, source title, target title.
        Assert.Equal({SConnOld, DConnOld, "( Source Connection String (MySQL) )", "( Target Connection String (MySQL) )"}, Shown)
        Assert.Equal(DialogResult.OK, Result)
        Assert.Equal(SConnOld & ";Connection Timeout=20", RepScalar("select SourceConnStr from sessions where SessionID=" & SesId))
        Assert.Equal(DConnOld & ";Connection Timeout=30", RepScalar("select TargetConnStr from sessions where SessionID=" & SesId))
    End Sub

    ' A SQL script session has no target connection: its box is disabled, and OK tests and saves
    ' the source only.
    <Fact>
    Public Sub EditConnectionsOfAScriptSessionTestsOnlyTheSource()
        Dim SesId As Integer
        Dim TargetBox As Boolean = True
        Dim Result As DialogResult
        Dim SConnOld As String = ""
        Dim Driven As Form = Nothing
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' Passing a script path makes this a SQL script session, the kind that has no
                   ' target connection.
                   SesId = SaveSession(Src, Dst, "sessions script connections", IO.Path.Combine(IO.Path.GetTempPath(), "dlt_sessions.sql"))
                   SConnOld = SConn
                   ' A string that would fail its test.
                   RepScalar("update sessions set TargetConnStr='no connection' where SessionID=" & SesId)
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   Choose(SesId)
                   Forms.Form15.EditConnButt.PerformClick()
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F)
                             Dim Dlg As EditConnSettings = TryCast(F, EditConnSettings)
                             If Dlg Is Nothing Then Return DialogResult.OK
                             ' Driven holds the dialog already handled, so a second callback for
                             ' it does not queue a second set of clicks.
                             If Dlg Is Driven Then Return DialogResult.None
                             Driven = Dlg
                             TargetBox = Dlg.TgtGroupBox.Enabled
                             ' Only the source text is edited; the target box is disabled and
                             ' keeps the bad string.
                             Dlg.SrcConnTB.Text = SConnOld & ";Connection Timeout=20"
                             Dlg.BeginInvoke(Sub()
                                                 Dlg.OK_Button.PerformClick()
                                                 Result = Dlg.DialogResult
                                                 If Dlg.Visible Then Dlg.Cancel_Button.PerformClick()
                                             End Sub)
                             Return DialogResult.None
                         End Function)
        Assert.Empty(UI.Messages)
        Assert.False(TargetBox)
        Assert.Equal(DialogResult.OK, Result)
        Assert.Equal(SConnOld & ";Connection Timeout=20", RepScalar("select SourceConnStr from sessions where SessionID=" & SesId))
    End Sub

    ' A new string that fails its test is reported for its side and nothing is saved (a failing
    ' source leaves the target untested); the dialog stays open. The trial edition has no such
    ' dialog.
    <Fact>
    Public Sub EditConnectionsRefusesAConnectionThatFailsItsTest()
        ' Pass is shared by the loop and the callback: the callback reads it to choose which
        ' string to spoil. After the loop Pass is 2, which no dialog branch uses, because the
        ' trial edition shows none.
        Dim SesId, Pass As Integer
        ' Open records whether the dialog was still visible right after each OK click.
        Dim Open As New List(Of Boolean)
        ' Each pass has to bring up a new dialog instance. The same instance would match Driven,
        ' get None and no clicks, and never close.
        Dim Driven As Form = Nothing
        Dim SConnOld As String = "", DConnOld As String = ""
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveSession(Src, Dst, "sessions bad connections")
                   SConnOld = SConn
                   DConnOld = DConn
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   Choose(SesId)
                   For Pass = 0 To 1
                       Forms.Form15.EditConnButt.PerformClick()
                   Next
                   ' This expects one message per pass, each raised while its dialog was open.
                   Assert.Equal(2, UI.Messages.Count)
                   ' The edition is switched to trial, so the third click is refused with a
                   ' message instead of a dialog.
                   DLEdition = "T"
                   Forms.Form15.EditConnButt.PerformClick()
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F)
                             Dim Dlg As EditConnSettings = TryCast(F, EditConnSettings)
                             If Dlg Is Nothing Then Return DialogResult.OK
                             If Dlg Is Driven Then Return DialogResult.None
                             Driven = Dlg
                             If Pass = 0 Then
                                 ' Both sides get a wrong password, but the failing source is
                                 ' reported alone (Messages(0)) because a failing source leaves
                                 ' the target untested. Replace changes nothing unless the strings
                                 ' contain "PASSWORD=" followed by MyPwd literally.
                                 Dlg.SrcConnTB.Text = SConnOld.Replace("PASSWORD=" & MyPwd, "PASSWORD=wrong")
                                 Dlg.TgtConnTB.Text = DConnOld.Replace("PASSWORD=" & MyPwd, "PASSWORD=wrong")
                             Else
                                 ' The source is left valid and only the target points at a
                                 ' database that is not there. The target's test then fails,
                                 ' giving Messages(1).
                                 Dlg.TgtConnTB.Text = DConnOld.Replace("DATABASE=" & Dst, "DATABASE=dlt_sessions_none")
                             End If
                             ' Clicked from the dialog's own loop, so that the timer answers its message box.
                             Dlg.BeginInvoke(Sub()
                                                 Dlg.OK_Button.PerformClick()
                                                 ' Recorded as True when OK refused to close the
                                                 ' dialog. Cancel then closes it either way.
                                                 Open.Add(Dlg.Visible)
                                                 Dlg.Cancel_Button.PerformClick()
                                             End Sub)
                             Return DialogResult.None
                         End Function)
        Assert.Contains("Error in Connecting to Source Database MySQL with New Connection String:", UI.Messages(0))
        Assert.Contains("Error in Connecting to Target Database MySQL with New Connection String:", UI.Messages(1))
        Assert.Equal({True, True}, Open)
        Assert.Contains("Feature not available in Trial Edition", UI.Messages(2))
        ' The stored strings are unchanged after both refusals, which shows nothing was saved on
        ' either pass.
        Assert.Equal(SConnOld, RepScalar("select SourceConnStr from sessions where SessionID=" & SesId))
        Assert.Equal(DConnOld, RepScalar("select TargetConnStr from sessions where SessionID=" & SesId))
    End Sub

    ' The job: View Tables lists the session's tables; removing one takes its dltabs and srcdcols
    ' rows out, the others' column positions closed up, and the session then runs without it.
    <Fact>
    Public Sub ViewTablesRemovesTheChosenTable()
        Dim SesId As Integer
        Dim Listed() As String = Nothing, Left() As String = Nothing
        Dim RemoveEnabled As Boolean = True
        Dim Driven As Form = Nothing
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveSession(Src, Dst, "sessions tables")
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   Choose(SesId)
                   Forms.Form15.ViewTablesButt.PerformClick()
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F)
                             Dim View As ViewTables = TryCast(F, ViewTables)
                             If View Is Nothing Then Return DialogResult.Yes
                             If View Is Driven Then Return DialogResult.None
                             Driven = View
                             ' Items read as "position ---- table name", numbered from 1.
                             Listed = View.List1.Items.Cast(Of Object).Select(Function(I) I.ToString).ToArray()
                             ' Index 0 is customers, the table to remove.
                             View.List1.SetSelected(0, True)
                             ' Clicked from the dialog's own loop, so that the timer answers its message box.
                             View.BeginInvoke(Sub()
                                                  ' The confirmation this raises is answered Yes by
                                                  ' the callback's first branch.
                                                  View.RemoveTablesButt.PerformClick()
                                                  Left = View.List1.Items.Cast(Of Object).Select(Function(I) I.ToString).ToArray()
                                                  ' With one table left, Remove is expected to be
                                                  ' disabled.
                                                  RemoveEnabled = View.RemoveTablesButt.Enabled
                                                  View.CloseButt.PerformClick()
                                              End Sub)
                             Return DialogResult.None
                         End Function)
        ' Before the removal, both tables are listed in session order.
        Assert.Equal({"1 ---- customers", "2 ---- orders"}, Listed)
        ' After the removal, orders is renumbered to 1.
        Assert.Equal({"1 ---- orders"}, Left)
        Assert.False(RemoveEnabled)
        Assert.Equal("orders", RepScalar("select group_concat(SourceTableName) from dltabs where SessionID=" & SesId))
        ' The ordered subquery makes group_concat list positions in order. After the removal
        ' orders' columns sit at 0, 1 and 2.
        Assert.Equal("0,1,2", RepScalar("select group_concat(Pos) from (select Pos from srcdcols where TName='orders' and SessionID=" & SesId & " order by Pos)"))
        ' Seven srcdcols rows fell to three, so customers' four column rows were removed along
        ' with its dltabs row.
        Assert.Equal(3L, CLng(RepScalar("select count(*) from srcdcols where SessionID=" & SesId)))
        ' The session is run after the removal to show it still loads without the removed table.
        RunAsCommandLine(SesId)
        Assert.Equal(2L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM orders")))
        ' This checks that the target database has no customers table after the run.
        Assert.Equal(0L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA='" & Dst & "' AND TABLE_NAME='customers'")))
    End Sub

    ' Remove takes nothing out when the user answers No, when no table is chosen, or when every
    ' table is (a session keeps at least one).
    <Fact>
    Public Sub RemoveTablesRefusesNoChoiceEveryTableOrNo()
        ' Pass 0 chooses one table and answers No to the confirmation. Pass 1 chooses none. Pass 2
        ' chooses both tables and answers Yes.
        Dim SesId, Pass As Integer
        Dim Driven As Form = Nothing
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveSession(Src, Dst, "sessions keep tables")
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   Choose(SesId)
                   For Pass = 0 To 2
                       Forms.Form15.ViewTablesButt.PerformClick()
                   Next
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F)
                             Dim View As ViewTables = TryCast(F, ViewTables)
                             ' Message boxes get No only on pass 0, so that pass's removal is
                             ' declined at its confirmation.
                             If View Is Nothing Then Return If(Pass = 0, DialogResult.No, DialogResult.Yes)
                             If View Is Driven Then Return DialogResult.None
                             Driven = View
                             If Pass = 0 Then View.List1.SetSelected(0, True)
                             ' Both rows, that is every table in the session, are chosen so that
                             ' the last-table rule is reached.
                             If Pass = 2 Then View.List1.SetSelected(0, True) : View.List1.SetSelected(1, True)
                             View.BeginInvoke(Sub()
                                                  View.RemoveTablesButt.PerformClick()
                                                  View.CloseButt.PerformClick()
                                              End Sub)
                             Return DialogResult.None
                         End Function)
        ' Five messages in all across the three passes; only the two refusal texts are checked by
        ' position.
        Assert.Equal(5, UI.Messages.Count)
        Assert.Contains("Please select the tables you want to remove", UI.Messages(2))
        Assert.Contains("Cannot delete all the tables from Session", UI.Messages(4))
        ' Two tables and seven column rows remain, the counts a freshly saved session has, so no
        ' pass removed anything.
        Assert.Equal(2L, CLng(RepScalar("select count(*) from dltabs where SessionID=" & SesId)))
        Assert.Equal(7L, CLng(RepScalar("select count(*) from srcdcols where SessionID=" & SesId)))
    End Sub

    ' The job: Delete on one chosen session (a SQL script one) removes its rows in every table,
    ' its SQL script settings too, and its log file.
    <Fact>
    Public Sub DeleteOneSessionRemovesItsRowsAndLog()
        Dim SesId As Integer
        Dim Log As String = ""
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_sessions.sql")
        Dim Counts As String = ""
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' The script path makes this a SQL script session. SaveAndRun also runs it, so
                   ' a log file exists to be deleted.
                   SesId = SaveAndRun("sessions delete one", Script)
                   Log = RepScalar("select LogFileName from sessions where SessionID=" & SesId)
                   ' The fourth count of 1 is the session's SQL script settings row.
                   Assert.Equal({1L, 2L, 7L, 1L}, RowsOf(SesId))
                   ' The stored log name uses backslashes; File.Exists gets it with forward
                   ' slashes.
                   Assert.True(IO.File.Exists(Log.Replace("\", "/")))
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   ' The session count is captured before deleting, to check that it drops by
                   ' exactly one.
                   Counts = Forms.Form15.Label4.Text
                   Choose(SesId)
                   Forms.Form15.DelButt.PerformClick()
                   Assert.Null(RowOf(SesId))
                   Assert.Equal(CInt(Counts) - 1, CInt(Forms.Form15.Label4.Text))
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F) DialogResult.Yes)
        IO.File.Delete(Script)
        ' Exactly two messages: the confirmation naming the session, then the report that it was
        ' deleted.
        Assert.Equal(2, UI.Messages.Count)
        Assert.Contains("Are you sure you want to Delete Session ID: " & SesId & " Name :sessions delete one", UI.Messages(0))
        Assert.Contains("Session ID :" & SesId & " deleted.", UI.Messages(1))
        Assert.Equal({0L, 0L, 0L, 0L}, RowsOf(SesId))
        ' The log file is gone too, not only the repository rows.
        Assert.False(IO.File.Exists(Log.Replace("\", "/")))
    End Sub

    ' The job: Delete on several chosen sessions removes each of them, and only them.
    <Fact>
    Public Sub DeleteSelectedSessionsRemovesOnlyThose()
        Dim Ids() As Integer = Nothing
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_sessions.sql")
        UI.Run(Sub()
                   Env.AfterLicence()
                   ' Only b is a script session. a and c are plain, and c is the one left
                   ' unchosen.
                   Ids = {SaveAndRun("sessions delete a"), SaveAndRun("sessions delete b", Script), SaveAndRun("sessions keep c")}
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   ' Two rows are chosen, as with Ctrl-clicks on their headers.
                   Choose(Ids(0), Ids(1))
                   Forms.Form15.DelButt.PerformClick()
                   Assert.Null(RowOf(Ids(0)))
                   Assert.NotNull(RowOf(Ids(2)))
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F) DialogResult.Yes)
        IO.File.Delete(Script)
        Assert.Contains("Are you sure you want to Delete selected sessions", UI.Messages(0))
        Assert.Contains("Selected Sessions Deleted", UI.Messages(1))
        Assert.Equal({0L, 0L, 0L, 0L}, RowsOf(Ids(0)))
        Assert.Equal({0L, 0L, 0L, 0L}, RowsOf(Ids(1)))
        ' c keeps every row it had, with no SQL script row because it is not a script session.
        Assert.Equal({1L, 2L, 7L, 0L}, RowsOf(Ids(2)))
    End Sub

    ''' <summary>An empty repository of the test's own (the installed template) and a log folder beside it.</summary>
    Private Shared Function OwnRepository() As String
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_sessions_repo")
        ' A folder left by an earlier run is removed first, because File.Copy throws when
        ' dlrepo.sdf already exists.
        If IO.Directory.Exists(Dir) Then IO.Directory.Delete(Dir, True)
        IO.Directory.CreateDirectory(IO.Path.Combine(Dir, "logs"))
        ' The installed empty repository file is copied in, so the test's repository starts with
        ' no sessions.
        IO.File.Copy(DLFolder.Replace("\", "/") & "/DLRepoInit.sdf", IO.Path.Combine(Dir, "dlrepo.sdf"))
        Return Dir
    End Function

    ' The job: Delete All, on a repository of the test's own (it empties the whole repository and
    ' log folder), removes every session's rows, SQL script settings included, and every log.
    <Fact>
    Public Sub DeleteAllEmptiesRepositoryAndLogFolder()
        Dim Dir As String = OwnRepository()
        ' DLLogFolder is shared program state, so its value is kept here and restored in Finally.
        Dim Logs As String = DLLogFolder
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_sessions.sql")
        Dim Left() As Long = Nothing
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       RepConnection = "Data Source=" & Dir & "\dlrepo.sdf"
                       ' Logs go to the test's own folder, so that Delete All empties only that
                       ' folder.
                       DLLogFolder = Dir & "\logs"
                       SaveAndRun("sessions all a")
                       SaveAndRun("sessions all b", Script)
                       Forms.MDIForm1.mOpenSes.PerformClick()
                       ' The count shows the repository holds only the two sessions saved just
                       ' above.
                       Assert.Equal("2", Forms.Form15.Label4.Text)
                       Forms.Form15.DelAllButt.PerformClick()
                       Assert.Equal("0", Forms.Form15.Label4.Text)
                       Assert.Equal(0, Forms.Form15.SesDBGrid.Rows.Count)
                       ' Counted over whole tables, not per session, since Delete All must leave
                       ' every table empty.
                       Left = {"sessions", "dltabs", "srcdcols", "SQLDumpSessions"}.Select(Function(T) CLng(RepScalar("select count(*) from " & T))).ToArray()
                   End Sub,
                   OnDialog:=Function(F) DialogResult.Yes)
            Assert.Contains("Are you sure you want to Delete All Sessions", UI.Messages(0))
            Assert.Contains("All Sessions Deleted", UI.Messages(1))
            Assert.Equal({0L, 0L, 0L, 0L}, Left)
            Assert.Empty(IO.Directory.GetFiles(IO.Path.Combine(Dir, "logs")))
        Finally
            ' The sessions saved are in this repository only.
            Saved.Clear()
            DLLogFolder = Logs
            Env.AfterLicence()
            IO.File.Delete(Script)
            ' The whole folder, with the repository and the logs folder, is removed last.
            IO.Directory.Delete(Dir, True)
        End Try
    End Sub

    ' The job: View Log shows the log the session's run wrote.
    <Fact>
    Public Sub ViewLogShowsTheLogOfTheRun()
        Dim SesId As Integer
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveAndRun("sessions log")
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   Choose(SesId)
                   Forms.Form15.VLogButt.PerformClick()
                   Dim Viewer As ShowLog = Application.OpenForms.OfType(Of ShowLog).Single()
                   Assert.Equal("Session Log for Session ID:" & SesId & " Name :sessions log", Viewer.Text)
                   ' The marker is the line a finished run writes at the end of its log.
                   Assert.Contains("F.I.N.I.S.H", Viewer.LogTxt.Text)
                   Env.AfterLicence()
               End Sub)
        Assert.Empty(UI.Messages)
    End Sub

    ' Form15's own checks: with no sessions every button says so; without a repository the list
    ' reports it; Delete needs chosen rows and a Yes; Edit needs a current row; View Log needs a
    ' log file name, which Delete does without.
    <Fact>
    Public Sub ButtonsRefuseWithoutSessionChoiceOrLog()
        ' An empty repository of its own makes every button meet the no-sessions case.
        Dim Dir As String = OwnRepository()
        Dim SesId, NoLog As Integer
        ' Answer starts as No, so the first delete confirmation below is declined and that session
        ' survives.
        Dim Answer As DialogResult = DialogResult.No
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       RepConnection = "Data Source=" & Dir & "\dlrepo.sdf"
                       Forms.MDIForm1.mOpenSes.PerformClick()
                       ' Six buttons, clicked in the order of the six messages expected below.
                       For Each B As Button In {Forms.Form15.EditButt, Forms.Form15.DelButt, Forms.Form15.DelAllButt, Forms.Form15.ViewTablesButt, Forms.Form15.VLogButt, Forms.Form15.EditConnButt}
                           B.PerformClick()
                       Next
                       Forms.Form15.Close()
                       ' The repository file does not exist, so opening the list is expected to
                       ' raise "Error Opening Sessions".
                       RepConnection = "Data Source=" & Dir & "\missing.sdf"
                       Forms.MDIForm1.mOpenSes.PerformClick()
                   End Sub)
            ' Each message is cut after its first ": ". For example, "Edit: No Session Exist to
            ' Edit" becomes "No Session Exist to Edit", so only the reason is compared. Delete and
            ' Delete All both give "to Delete".
            Assert.Equal({"No Session Exist to Edit", "No Session Exist to Delete", "No Session Exist to Delete", "No Session Exist", "No Session Exist", "No Session Exist"},
                         UI.Messages.Take(6).Select(Function(M) M.Substring(M.IndexOf(": ") + 2)).ToArray())
            Assert.Contains("Error Opening Sessions", UI.Messages(6))
        Finally
            Env.AfterLicence()
            IO.Directory.Delete(Dir, True)
        End Try
        UI.Run(Sub()
                   Env.AfterLicence()
                   SesId = SaveAndRun("sessions refused")
                   ' Going through Form13 with an empty log file name saves a session that has no
                   ' log.
                   WizardToForm13(Src, Dst)
                   Forms.Form13.LogFName.Text = ""
                   NoLog = SaveInForm13("sessions no log")
                   Forms.MDIForm1.mOpenSes.PerformClick()
                   ' Nothing is selected, so Delete shows the row-selection message, Messages(0).
                   Forms.Form15.SesDBGrid.ClearSelection()
                   Forms.Form15.DelButt.PerformClick()
                   Choose(SesId)
                   ' This confirmation is declined because Answer is still No. That is
                   ' Messages(1), and the session keeps {1, 2, 7, 0}.
                   Forms.Form15.DelButt.PerformClick()
                   Choose(NoLog)
                   ' View Log on the session without a log gives Messages(2).
                   Forms.Form15.VLogButt.PerformClick()
                   ' With no current cell, Edit cannot load a session and reports it as
                   ' Messages(3).
                   Forms.Form15.SesDBGrid.CurrentCell = Nothing
                   Forms.Form15.EditButt.PerformClick()
                   Answer = DialogResult.Yes
                   Choose(NoLog)
                   ' Now answered Yes: Messages(4) is the confirmation and Messages(5) the report.
                   ' The delete goes ahead even though the session has no log file.
                   Forms.Form15.DelButt.PerformClick()
                   Env.AfterLicence()
               End Sub,
               OnDialog:=Function(F) Answer)
        Assert.Contains("Please select a Row/Rows by clicking on Row Header", UI.Messages(0))
        Assert.Contains("Are you sure you want to Delete Session ID: " & SesId, UI.Messages(1))
        Assert.Contains("Invalid Log File Name or No logfile Specified.", UI.Messages(2))
        Assert.Contains("Error Occurred During Loading of Session Data.", UI.Messages(3))
        Assert.Contains("Session ID :" & NoLog & " deleted.", UI.Messages(5))
        Assert.Equal(6, UI.Messages.Count)
        Assert.Equal({1L, 2L, 7L, 0L}, RowsOf(SesId))
        Assert.Equal({0L, 0L, 0L, 0L}, RowsOf(NoLog))
    End Sub

    ''' <summary>A session saved by the wizard and run from Form14 (Start, Finish), which writes its log.</summary>
    Private Shared Function SaveAndRun(ByVal Name As String, Optional ByVal Script As String = "") As Integer
        ' The ID is assigned to the function's name, so it is still returned after Start and
        ' Finish run the session through Form14's default instance.
        SaveAndRun = SaveSession(Src, Dst, Name, Script)
        Forms.Form14.StartButton.PerformClick()
        Forms.Form14.FinishButt.PerformClick()
    End Function
End Class
