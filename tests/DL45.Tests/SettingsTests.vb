Imports System.Data.SqlServerCe

''' <summary>
''' Settings → Default Load Option (SettingsFrm), Help → About (frmAbout) and Form15's View Log
''' (ShowLog). The defaults are user settings (a user.config shared by every run of the tests), so
''' each test that saves them starts from the defaults and resets them at its end.
''' </summary>
Public Class SettingsTests
    Const SrcDb As String = "dlt_settings_src"
    Const DstDb As String = "dlt_settings_dst"

    ' The program's default form instances and its settings (My.Forms, My.Settings in DL45).
    Private Shared ReadOnly Property Forms As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property
    Private Shared ReadOnly Property Settings As DL45.My.MySettings
        Get
            Return DL45.My.MySettings.Default
        End Get
    End Property

    ' Saved in Default Load Option, they are what a new MySQL to MySQL session's tables get in
    ' Form4 and what the loaders read through Module5.
    <Fact>
    Public Sub SavedDefaultsAreWhatANewSessionTakes()
        Settings.Reset()
        Dim Rep As String = NewRepository()
        Env.MyExec(SrcDb, "CREATE TABLE IF NOT EXISTS t1 (id int PRIMARY KEY, n varchar(10))", "CREATE TABLE IF NOT EXISTS t2 (id int PRIMARY KEY)")
        Env.MyExec(DstDb, "CREATE TABLE IF NOT EXISTS t1 (id int PRIMARY KEY, n varchar(10))")
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       RepConnection = "Data Source=" & Rep
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.MenuDefLoadOption.PerformClick()
                       Forms.SettingsFrm.LoadOptCombo.Text = "UPSERT"
                       Forms.SettingsFrm.ConsChk.Checked = True
                       Forms.SettingsFrm.JustUpdateChk.Checked = True
                       Forms.SettingsFrm.ErrAllowedNum.Value = 7
                       Forms.SettingsFrm.BatchSizeNum.Value = 250
                       Forms.SettingsFrm.TimeoutNum.Value = 30
                       Forms.SettingsFrm.MySQLBulkChk.Checked = False
                       Forms.SettingsFrm.SaveButt.PerformClick()

                       ' The session as Form1, MySQLSrc and MySQLDest leave it.
                       SDB = "MySQL"
                       DDB_Renamed = "MySQL"
                       SConnType = "MYSQLNET"
                       SConn = Env.MyConnStr(SrcDb)
                       MySQLSrcDB = SrcDb
                       DConnType = "MYSQLNET"
                       DConn = Env.MyConnStr(DstDb)
                       MySQLDestDB = DstDb
                       STabSql = 0
                       ReDim STabs(1)
                       STabs(0).TableName = "t1"
                       STabs(0).OwnName = SrcDb
                       STabs(1).TableName = "t2"
                       STabs(1).OwnName = SrcDb
                       Forms.Form4.Show()

                       For i As Integer = 0 To 1
                           Assert.Equal("UPSERT", STabs(i).LoadOpt)
                           Assert.Equal("UPSERT", DTabs(i).LoadOpt)
                           Assert.Equal(7, STabs(i).ErrAllowed)
                           Assert.Equal("Y", STabs(i).ImpCons)
                           Assert.Equal("N", STabs(i).ImpInd)
                           Assert.Equal("Y", STabs(i).JustUpdate)
                       Next
                       Assert.Equal(250, GetDLRowBatchSize())
                       Assert.Equal(30, GetCmdTimeout())
                       Assert.Equal("N", GetMySQL_Bulk())
                       ' Untouched on the form, so kept as they were.
                       Assert.Equal("ACP", GetMSSQL_CodePage())
                       Assert.Equal("D", Settings.TruncDel)
                   End Sub)
            Assert.Empty(UI.Messages)
        Finally
            Settings.Reset()
            Settings.Save()
            Env.AfterLicence()
            IO.File.Delete(Rep)
            Env.MyExec("", "DROP DATABASE IF EXISTS " & SrcDb, "DROP DATABASE IF EXISTS " & DstDb)
        End Try
    End Sub

    ' Cancel keeps the saved defaults; an error limit of 0 means 100 for the sessions made
    ' afterwards, as MyMain reads it at start.
    <Fact>
    Public Sub CancelKeepsDefaultsAndZeroErrorLimitMeans100()
        Settings.Reset()
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       G_ErrAllowed = 5
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.MenuDefLoadOption.PerformClick()
                       Forms.SettingsFrm.LoadOptCombo.Text = "DROP"
                       Forms.SettingsFrm.CNCL.PerformClick()
                       Assert.Equal("APPEND", Settings.LoadOpt)

                       Forms.MDIForm1.MenuDefLoadOption.PerformClick()
                       Assert.Equal("APPEND", Forms.SettingsFrm.LoadOptCombo.Text)
                       Forms.SettingsFrm.ErrAllowedNum.Value = 0
                       Forms.SettingsFrm.SaveButt.PerformClick()
                       Assert.Equal(0, Settings.Err_Allowed)
                       Assert.Equal(100, G_ErrAllowed)
                   End Sub)
        Finally
            Settings.Reset()
            Settings.Save()
            Env.AfterLicence()
        End Try
    End Sub

    ' Help → About shows the name, the version and the edition of the title; an individual
    ' edition shows the product name MyMain read from the licence.
    <Fact>
    Public Sub AboutShowsNameVersionAndEdition()
        UI.Run(Sub()
                   Env.AfterLicence("P")
                   Forms.MDIForm1.Show()
                   Forms.MDIForm1.mAbout.PerformClick()
                   Assert.Equal("Data Loader", Forms.frmAbout.NameLabel.Text)
                   Assert.Equal("Version 4.5.0.0", Forms.frmAbout.VersionLabel.Text)
                   Assert.Equal("Professional Edition", Forms.frmAbout.EditionLabel.Text)
               End Sub)
        UI.Run(Sub()
                   Env.AfterLicence()
                   IsIndEdition = True
                   Module1.ProductName = "MySQL Edition"
                   Forms.MDIForm1.Show()
                   Forms.MDIForm1.mAbout.PerformClick()
                   Assert.Equal("MySQL Edition", Forms.frmAbout.EditionLabel.Text)
                   Assert.Contains("(MySQL Edition)", Forms.MDIForm1.Text)
               End Sub)
        Env.AfterLicence()
        Module1.ProductName = Nothing
    End Sub

    ' Session → Open Session → View Log shows the session's log file, read-only.
    <Fact>
    Public Sub ViewLogShowsTheSessionLog()
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_settings_showlog.log")
        ' Written as Module2.SetLogTxt writes it: one appended line per message.
        Using Sw As New IO.StreamWriter(LogFile, False)
            Sw.WriteLine("Started loading at :" & Now)
            Sw.WriteLine(vbCrLf & "About to Insert Rows in t1 Table")
            Sw.WriteLine(vbCrLf & "*******( F.I.N.I.S.H )*********")
        End Using
        Dim Rep As String = NewRepository(LogFile)
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       RepConnection = "Data Source=" & Rep
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.mOpenSes.PerformClick()
                       Forms.Form15.VLogButt.PerformClick()
                       Dim Viewer As ShowLog = Application.OpenForms.OfType(Of ShowLog).Single()
                       Assert.Equal(IO.File.ReadAllText(LogFile).Replace(vbCr, ""), Viewer.LogTxt.Text.Replace(vbCr, ""))
                       Assert.True(Viewer.LogTxt.ReadOnly)
                       Assert.StartsWith("Session Log for Session ID:1", Viewer.Text)
                   End Sub)
            Assert.Empty(UI.Messages)
        Finally
            Env.AfterLicence()
            IO.File.Delete(LogFile)
            IO.File.Delete(Rep)
        End Try
    End Sub

    ' A session whose log file is gone: the viewer reports it as Form15 reports, and closes.
    <Fact>
    Public Sub ViewLogReportsAMissingLogFile()
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_settings_nolog.log")
        IO.File.Delete(LogFile)
        Dim Rep As String = NewRepository(LogFile)
        Dim Open As Integer
        Try
            UI.Run(Sub()
                       Env.AfterLicence()
                       RepConnection = "Data Source=" & Rep
                       Forms.MDIForm1.Show()
                       Forms.MDIForm1.mOpenSes.PerformClick()
                       Forms.Form15.VLogButt.PerformClick()
                       UI.Pump()
                       Open = Application.OpenForms.OfType(Of ShowLog).Count()
                   End Sub)
            Assert.Contains(UI.Messages, Function(M) M.StartsWith("View Log: Log File not found"))
            Assert.Equal(0, Open)
        Finally
            Env.AfterLicence()
            IO.File.Delete(Rep)
        End Try
    End Sub

    ''' <summary>
    ''' A repository of the test's own, made from DLRepoInit.sql as install-repo.sh makes one, with
    ''' one session whose log is LogFile when that is given.
    ''' </summary>
    Private Function NewRepository(Optional ByVal LogFile As String = Nothing) As String
        Dim Rep As String = IO.Path.Combine(IO.Path.GetTempPath(), "dlt_settings_repo.sdf")
        IO.File.Delete(Rep)
        Dim Sqlite As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & Rep & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
        Sqlite.StandardInput.Write(IO.File.ReadAllText(IO.Path.Combine(Env.RepoRoot, "DL45", "DLRepoInit.sql")))
        Sqlite.StandardInput.Close()
        Sqlite.WaitForExit()
        Assert.Equal(0, Sqlite.ExitCode)
        If LogFile Is Nothing Then Return Rep
        Using Cn As New SqlCeConnection("Data Source=" & Rep)
            Cn.Open()
            Dim Cmd As Data.Common.DbCommand = Cn.CreateCommand()
            Cmd.CommandText = "insert into sessions (SessionName, SourceDBName, TargetDBName, LogFileName) values (@n, 'MySQL', 'MySQL', @l)"
            Dim P As Data.Common.DbParameter = Cmd.CreateParameter()
            P.ParameterName = "@n"
            P.Value = "dlt_settings"
            Cmd.Parameters.Add(P)
            P = Cmd.CreateParameter()
            P.ParameterName = "@l"
            P.Value = LogFile
            Cmd.Parameters.Add(P)
            Cmd.ExecuteNonQuery()
        End Using
        Return Rep
    End Function
End Class
