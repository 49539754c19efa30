''' <summary>
''' The new session wizard for a MySQL to MySQL copy of two tables, through Form13's save and
''' Form14's run; the saved session run again as the command line runs it, and edited.
''' </summary>
Public Class Form13Tests
    Implements IDisposable

    Private Const Src As String = "dlt_form13_src"
    Private Const Dst As String = "dlt_form13_dst"

    ''' <summary>The program's default form instances (those of the calling thread).</summary>
    Private Shared ReadOnly Property Forms As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    Public Sub New()
        MakeDatabases(Src, Dst)
    End Sub

    ''' <summary>Removes the sessions the test saved, and its databases.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DeleteSaved()
        MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst)
    End Sub

    ' The job: Form1 → MySQLSrc → MySQLDest → Form4 → Form13 → Form14 Start copies both tables,
    ' and the session is in the repository, its tables created on that run marked as existing.
    <Fact>
    Public Sub WizardSavesSessionAndCopiesTwoTables()
        Dim SesId As Integer
        Dim Log As String = ""
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13(Src, Dst)
                   SesId = SaveInForm13("form13 job")
                   Assert.True(Forms.Form14.Visible)
                   Log = Forms.Form14.SesLogFname
                   Forms.Form14.StartButton.PerformClick()
                   Forms.Form14.FinishButt.PerformClick()
                   Env.AfterLicence()
               End Sub)
        Assert.Equal(3L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM customers")))
        Assert.Equal("O'Brien", MyScalar(Dst, "SELECT name FROM customers WHERE id=2"))
        Assert.Equal(-3.25D, CDec(MyScalar(Dst, "SELECT balance FROM customers WHERE id=2")))
        Assert.Equal(2L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM orders")))
        Assert.True(SesId > 0)
        Assert.Equal("form13 job", RepScalar("select SessionName from sessions where SessionID=" & SesId))
        Assert.Equal(Log, RepScalar("select LogFileName from sessions where SessionID=" & SesId))
        Assert.Contains("F.I.N.I.S.H", IO.File.ReadAllText(Log.Replace("\", "/")))
        Assert.False(IsDBNull(RepScalar("select LastRunDate from sessions where SessionID=" & SesId)))
        Assert.Equal(2L, CLng(RepScalar("select count(*) from dltabs where TableExists=1 and FirstTimeLoadOpt='' and SessionID=" & SesId)))
        Assert.Equal(7L, CLng(RepScalar("select count(*) from srcdcols where SessionID=" & SesId)))
    End Sub

    ' The saved session runs again as the command line runs it (DLR set, no output window): the
    ' run is recorded and the rows arrive into the tables the first run created, filtered by the
    ' saved WHERE condition whose quotes went into the repository doubled.
    <Fact>
    Public Sub SavedSessionRunsAgainFromCommandLine()
        Dim SesId As Integer
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13(Src, Dst, "name <> 'O''Brien'")
                   SesId = SaveInForm13("form13 rerun")
                   Forms.Form14.StartButton.PerformClick()
                   Forms.Form14.FinishButt.PerformClick()
               End Sub)
        Assert.Equal(1L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM customers")))
        MyExec(Dst, "TRUNCATE TABLE customers", "TRUNCATE TABLE orders")
        RepScalar("update sessions set LastRunDate=NULL where SessionID=" & SesId)

        RunAsCommandLine(SesId)
        Assert.Equal(1L, CLng(MyScalar(Dst, "SELECT id FROM customers")))
        Assert.Equal(2L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM orders")))
        Assert.Equal(Today, CDate(RepScalar("select LastRunDate from sessions where SessionID=" & SesId)).Date)
    End Sub

    ' Editing a saved session from Form15 and saving it in Form13 keeps its SessionID: the row is
    ' updated and its tables and columns are written again, not added to.
    <Fact>
    Public Sub EditingKeepsSessionID()
        Dim SesId, EditedId As Integer
        Dim MaxBefore As Long
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13(Src, Dst)
                   SesId = SaveInForm13("form13 edit")
               End Sub)
        MaxBefore = CLng(RepScalar("select max(SessionID) from sessions"))
        UI.Run(Sub()
                   Env.AfterLicence()
                   Forms.MDIForm1.Show()
                   Forms.Form15.Show()
                   Forms.Form15.SesDBGrid.CurrentCell = SessionListTests.RowOf(SesId).Cells(0)
                   Forms.Form15.EditButt.PerformClick()
                   Forms.Form4.NXTButt.PerformClick()
                   Assert.Equal("form13 edit", Forms.Form13.SesName.Text)
                   EditedId = SaveInForm13("form13 edited")
                   Env.AfterLicence()
               End Sub)
        Assert.Equal(SesId, EditedId)
        Assert.Equal(MaxBefore, CLng(RepScalar("select max(SessionID) from sessions")))
        Assert.Equal("form13 edited", RepScalar("select SessionName from sessions where SessionID=" & SesId))
        Assert.Equal(2L, CLng(RepScalar("select count(*) from dltabs where SessionID=" & SesId)))
        Assert.Equal(7L, CLng(RepScalar("select count(*) from srcdcols where SessionID=" & SesId)))
    End Sub

    ' A SQL script target goes Form4SQL → Form13: the session is saved with its SQLDumpSessions
    ' row, which the command line run needs to write the script again.
    <Fact>
    Public Sub ScriptTargetSessionSavesItsSettingsAndRunsAgain()
        Dim SesId As Integer
        Dim Script As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_form13.sql")
        IO.File.Delete(Script)
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13(Src, Dst, Script:=Script)
                   SesId = SaveInForm13("form13 script")
                   Forms.Form14.StartButton.PerformClick()
                   Forms.Form14.FinishButt.PerformClick()
               End Sub)
        Assert.Equal("UNIX", RepScalar("select LineBreak from SQLDumpSessions where SessionID=" & SesId))
        Assert.Equal("Y", RepScalar("select IsTgtSQLDump from sessions where SessionID=" & SesId))
        IO.File.Delete(Script)
        RunAsCommandLine(SesId)
        Assert.Contains("'ink'", IO.File.ReadAllText(Script))
    End Sub

    ' Next saves nothing and stays on Form13 without a session name, or when the repository
    ' can't be opened.
    <Fact>
    Public Sub NextRefusedWithoutNameOrRepository()
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13(Src, Dst)
                   Forms.Form13.SesName.Text = " "
                   Forms.Form13.NXTButt.PerformClick()
                   Assert.Contains(UI.Messages, Function(M) M.Contains("Please enter the Session Name"))
                   RepConnection = "Data Source=" & DLFolder & "\missing.sdf"
                   Forms.Form13.SesName.Text = "form13 refused"
                   Forms.Form13.NXTButt.PerformClick()
                   Assert.Contains(UI.Messages, Function(M) M.Contains("Unable to save the Session"))
                   Assert.Equal(0, FSesId)
                   Assert.True(Forms.Form13.Visible)
                   Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(F) F.Name = "Form14"))
                   Env.AfterLicence()
               End Sub)
        Assert.Equal(0L, CLng(RepScalar("select count(*) from sessions where SessionName='form13 refused'")))
    End Sub
End Class
