' Lets the user choose a MySQL source. The form collects server, port, user, password, character
' set, SSL mode and zero-date handling, and builds a connection string into the shared SConn.
' Connecting fills the database combo, and choosing a database fills the table list with tables,
' views or both. Next copies the selected names into the shared STabs array, stores the login
' settings and moves on to the destination form. The status label's text doubles as connection
' state: Next and the re-query handlers compare it with "Connected Successfully", so that wording
' must stay the same everywhere it is set or tested.
Imports MySql.Data.MySqlClient
Friend Class MySQLSrc
    Inherits System.Windows.Forms.Form
    Dim ConnectSuccess As Boolean

    ''' <summary>
    ''' True only while InitializeComponent runs, so the change handlers below return at once
    ''' instead of connecting or clearing lists when the designer sets initial values.
    ''' </summary>
    Dim IsInitializing As Boolean
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()

        MyBase.New()
        IsInitializing = True
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False

        ' Attaches the form to the MDIForm1 parent and makes sure the parent is visible before
        ' this child is shown.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()


    End Sub

    Private Sub BCK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BCK.Click
        Me.Close()

        ' ConvertViewsFlag decides which screen Back returns to: the views conversion form or
        ' Form1.
        If ConvertViewsFlag = True Then
            ConvertViewsFrm.Show()
        Else
            Form1.Show()
        End If

    End Sub

    Private Sub CNCL_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CNCL.Click
        Dim ret As Long
        ' Only a Yes answer ends the session through CloseSession; No leaves the form as it is.
        ret = MsgBox("Are you sure you want to Cancel this Session?", MsgBoxStyle.YesNo, "Cancel")
        If ret = MsgBoxResult.Yes Then
            CloseSession()
        End If

    End Sub

    Private Sub MySQLSrc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim L As Short

        ' Keeps only ODBC drivers whose names contain MySQL, compared case-insensitively; an empty
        ' array (upper bound -1) skips the loop.
        If UBound(ODBCList) >= 0 Then
            For L = 0 To UBound(ODBCList)
                If InStr(UCase(ODBCList(L)), UCase("MySQL")) <> 0 Then
                    MySQLODBCDriverList.Items.Add((ODBCList(L)))
                End If
            Next L
        End If
        If MySQLODBCDriverList.Items.Count > 0 Then
            MySQLODBCDriverList.SelectedIndex = 0
        End If
        MySQLODBCDriverList.Enabled = True

        If UBound(DSNList) >= 0 Then
            For L = 0 To UBound(DSNList)
                ' DSNs are filtered by their driver name, not the DSN name, so a DSN with any name
                ' appears as long as its driver name contains MySQL.
                If InStr(UCase(DSNList(L).DRVName), UCase("MySQL")) <> 0 Then
                    MySQLDSNList.Items.Add((DSNList(L).DSNName))
                End If
            Next L
        End If
        If MySQLDSNList.Items.Count > 0 Then
            MySQLDSNList.SelectedIndex = 0
        End If
        ' The DSN list starts disabled and the driver list enabled; Option1 and Option2 swap these
        ' two states later.
        MySQLDSNList.Enabled = False

        If MySQLProtocolsCombo.Items.Count > 0 Then MySQLProtocolsCombo.SelectedIndex = 0

        CharSetList.Items.Add("big5")
        CharSetList.Items.Add("dec8")
        CharSetList.Items.Add("cp850")
        CharSetList.Items.Add("hp8")
        CharSetList.Items.Add("koi8r")
        CharSetList.Items.Add("latin1")
        CharSetList.Items.Add("latin2")
        CharSetList.Items.Add("swe7")
        CharSetList.Items.Add("ascii")
        CharSetList.Items.Add("ujis")
        CharSetList.Items.Add("sjis")
        CharSetList.Items.Add("hebrew")
        CharSetList.Items.Add("tis620")
        CharSetList.Items.Add("euckr")
        CharSetList.Items.Add("koi8u")
        CharSetList.Items.Add("gb2312")
        CharSetList.Items.Add("greek")
        CharSetList.Items.Add("cp1250")
        CharSetList.Items.Add("gbk")
        CharSetList.Items.Add("latin5")
        CharSetList.Items.Add("armscii8")
        CharSetList.Items.Add("utf8")
        CharSetList.Items.Add("ucs2")
        CharSetList.Items.Add("eucjpms")
        CharSetList.Items.Add("keybcs2")
        CharSetList.Items.Add("macce")
        CharSetList.Items.Add("macroman")
        CharSetList.Items.Add("cp852")
        CharSetList.Items.Add("latin7")
        CharSetList.Items.Add("cp1251")
        CharSetList.Items.Add("cp1256")
        CharSetList.Items.Add("cp1257")
        CharSetList.Items.Add("Binary")
        CharSetList.Items.Add("geostd8")
        CharSetList.Items.Add("cp932")
        CharSetList.Items.Add("cp866")

        ' The empty entry lets the user choose no character set; both connection string builders
        ' leave out the CharSet key whenever the text is empty.
        CharSetList.Items.Add("")

        ' Restores the values stored by NXT_Click; the password is saved through ProtectPwd and
        ' read back through UnprotectPwd.
        SrvTBox.Text = My.Settings.MySrcServer
        PortTBox.Text = My.Settings.MySrcPort
        UserTBox.Text = My.Settings.MySrcUserName
        PassTbox.Text = UnprotectPwd(My.Settings.MySrcPwd)
        MyPanelCollapse()

        ' In view conversion mode only views are listed, so the caption says so.
        If ConvertViewsFlag = True Then
            _Label1_5.Text = "Select Views"
        Else
            _Label1_5.Text = "Select Tables/Views"
        End If

    End Sub
    Private Sub MySQLSrc_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only CloseReason.None asks for confirmation; MDI parent closing and all other reasons
        ' let the form close without a prompt.
        Select Case UnloadMode
            Case System.Windows.Forms.CloseReason.MdiFormClosing
                'The form is closing as a result of the parent MDI form closing.
            Case System.Windows.Forms.CloseReason.None
                Dim ret As Long
                ret = MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session")
                If ret = MsgBoxResult.Yes Then
                    CloseSession()
                Else
                    ' Setting Cancel keeps the form open; the value is copied back to eventArgs
                    ' after the Select.
                    Cancel = True
                End If

            Case Else
                'The form is closing for some other reason

        End Select
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub MySQLSrc_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Recentres the form every time it becomes active, not just on first display.
        CenterForm(Me)

    End Sub

    Private Sub HLP_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles HLP.Click

        ShowDLHelp()
    End Sub

    Private Sub MySQLDBCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MySQLDBCombo.SelectedIndexChanged

        If IsInitializing Then
            Exit Sub
        End If

        On Error GoTo ErrorHandler



        ' Cleared first so that a failed query leaves an empty list instead of tables from the
        ' previously chosen database.
        MySQLSrcTables.Items.Clear()
        ' Same string as in ConnButt_Click plus DATABASE. Example: server h, database d, user u,
        ' password p, port 3306, no charset and SSL <None> gives
        ' SERVER=h;DATABASE=d;USER=u;PASSWORD=p;port=3306. A charset of utf8 adds ;CharSet=utf8,
        ' and any SSL choice other than <None> adds ;SSLMode= followed by that text.
        SConn = "SERVER=" + SrvTBox.Text + ";DATABASE=" + MySQLDBCombo.Text + ";USER=" + UserTBox.Text + ";PASSWORD=" + PassTbox.Text + ";port=" + PortTBox.Text & IIf(CharSetList.Text.Length > 0, ";CharSet=" + CharSetList.Text, "") & IIf(SSLCombo.Text <> "<None>", ";SSLMode=" + SSLCombo.Text, "")

        If AllowZeroDTChk.Checked = True Then
            SConn = SConn + ";Convert Zero Datetime=true;"
        End If


        Dim str As String
        str = Chr(34)
        Dim ncon1 As New MySqlConnection
        ncon1.ConnectionString = SConn
        ncon1.Open()
        Dim myCom As MySqlCommand = ncon1.CreateCommand()
        ' View conversion ignores both checkboxes and always lists views only. Otherwise, both
        ' boxes ticked lists everything, one box filters on table_type, and neither box ends the
        ' method before any query runs.
        If ConvertViewsFlag = True Then
            myCom.CommandText = "show full tables where table_type like 'VIEW'"
        Else
            If ShowTablesChkBox.Checked And ShowViewsChkBox.Checked Then
                myCom.CommandText = "show tables"
            ElseIf ShowTablesChkBox.Checked And ShowViewsChkBox.Checked = False Then
                ' '%TABLE%' matches table types such as BASE TABLE but not VIEW.
                myCom.CommandText = "show full tables where table_type like '%TABLE%'"
            ElseIf ShowTablesChkBox.Checked = False And ShowViewsChkBox.Checked Then
                myCom.CommandText = "show full tables where table_type like 'VIEW'"
            Else
                MsgBox("Please Check either Show Tables or Show Views Checkbox")
                myCom.Dispose()
                ncon1.Dispose()
                Exit Sub
            End If

        End If
        ' Column 0 of both SHOW TABLES and SHOW FULL TABLES is the table name, so one read loop
        ' serves every case.
        Dim RS As MySqlDataReader = myCom.ExecuteReader()
        If RS.HasRows = False Then
            MsgBox("No Tables/Views found in the selected Database", MsgBoxStyle.Information, "Information")
        Else
            While RS.Read
                MySQLSrcTables.Items.Add(RS.Item(0).ToString)
            End While
        End If
        If RS.IsClosed = False Then
            RS.Close()
        End If
        myCom.Dispose()


        ' The reader and command are released first, then the connection is closed and disposed.
        If ncon1.State <> System.Data.ConnectionState.Closed Then
            ncon1.Close()
        End If
        ncon1.Dispose()

        ' Success is shown only after the list is filled; NXT_Click checks this exact text.
        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(20, 200, 20))
        Label2.Text = "Connected Successfully"

        Exit Sub
' Any failure in connecting, querying or reading lands here. The list stays empty from the earlier
' Clear, the objects are released, and the status turns red so NXT_Click refuses to continue.
ErrorHandler:
        MsgBox("Unable to show list of Tables/Views" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error")
        ConnectSuccess = False
        If RS IsNot Nothing Then
            If RS.IsClosed = False Then
                RS.Close()
            End If
        End If
        If myCom IsNot Nothing Then
            myCom.Dispose()
        End If
        If ncon1 IsNot Nothing Then
            ncon1.Dispose()
        End If

        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        Label2.Text = "Connection Error"

    End Sub

    Private Sub MySQLODBCDriverList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MySQLODBCDriverList.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' A different driver invalidates the current connection, so the lists are emptied and the
        ' status is reset until Connect is clicked again.
        ClearAll()
    End Sub
    Private Sub NXT_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NXT.Click
        Dim i As Short

        ' Any other status text, including Connection Error or Please Click Connect, blocks moving
        ' on.
        If Label2.Text <> "Connected Successfully" Then
            MsgBox("Please connect to the database", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If


        If (MySQLSrcTables.SelectedItems.Count = 0) Then
            MsgBox("Please select atleast one table", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If

        ' STabs is rebuilt from scratch and grown by one slot for each selected item after the
        ' first. Example: with items 1 and 3 selected out of five, item 1 fills STabs(0); item 3
        ' grows the array to two slots and fills STabs(1), leaving UBound(STabs) = 1.
        ReDim STabs(0)
        Dim x As Short = 0
        STabSql = 0
        For i = 0 To (MySQLSrcTables.Items.Count - 1)

            If MySQLSrcTables.GetSelected(i) Then
                If x > 0 Then
                    ReDim Preserve STabs(UBound(STabs) + 1)
                End If

                STabs(x).TableName = (MySQLSrcTables.Items.Item(i).ToString)
                ' The database name is stored as the owner of each table.
                STabs(x).OwnName = MySQLDBCombo.Text
                x = x + 1
            End If

        Next i

        ' Stored in shared variables alongside SConn, which still holds the string from the last
        ' connect or table query.
        MySQLSrcDB = MySQLDBCombo.Text
        SConnType = "MYSQLNET"

        'save the server, port, user, pwd
        Try
            My.Settings.MySrcServer = SrvTBox.Text
            My.Settings.MySrcPort = PortTBox.Text
            My.Settings.MySrcUserName = UserTBox.Text
            My.Settings.MySrcPwd = ProtectPwd(PassTbox.Text)
            My.Settings.Save()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        ' Hide rather than Close, so the form keeps its state and FormClosing with its prompt is
        ' not raised.
        Me.Hide()
        GotoDestForm()

    End Sub
    Private Sub ConnButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles ConnButt.Click
        On Error GoTo ErrorHandler

        ' Server and user are required; password and port may be empty and go into the string as
        ' they are.
        If (Len(SrvTBox.Text) <= 0) Or (Len(UserTBox.Text) <= 0) Then
            MsgBox("Please Enter the required fields and then click connect", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        SConnType = "MYSQLNET"
        ' A server-level string without DATABASE, used to list databases; the optional CharSet,
        ' SSLMode and zero-date keys are added the same way as in the table query.
        SConn = "SERVER=" + SrvTBox.Text + ";USER=" + UserTBox.Text + ";PASSWORD=" + PassTbox.Text + ";port=" + PortTBox.Text & IIf(CharSetList.Text.Length > 0, ";CharSet=" + CharSetList.Text, "") & IIf(SSLCombo.Text <> "<None>", ";SSLMode=" + SSLCombo.Text, "")

        If AllowZeroDTChk.Checked = True Then
            SConn = SConn + ";Convert Zero Datetime=true;"
        End If

        ' DLClass receives the connection type set just above, along with SDB.
        Dim dl As DLClass = New DLClass
        dl.OpenConnection(SConn, SConnType, SDB)
        Dim rdr As System.Data.Common.DbDataReader = dl.GetReader("show databases")


        ' Both lists are cleared only once the reader exists; if connecting fails, the handler
        ' below clears them instead.
        MySQLDBCombo.Items.Clear()
        MySQLSrcTables.Items.Clear()
        Do Until rdr.Read = False
            MySQLDBCombo.Items.Add(rdr.Item(0).ToString)
        Loop

        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(20, 200, 20))
        Label2.Text = "Connected Successfully"
        If rdr.IsClosed = False Then
            rdr.Close()
        End If
        dl.CloseConnection()
        Exit Sub
' The error path turns the status red and empties both the database combo and the table list, so
' no stale database can be picked after a failed connect.
ErrorHandler:
        MsgBox("Unable to Connect" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error")
        ConnectSuccess = False

        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        Label2.Text = "Connection Error"
        If rdr IsNot Nothing Then
            If rdr.IsClosed = False Then
                rdr.Close()
            End If
        End If

        dl.CloseConnection()
        MySQLSrcTables.Items.Clear()
        MySQLDBCombo.Items.Clear()
        MySQLDBCombo.Text = Nothing
    End Sub
    ''' <summary>
    ''' Option1 and Option2 swap which of the driver list and DSN list is enabled, empty the lists,
    ''' and reconnect by calling ConnButt_Click directly with no event arguments.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then
            MySQLODBCDriverList.Enabled = True
            MySQLDSNList.Enabled = False
            MySQLDBCombo.Items.Clear()
            MySQLSrcTables.Items.Clear()
            ConnButt_Click(ConnButt, Nothing)
        End If

    End Sub
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then
            MySQLODBCDriverList.Enabled = False
            MySQLDSNList.Enabled = True
            MySQLDBCombo.Items.Clear()
            MySQLSrcTables.Items.Clear()

            ConnButt_Click(ConnButt, Nothing)
        End If

    End Sub
    Private Sub ClearAll()
        MySQLSrcTables.Items.Clear()
        MySQLDBCombo.Items.Clear()
        MySQLDBCombo.Text = Nothing
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Text = "Please Click Connect"

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A height of 24 marks the collapsed state, so MyPanelCollapse and this test must use the
        ' same value.
        If Panel1.Height = 24 Then
            MyPanelExpand()
        Else
            MyPanelCollapse()

        End If
    End Sub
    Private Sub MyPanelExpand()

        Button1.Image = My.Resources.Resources.collapse
        ' The expanded height; any height other than 24 counts as expanded for Button1_Click.
        Panel1.Height = 114
        Panel1.BorderStyle = BorderStyle.FixedSingle

    End Sub
    Private Sub MyPanelCollapse()
        Button1.Image = My.Resources.Resources.expand
        Panel1.Height = 24
        Panel1.BorderStyle = BorderStyle.None

    End Sub

    Private Sub CharSetList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CharSetList.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' A new character set needs a fresh connection. The database list is reconnected first,
        ' and then, if that worked and the combo still shows a database name, that database's
        ' tables are reloaded.
        If Len(Label2.Text) > 0 Then
            ConnButt_Click(ConnButt, Nothing)
            If Label2.Text = "Connected Successfully" And MySQLDBCombo.Text.Length > 0 Then
                MySQLDBCombo_SelectedIndexChanged(MySQLDBCombo, Nothing)
            End If
        End If

    End Sub


    Private Sub SSLCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSLCombo.SelectedIndexChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' The same reconnect-then-relist sequence as for the character set, so the SSL mode takes
        ' effect on both queries.
        If Label2.Text.Length > 0 Then
            ConnButt_Click(ConnButt, Nothing)
            If Label2.Text = "Connected Successfully" And MySQLDBCombo.Text.Length > 0 Then
                MySQLDBCombo_SelectedIndexChanged(MySQLDBCombo, Nothing)
            End If
        End If

    End Sub


    Private Sub ShowTablesChkBox_CheckedChanged(sender As Object, e As EventArgs) Handles ShowTablesChkBox.CheckedChanged
        If IsInitializing Then
            Exit Sub
        End If
        ' A checkbox change only re-queries the tables, and only after a successful connect with a
        ' database chosen.
        If Label2.Text = "Connected Successfully" And MySQLDBCombo.Text.Length > 0 Then
            MySQLDBCombo_SelectedIndexChanged(MySQLDBCombo, Nothing)
        End If
    End Sub

    Private Sub ShowViewsChkBox_CheckedChanged(sender As Object, e As EventArgs) Handles ShowViewsChkBox.CheckedChanged
        If IsInitializing Then
            Exit Sub
        End If
        If Label2.Text = "Connected Successfully" And MySQLDBCombo.Text.Length > 0 Then
            MySQLDBCombo_SelectedIndexChanged(MySQLDBCombo, Nothing)
        End If
    End Sub
End Class
