''' <summary>
''' Drives a new session through the wizard's own screens, as a user does: the menu's Create New
''' Session → Form1 → source screen → target screen → Form4, then starts the run.
''' </summary>
Friend Module Wizard
    Public Const MySQLKind As Short = 3
    Public Const OracleKind As Short = 0

    ''' <summary>The program's default form instances (of the test's UI thread).</summary>
    Public ReadOnly Property F As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Sets My.Settings values (name, value, name, value …) for the body, and puts the old ones back,
    ''' also in the saved settings, which the wizard's screens save during the body.
    ''' </summary>
    Public Sub WithSettings(ByVal Body As Action, ByVal ParamArray NameValues() As Object)
        Dim S As DL45.My.MySettings = DL45.My.MySettings.Default
        Dim Old As New Dictionary(Of String, Object)
        For I As Integer = 0 To UBound(NameValues) Step 2
            Old(NameValues(I)) = S(NameValues(I))
            S(NameValues(I)) = NameValues(I + 1)
        Next
        Try
            Body()
        Finally
            For Each Name As String In Old.Keys
                S(Name) = Old(Name)
            Next
            S.Save()
        End Try
    End Sub

    ''' <summary>Session / Create New Session, then Form1's source and target kinds.</summary>
    Public Sub Kinds(ByVal Source As Short, ByVal Target As Short)
        F.MDIForm1.Show()
        F.MDIForm1.mCreateNewSes.PerformClick()
        F.Form1.SOpt(Source).Checked = True
        F.Form1.DOpt(Target).Checked = True
        F.Form1.NXT.PerformClick()
    End Sub

    ''' <summary>MySQLSrc: connect, pick the database and the tables, Next.</summary>
    Public Sub MySQLSource(ByVal Database As String, ByVal ParamArray Tables() As String)
        With F.MySQLSrc
            .SrvTBox.Text = Env.MyHost
            .PortTBox.Text = "3306"
            .UserTBox.Text = Env.MyUser
            .PassTbox.Text = Env.MyPwd
            .ConnButt.PerformClick()
            .MySQLDBCombo.SelectedItem = Database
            For Each T As String In Tables
                .MySQLSrcTables.SetSelected(.MySQLSrcTables.Items.IndexOf(T), True)
            Next
            .NXT.PerformClick()
        End With
    End Sub

    ''' <summary>MySQLDest: connect, pick the database, the bulk load and foreign-key boxes, Next.</summary>
    Public Sub MySQLTarget(ByVal Database As String, Optional ByVal BulkLoad As Boolean = False, Optional ByVal NoFKChecks As Boolean = False)
        With F.MySQLDest
            .SrvTBox.Text = Env.MyHost
            .PortTBox.Text = "3306"
            .UserTBox.Text = Env.MyUser
            .PassTbox.Text = Env.MyPwd
            .ConnButt.PerformClick()
            .MySQLDBCombo.SelectedItem = Database
            .MySQLBulkModeChk.Checked = BulkLoad
            .FKChkBox.Checked = NoFKChecks
            .NXT.PerformClick()
        End With
    End Sub

    ''' <summary>Form9 with ODAC (Option4) and a net service name: connect, the direct load box, Next.</summary>
    Public Sub OracleTarget(ByVal Service As String, ByVal User As String, ByVal DirectLoad As Boolean)
        With F.Form9
            .NetSrvOpt.Checked = True
            .TB_OrclSvc.Text = Service
            .OrclUsr.Text = User
            .OrclPwd.Text = "pwd"
            .ConnButt.PerformClick()
            .OraDirectLoad.Checked = DirectLoad
            .NXTButt.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Form13 as the user leaves it after Form4's Next (a session name, the log file when one is
    ''' given), its Next, then Form14's Start. Returns the run's log as Form14 shows it.
    ''' </summary>
    Public Function Run(Optional ByVal LogFile As String = "") As String
        F.Form13.SesName.Text = "wizard run"
        If LogFile <> "" Then F.Form13.LogFName.Text = LogFile
        F.Form13.NXTButt.PerformClick()
        F.Form14.StartButton.PerformClick()
        Return F.Form14.LogTxt.Text
    End Function

    ''' <summary>A MySQL to MySQL session with the given tables; returns the run's log.</summary>
    Public Function MySQLSession(ByVal Src As String, ByVal Tables() As String, ByVal Tgt As String, Optional ByVal BulkLoad As Boolean = False, Optional ByVal NoFKChecks As Boolean = False, Optional ByVal LogFile As String = "", Optional ByVal BeforeRun As Action = Nothing, Optional ByVal AfterRun As Action = Nothing) As String
        Dim Log As String = ""
        UI.Run(Sub()
                   Kinds(MySQLKind, MySQLKind)
                   MySQLSource(Src, Tables)
                   MySQLTarget(Tgt, BulkLoad, NoFKChecks)
                   F.Form4.NXTButt.PerformClick()
                   If BeforeRun IsNot Nothing Then BeforeRun()
                   Log = Run(LogFile)
                   If AfterRun IsNot Nothing Then AfterRun()
               End Sub, Function(D) If(D.Text = "Cancel Loading", DialogResult.Yes, DialogResult.None))
        Return Log
    End Function
End Module
