''' <summary>
''' The new session wizard for a MySQL to MySQL copy of two tables, through Form13's save and
''' Form14's run; the saved session run again as the command line runs it, and edited.
''' </summary>
Public Class Form13Tests
    Implements IDisposable

    Private Const Src As String = "dlt_form13_src"
    Private Const Dst As String = "dlt_form13_dst"
    Private ReadOnly Saved As New List(Of Integer)

    ''' <summary>The program's default form instances (those of the calling thread).</summary>
    Private Shared ReadOnly Property Forms As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    Public Sub New()
        ' The install step keeps an existing repository, so it is run only when there is none.
        If Not IO.File.Exists(DLFolder.Replace("\", "/") & "/dlrepo.sdf") Then Env.InstallRepo()
        MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst)
        MyExec(Src, "CREATE TABLE customers (id INT PRIMARY KEY, name VARCHAR(50), balance DECIMAL(10,2), joined DATETIME)",
               "INSERT INTO customers VALUES (1,'Ann',10.50,'2020-01-02 03:04:05'),(2,'O''Brien',-3.25,NULL),(3,NULL,0,'2021-12-31 23:59:59')",
               "CREATE TABLE orders (ono INT PRIMARY KEY, cid INT, item VARCHAR(20))",
               "INSERT INTO orders VALUES (10,1,'pen'),(11,2,'ink')")
        MyExec(Dst)
    End Sub

    ''' <summary>Removes the sessions the test saved, and its databases.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Id As Integer In Saved
            For Each T As String In {"srcdcols", "dltabs", "SQLDumpSessions", "sessions"}
                RepScalar("delete from " & T & " where SessionID=" & Id)
            Next
        Next
        MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst)
    End Sub

    ''' <summary>
    ''' Drives the wizard as a user would, from MDIForm1's Create New Session through Form4's
    ''' Next, for both tables of Src into Dst. Where is the customers table's WHERE condition, as
    ''' Form5 sets it.
    ''' </summary>
    Private Sub WizardToForm13(Optional ByVal Where As String = "")
        Forms.MDIForm1.Show()
        Forms.MDIForm1.mCreateNewSes.PerformClick()
        Forms.Form1._SOpt_3.Checked = True
        Forms.Form1._DOpt_3.Checked = True
        Forms.Form1.NXT.PerformClick()

        Forms.MySQLSrc.SrvTBox.Text = MyHost
        Forms.MySQLSrc.PortTBox.Text = "3306"
        Forms.MySQLSrc.UserTBox.Text = MyUser
        Forms.MySQLSrc.PassTbox.Text = MyPwd
        Forms.MySQLSrc.ConnButt.PerformClick()
        Forms.MySQLSrc.MySQLDBCombo.SelectedItem = Src
        Forms.MySQLSrc.MySQLSrcTables.SetSelected(Forms.MySQLSrc.MySQLSrcTables.Items.IndexOf("customers"), True)
        Forms.MySQLSrc.MySQLSrcTables.SetSelected(Forms.MySQLSrc.MySQLSrcTables.Items.IndexOf("orders"), True)
        Forms.MySQLSrc.NXT.PerformClick()

        Forms.MySQLDest.SrvTBox.Text = MyHost
        Forms.MySQLDest.PortTBox.Text = "3306"
        Forms.MySQLDest.UserTBox.Text = MyUser
        Forms.MySQLDest.PassTbox.Text = MyPwd
        Forms.MySQLDest.ConnButt.PerformClick()
        Forms.MySQLDest.MySQLDBCombo.SelectedItem = Dst
        Forms.MySQLDest.NXT.PerformClick()

        STabs(Array.FindIndex(STabs, Function(T) T.TableName = "customers")).WhereCond = Where
        Forms.Form4.NXTButt.PerformClick()
    End Sub

    ''' <summary>Form13 as the user leaves it: a session name, then Next; returns FSesId.</summary>
    Private Function SaveInForm13(ByVal Name As String) As Integer
        Forms.Form13.SesName.Text = Name
        Forms.Form13.NXTButt.PerformClick()
        Saved.Add(FSesId)
        Return FSesId
    End Function

    Private Function RepScalar(ByVal Sql As String) As Object
        Dim Rep As New DLClass
        Rep.OpenConnection(RepConnection, "SQLCE")
        Dim Rdr As IDataReader = Rep.GetReader(Sql)
        RepScalar = If(Rdr.Read(), Rdr(0), Nothing)
        Rdr.Close()
        Rep.CloseConnection()
    End Function

    ' The job: Form1 → MySQLSrc → MySQLDest → Form4 → Form13 → Form14 Start copies both tables,
    ' and the session is in the repository, its tables created on that run marked as existing.
    <Fact>
    Public Sub WizardSavesSessionAndCopiesTwoTables()
        Dim SesId As Integer
        Dim Log As String = ""
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13()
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
                   WizardToForm13("name <> 'O''Brien'")
                   SesId = SaveInForm13("form13 rerun")
                   Forms.Form14.StartButton.PerformClick()
                   Forms.Form14.FinishButt.PerformClick()
               End Sub)
        Assert.Equal(1L, CLng(MyScalar(Dst, "SELECT COUNT(*) FROM customers")))
        MyExec(Dst, "TRUNCATE TABLE customers", "TRUNCATE TABLE orders")
        RepScalar("update sessions set LastRunDate=NULL where SessionID=" & SesId)

        UI.Run(Sub()
                   Env.AfterLicence()
                   DLR = True
                   RunScheduleSession.RunScheduleSessions(SesId)
                   Env.AfterLicence()
               End Sub)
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
                   WizardToForm13()
                   SesId = SaveInForm13("form13 edit")
               End Sub)
        MaxBefore = CLng(RepScalar("select max(SessionID) from sessions"))
        UI.Run(Sub()
                   Env.AfterLicence()
                   Forms.MDIForm1.Show()
                   Forms.Form15.Show()
                   For Each Row As DataGridViewRow In Forms.Form15.SesDBGrid.Rows
                       If CInt(Row.Cells(0).Value) = SesId Then Forms.Form15.SesDBGrid.CurrentCell = Row.Cells(0)
                   Next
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
                   Forms.MDIForm1.Show()
                   Forms.MDIForm1.mCreateNewSes.PerformClick()
                   Forms.Form1._SOpt_3.Checked = True
                   Forms.Form1._DOpt_7.Checked = True
                   Forms.Form1.NXT.PerformClick()
                   Forms.MySQLSrc.SrvTBox.Text = MyHost
                   Forms.MySQLSrc.UserTBox.Text = MyUser
                   Forms.MySQLSrc.PassTbox.Text = MyPwd
                   Forms.MySQLSrc.ConnButt.PerformClick()
                   Forms.MySQLSrc.MySQLDBCombo.SelectedItem = Src
                   Forms.MySQLSrc.MySQLSrcTables.SetSelected(Forms.MySQLSrc.MySQLSrcTables.Items.IndexOf("orders"), True)
                   Forms.MySQLSrc.NXT.PerformClick()
                   Forms.SQLTargetFrm.SQLFName.Text = Script
                   Forms.SQLTargetFrm.Option2.Checked = True
                   Forms.SQLTargetFrm.NXTButt.PerformClick()
                   Forms.Form4SQL.NXTButt.PerformClick()
                   SesId = SaveInForm13("form13 script")
                   Forms.Form14.StartButton.PerformClick()
                   Forms.Form14.FinishButt.PerformClick()
               End Sub)
        Assert.Equal("UNIX", RepScalar("select LineBreak from SQLDumpSessions where SessionID=" & SesId))
        Assert.Equal("Y", RepScalar("select IsTgtSQLDump from sessions where SessionID=" & SesId))
        IO.File.Delete(Script)
        UI.Run(Sub()
                   Env.AfterLicence()
                   DLR = True
                   RunScheduleSession.RunScheduleSessions(SesId)
                   Env.AfterLicence()
               End Sub)
        Assert.Contains("'ink'", IO.File.ReadAllText(Script))
    End Sub

    ' Next saves nothing and stays on Form13 without a session name, or when the repository
    ' can't be opened.
    <Fact>
    Public Sub NextRefusedWithoutNameOrRepository()
        UI.Run(Sub()
                   Env.AfterLicence()
                   WizardToForm13()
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
