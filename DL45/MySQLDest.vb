' Collects and tests the connection settings for a MySQL target database, then hands them on to
' the rest of the program through shared variables. ConnButt_Click builds a connection string
' against information_schema, opens it and lists the server's databases into MySQLDBCombo.
' Label2's text serves as the connection state: "Connected Successfully" is the only value that
' lets NXT_Click proceed, and any non-empty value makes the charset, SSL and driver handlers
' reconnect at once. NXT_Click rebuilds the string for the chosen database, stores it in DConn
' with related flags, saves the server fields to My.Settings and opens the next form.
Imports MySql.Data.MySqlClient

Friend Class MySQLDest
	Inherits System.Windows.Forms.Form
	Dim ConnectSuccess As Boolean
	Dim IsInitializing As Boolean

    ''' <summary>
    ''' Hide does not raise FormClosing, so going back skips the close-session prompt.
    ''' </summary>
    Private Sub BCK_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles BCK.Click
        Me.Hide()
        Call Go_Back_To_Source_Form()
    End Sub
    Private Sub CNCL_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles CNCL.Click
        Dim res As MsgBoxResult
        res = MsgBox("Are you sure you want to cancel this session", MsgBoxStyle.YesNo, "Cancel Session")
        If res = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    ''' <summary>
    ''' Fills the pickers from the shared ODBCList and DSNList arrays and restores the last saved
    ''' server fields. The panel starts collapsed.
    ''' </summary>
    Private Sub MySQLDest_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Dim I As Short

        ' The UBound check skips an empty array, whose UBound is -1. Both sides are upper-cased,
        ' so "MySQL ODBC Unicode Driver" matches but "SQL Server" does not.
        If UBound(ODBCList) >= 0 Then
            For I = 0 To UBound(ODBCList)
                If InStr(UCase(ODBCList(I)), UCase("MySQL")) Then
                    MySQLODBCDriverList.Items.Add(ODBCList(I))
                End If
            Next I
        End If
        If MySQLODBCDriverList.Items.Count > 0 Then
            MySQLODBCDriverList.SelectedIndex = 0
        End If
        MySQLODBCDriverList.Enabled = True

        If UBound(DSNList) >= 0 Then
            For I = 0 To UBound(DSNList)
                ' DSNs are filtered by their driver name, but only the DSN name is shown.
                If InStr(UCase(DSNList(I).DRVName), UCase("MySQL")) Then
                    MySQLDSNList.Items.Add(DSNList(I).DSNName)
                End If
            Next I
        End If
        If MySQLDSNList.Items.Count > 0 Then
            MySQLDSNList.SelectedIndex = 0
        End If
        ' The driver list starts enabled and the DSN list disabled; Option1 and Option2 swap this.
        MySQLDSNList.Enabled = False

        ' These are fixed character set names. The choice is added as CharSet only when the box
        ' text is non-empty.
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

        SrvTBox.Text = My.Settings.MyTgtServer
        PortTBox.Text = My.Settings.MyTgtPort
        UserTBox.Text = My.Settings.MyTgtUserName
        ' The saved password goes through UnprotectPwd, the counterpart of the ProtectPwd call in
        ' NXT_Click.
        PassTbox.Text = UnprotectPwd(My.Settings.MyTgtPwd)

        ' "<None>" marks that no SSLMode key is added to the connection string.
        SSLCombo.Text = "<None>"
        MyPanelCollapse()
    End Sub
    ''' <summary>
    ''' The prompt appears only when CloseReason is None; any other reason keeps the incoming Cancel
    ''' value. Answering No sets Cancel, so the form stays open.
    ''' </summary>
    Private Sub MySQLDest_FormClosing(eventSender As Object, eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As CloseReason = eventArgs.CloseReason
        If UnloadMode = CloseReason.None Then
            Dim res As MsgBoxResult
            res = MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session")
            If res = MsgBoxResult.Yes Then
                CloseSession()
            Else
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub MySQLDest_Activated(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Activated
        Call CenterForm(Me)
    End Sub
    Private Sub HLP_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles HLP.Click
        Call ShowDLHelp()
    End Sub

    Private Sub MySQLODBCDriverList_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles MySQLODBCDriverList.SelectedIndexChanged
        If IsInitializing Then Return
        ' Reconnects only after a connect attempt has set Label2's text.
        If Len(Label2.Text) <> 0 Then
            ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub

    Private Sub NXT_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles NXT.Click
        Dim tstr As String
        On Error Resume Next
        ' The check is an exact text match, so changing the status wording in ConnButt_Click would
        ' block this path.
        If Label2.Text <> "Connected Successfully" Then
            tstr = MsgBox("Please connect to the Target MySQL Database first", MsgBoxStyle.Critical, "Stop")
        ElseIf Len(MySQLDBCombo.Text) <= 0 Then
            tstr = MsgBox("Please Select a Target Database", MsgBoxStyle.Critical, "Stop")
        Else
            ' Same parts as ConnButt_Click, but with the chosen database in place of
            ' information_schema. For example, server db1, database sales, port 3306, charset
            ' utf8, SSL "<None>" and the zero-date box unchecked give
            ' "SERVER=db1;DATABASE=sales;USER=u;PASSWORD=p;port=3306;CharSet=utf8".
            DConn = "SERVER=" & SrvTBox.Text & ";DATABASE=" & MySQLDBCombo.Text & ";USER=" & UserTBox.Text & ";PASSWORD=" & PassTbox.Text & ";port=" & PortTBox.Text & IIf(CharSetList.Text.Length > 0, ";CharSet=" & CharSetList.Text, "") & IIf(SSLCombo.Text <> "<None>", ";SSLMode=" & SSLCombo.Text, "") & IIf(AllowZeroDTChk.Checked, ";Convert Zero Datetime=true;", "")
            MySQLDestDB = MySQLDBCombo.Text
            DConnType = "MYSQLNET"
            If MySQLBulkModeChk.Checked Then
                UseMySQLBulkMode = "Y"
            Else
                UseMySQLBulkMode = "N"
            End If

            If FKChkBox.Checked Then
                ' The FK check box becomes a numeric flag of 1 or 0.
                MySQLFKCheck = 1
            Else
                MySQLFKCheck = 0
            End If
            My.Settings.MyTgtServer = SrvTBox.Text
            My.Settings.MyTgtPort = PortTBox.Text
            My.Settings.MyTgtUserName = UserTBox.Text
            My.Settings.MyTgtPwd = ProtectPwd(PassTbox.Text)
            ' Settings are saved before the form closes, so the next load restores these values.
            My.Settings.Save()
            Me.Close()
            ' ConvertViewsFlag decides which form comes next.
            If ConvertViewsFlag Then
                StartConvertViews.Show()
            Else
                Form4.Show()
            End If
        End If
    End Sub

    Private Sub ConnButt_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles ConnButt.Click
        Dim Connection As MySqlConnection
        Dim cmd As MySqlCommand
        Dim dr As MySqlDataReader
        On Error GoTo L0
        ' Server, user and port are required; an empty password is allowed.
        If Len(SrvTBox.Text) <= 0 Or Len(UserTBox.Text) <= 0 Or Len(PortTBox.Text) <= 0 Then
            MsgBox("Please Enter the required fields and then click connect", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If

        ' Connecting to information_schema lets the test succeed before any user database is
        ' chosen.
        DConn = "SERVER=" & SrvTBox.Text & ";DATABASE=information_schema;USER=" & UserTBox.Text & ";PASSWORD=" & PassTbox.Text & ";port=" & PortTBox.Text & IIf(CharSetList.Text.Length > 0, ";CharSet=" & CharSetList.Text, "") & IIf(SSLCombo.Text <> "<None>", ";SSLMode=" & SSLCombo.Text, "") & IIf(AllowZeroDTChk.Checked, ";Convert Zero Datetime=true;", "")
        Connection = New MySqlConnection
        Connection.ConnectionString = DConn
        Connection.Open()
        cmd = Connection.CreateCommand()
        cmd.CommandText = "show databases"
        dr = cmd.ExecuteReader()
        ' The list is cleared before it is refilled, so repeated connects do not pile up duplicate
        ' names.
        MySQLDBCombo.Items.Clear()
        Do While dr.Read()
            MySQLDBCombo.Items.Add(dr.Item(0).ToString())
        Loop
        Label2.ForeColor = System.Drawing.Color.Green
        Label2.Text = "Connected Successfully"

        ' Cleanup on the success path; Exit Sub keeps control from falling into the error handler
        ' below.
        If dr.IsClosed = False Then
            dr.Close()
        End If
        cmd.Dispose()
        If Connection.State <> ConnectionState.Closed Then
            Connection.Close()
        End If
        Connection.Dispose()
        Exit Sub
' Any failing statement after On Error GoTo jumps here. It reports Err.Description, marks the
' failure in red and empties the database list.
L0:
        MsgBox("Unable to Connect" & vbNewLine & Err.Description, MsgBoxStyle.Critical, "Error")
        ConnectSuccess = False
        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        Label2.Text = "Connection Error"
        If MySQLDBCombo.Items.Count > 0 Then
            MySQLDBCombo.Items.Clear()
        End If

        ' Each object is closed only if the failure happened after it was created.
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then
            dr.Close()
        End If
        If cmd IsNot Nothing Then
            cmd.Dispose()
        End If
        If Connection.State <> ConnectionState.Closed Then
            Connection.Close()
        End If
        If Connection IsNot Nothing Then
            Connection.Dispose()
        End If

    End Sub

    Private Sub Option1_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Return
        ' Unlike the other handlers, switching mode always reconnects, even if no attempt has been
        ' made yet.
        If eventSender.Checked Then
            MySQLODBCDriverList.Enabled = True
            MySQLDSNList.Enabled = False
            Call ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub

    Private Sub Option2_CheckedChanged(eventSender As Object, eventArgs As EventArgs) Handles Option2.CheckedChanged
        If IsInitializing Then Return
        If eventSender.Checked Then
            MySQLODBCDriverList.Enabled = False
            MySQLDSNList.Enabled = True
            Call ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub

    Private Sub MyPanelExpand()
        Button1.Image = My.Resources.collapse
        ' A height of 140 is the expanded state and 24 the collapsed state.
        Panel1.Height = 140
        Panel1.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub MyPanelCollapse()
        Button1.Image = My.Resources.expand
        Panel1.Height = 24
        Panel1.BorderStyle = BorderStyle.None
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The toggle reads the panel's height as its state, so it must stay equal to the height
        ' set in MyPanelCollapse.
        If Panel1.Height = 24 Then
            MyPanelExpand()
        Else
            MyPanelCollapse()
        End If
    End Sub

    Private Sub CharSetList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CharSetList.SelectedIndexChanged
        If IsInitializing Then Return
        If Len(Label2.Text) > 0 Then
            ConnButt_Click(ConnButt, Nothing)
            ' After a failed reconnect the database text is also blanked, so no name from the
            ' earlier server remains.
            If Label2.Text = "Connection Error" Then MySQLDBCombo.Text = ""
        End If
    End Sub

    Private Sub SSLCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSLCombo.SelectedIndexChanged
        If IsInitializing Then Return
        If Label2.Text.Length > 0 Then
            ConnButt_Click(ConnButt, Nothing)
            If Label2.Text = "Connection Error" Then MySQLDBCombo.Text = ""
        End If
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The extra close button reuses the Cancel confirmation.
        Call CNCL_Click(sender, e)
    End Sub
End Class
