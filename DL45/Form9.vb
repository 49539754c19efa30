' Collects connection details for an Oracle destination, builds a connection string from the
' chosen route and access method, test-opens it, and passes the result on to later wizard steps.
' Load fills the driver and DSN lists from the shared ODBCList and DSNList arrays and restores
' saved settings. The option handlers enable the matching inputs and reset the status label.
' Connect writes the shared DConn and DConnType and reports the outcome in ValidTxt, whose exact
' text gates the Next button. Next saves the settings, sets UseOraBulkMode and shows the following
' form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class Form9
	Inherits System.Windows.Forms.Form
	
	
	Dim IsInitializing As Boolean
    ''' <summary>
    ''' Set to False on load and to True on every Connect click, before the outcome is known;
    ''' nothing in this form reads it.
    ''' </summary>
    Dim PrvConnected As Boolean
	
    Private Sub Form9_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Starts from the incoming Cancel value so the handler only overrides it when the user
        ' declines.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only a close with reason None asks for confirmation. Any other reason closes with no
        ' prompt and no CloseSession call.
        If UnloadMode = System.Windows.Forms.CloseReason.None Then
            If (MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes) Then
                CloseSession()
            Else
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub BckButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BCKButt.Click
        ' Hides rather than closes, so FormClosing does not run and the entered values stay in
        ' place if the user comes back.
        Me.Hide()
        Go_Back_To_Source_Form()
    End Sub

    Private Sub CnclButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        If (MsgBox("Are you sure you want to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes) Then CloseSession()
    End Sub

    Private Sub ConnButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles ConnButt.Click
        Dim TmpConn As String

        ' The service-name route uses the typed name as is. The direct route builds the address
        ' from host, port and SID.
        If NetSrvOpt.Checked Then
            TmpConn = TB_OrclSvc.Text
        Else
            ' EZ form: host "dbhost", port "1521" and SID "orcl" give "dbhost:1521/orcl".
            If EZ_Chk.CheckState = CheckState.Checked Then
                TmpConn = HostOrIP.Text & ":" & TB_PORTNO.Text & "/" & TB_SID.Text
            Else
                ' Without EZ, the same three fields are wrapped in a full TCP connect descriptor
                ' that names a SID and a dedicated server.
                TmpConn = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & HostOrIP.Text & ")(PORT=" & TB_PORTNO.Text & ")))(CONNECT_DATA=(SID=" & TB_SID.Text & ")(SERVER=DEDICATED)))"
            End If
        End If

        PrvConnected = True
        ' If no access option is checked, DConn and DConnType keep whatever values they held
        ' before. Option3 reads TB_OrclSvc directly and ignores TmpConn.
        If Me.Option1.Checked Then
            ' Example: driver "D", TmpConn "dbhost:1521/orcl" and user "u1" give
            ' "DRIVER=D;DBq=dbhost:1521/orcl;UID=u1;Pwd=" followed by the password.
            DConn = "DRIVER=" & OrclODBCDrvList.Text & ";DBq=" & TmpConn & ";UID=" & OrclUsr.Text & ";Pwd=" & OrclPwd.Text
            DConnType = "ODBC"
        ElseIf Me.Option2.Checked Then
            DConn = "DSN=" & Me.ORCLDSNList.Text & ";UID=" & OrclUsr.Text & ";Pwd=" & OrclPwd.Text
            DConnType = "ODBC"
        ElseIf Me.Option3.Checked Then
            DConn = "Provider=OraOLEDB.Oracle;Data Source=" & Me.TB_OrclSvc.Text & ";User ID=" & OrclUsr.Text & ";Password=" & OrclPwd.Text & ";"
            DConnType = "OLEDB"
        ElseIf Me.Option4.Checked Then
            DConn = "Data Source=" & TmpConn & ";User ID=" & OrclUsr.Text & ";Password=" & OrclPwd.Text & ";"
            DConnType = "ODAC"
        End If

        ' The DLClass instance is used only to test the connection. Success means OpenConnection
        ' returned without throwing, and OrclOwner is set only in that case.
        Dim Connect As New DLClass

        Try
            Connect.OpenConnection(DConn, DConnType, "Oracle")
            OrclOwner = OrclUsr.Text
            ValidTxt.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 150, 0))
            ' This exact text is compared in ValidTxt_TextChanged and NXTButt_Click, so all three
            ' must match if it changes.
            ValidTxt.Text = "Succesfully connected to Oracle"
        Catch ex As Exception
            Dim ErrStr As String
            ValidTxt.ForeColor = System.Drawing.Color.Red
            ValidTxt.Text = "Couldn't Connect to Oracle Destination"
            ' Lowercasing the message before matching lowercase patterns makes these checks
            ' case-insensitive despite the binary compare. Both the missing-provider and the
            ' unknown-DSN messages lead to the same client-install prompt and an optional browser
            ' launch.
            If InStr(LCase(ex.Message), "provider cannot be found", vbBinaryCompare) > 0 Or InStr(LCase(ex.Message), "provider is not registered", vbBinaryCompare) > 0 Then
                ErrStr = "Oracle Client software doesn't seem to installed."
                ErrStr = ErrStr & vbCrLf & vbCrLf & "Please download and install Oracle Instant Client with OLEDB and ODBC components from Oracle Website"
                ErrStr = ErrStr & vbCrLf & vbCrLf & "Do you want to visit Oracle Instant Client Download Page?"
                If MsgBox(ex.Message & vbCrLf & vbCrLf & ErrStr, MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                    ShellExecute(MDIForm1.Handle.ToInt32, "open", "http://www.oracle.com/technetwork/database/features/instant-client/index-097480.html", "", "", SW_SHOWNORMAL)
                End If
            ElseIf InStr(LCase(ex.Message), "data source name not found", vbBinaryCompare) > 0 Then
                ErrStr = "Oracle Client software doesn't seem to installed."
                ErrStr = ErrStr & vbCrLf & vbCrLf & "Please download and install Oracle Instant Client with OLEDB and ODBC components from Oracle Website"
                ErrStr = ErrStr & vbCrLf & vbCrLf & "Do you want to visit Oracle Instant Client Download Page?"
                If MsgBox(ex.Message & vbCrLf & vbCrLf & ErrStr, MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
                    ShellExecute(MDIForm1.Handle.ToInt32, "open", "http://www.oracle.com/technetwork/database/features/instant-client/index-097480.html", "", "", SW_SHOWNORMAL)
                End If
            ElseIf InStr(LCase(ex.Message), "invalid username", vbBinaryCompare) > 0 Then
                ' A bad-credentials error shows only the driver's own message, with no advice.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Oracle Connection Error")
            Else
                ' Any other error gets a generic list of possible causes appended to the message.
                ErrStr = ex.Message & vbCrLf & vbCrLf & "Possible Causes :" & vbCrLf
                ErrStr = ErrStr & "    1. Check that Oracle Net Service name is correct" & vbCrLf
                ErrStr = ErrStr & "    2. Please check that Oracle Client Software is properly installed" & vbCrLf
                ErrStr = ErrStr & "    3. Try other connections Options"
                MsgBox(ErrStr, MsgBoxStyle.Critical, "Oracle Connection Error")
            End If
        Finally
            If Not Connect Is Nothing Then Connect = Nothing
        End Try

    End Sub

    Private Sub Form9_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Re-centres the form every time it is activated, not only when it is first shown.
        CenterForm(Me)
    End Sub

    Private Sub Form9_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim i As Short

        PrvConnected = False

        ' The UBound guard skips empty arrays. Entries containing ORACLE but not MICROSOFT in any
        ' case are kept, so "Oracle in Client1" is listed and "Microsoft ODBC for Oracle" is not.
        If UBound(ODBCList) >= 0 Then
            For i = 0 To UBound(ODBCList)
                If InStr(UCase(ODBCList(i)), UCase("ORACLE"), vbBinaryCompare) <> 0 And InStr(UCase(ODBCList(i)), "MICROSOFT", vbBinaryCompare) = 0 Then
                    OrclODBCDrvList.Items.Add(ODBCList(i))
                End If
            Next
        End If

        If OrclODBCDrvList.Items.Count > 0 Then
            ' Preselects the first matching driver so Option1 has a value even if the user never
            ' picks one.
            OrclODBCDrvList.SelectedIndex = 0
        End If
        ' Both lists start disabled and are enabled only by Option1 or Option2.
        OrclODBCDrvList.Enabled = False

        If UBound(DSNList) >= 0 Then
            For i = 0 To UBound(DSNList)
                ' DSNs are filtered by their driver name but listed by their DSN name.
                If InStr(UCase(DSNList(i).DRVName), UCase("ORACLE"), vbBinaryCompare) <> 0 And InStr(UCase(DSNList(i).DRVName), "MICROSOFT", vbBinaryCompare) = 0 Then
                    ORCLDSNList.Items.Add(DSNList(i).DSNName)
                End If
            Next
        End If
        ORCLDSNList.Enabled = False

        OrclUsr.Text = My.Settings.OraTgtUserName
        ' The stored password goes through UnprotectPwd here and is saved through ProtectPwd in
        ' NXTButt_Click, so the two must stay paired.
        OrclPwd.Text = UnprotectPwd(My.Settings.OraTgtPwd)
        HostOrIP.Text = My.Settings.OraTgtHostName
        TB_SID.Text = My.Settings.OraTgtSID
        TB_PORTNO.Text = My.Settings.OraTgtPort

        ' The EZ flag is stored as "Y" or "N"; any other stored value leaves the box unchecked.
        If My.Settings.OraTgtEZConnect = "Y" Then
            EZ_Chk.Checked = True
        Else
            EZ_Chk.Checked = False
        End If
    End Sub

    Private Sub HLPBUTT_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles HLPButt.Click
        ShowDLHelp()
    End Sub

    Private Sub NXTButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NXTButt.Click
        ' Bulk mode needs both the ODAC option and the direct-load box to be checked.
        If Option4.Checked And OraDirectLoad.Checked Then
            UseOraBulkMode = "Y"
        Else
            UseOraBulkMode = "N"
        End If

        ' Re-checks the status text even though Next is normally disabled without it.
        If ValidTxt.Text = "Succesfully connected to Oracle" Then
            Try
                My.Settings.OraTgtUserName = OrclUsr.Text
                My.Settings.OraTgtPwd = ProtectPwd(OrclPwd.Text)
                My.Settings.OraTgtHostName = HostOrIP.Text
                My.Settings.OraTgtSID = TB_SID.Text
                My.Settings.OraTgtPort = TB_PORTNO.Text
                If EZ_Chk.Checked = True Then
                    My.Settings.OraTgtEZConnect = "Y"
                Else
                    My.Settings.OraTgtEZConnect = "N"
                End If
                My.Settings.Save()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Me.Hide()
            ' ConvertViewsFlag chooses which wizard form comes next.
            If ConvertViewsFlag Then
                StartConvertViews.Show()
            Else
                Form4.Show()
            End If
        Else
            MsgBox("Please connect to Oracle Destination first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Stop")
        End If
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        ' Each access option enables only the input it uses. Resetting ValidTxt disables Next
        ' through TextChanged, so any change forces a new Connect.
        If IsInitializing Then Exit Sub
        ' Direct load is offered only with the ODAC option.
        OraDirectLoad.Enabled = False
        OrclODBCDrvList.Enabled = True
        ORCLDSNList.Enabled = False
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If IsInitializing Then Exit Sub
        OraDirectLoad.Enabled = False
        OrclODBCDrvList.Enabled = False
        ORCLDSNList.Enabled = True
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        If IsInitializing Then Exit Sub
        OraDirectLoad.Enabled = False
        OrclODBCDrvList.Enabled = False
        ORCLDSNList.Enabled = False
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

    Private Sub NetSrvOpt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NetSrvOpt.CheckedChanged
        ' The service-name route disables GroupBox2 and enables the service box; DirectOpt does
        ' the reverse.
        GroupBox2.Enabled = False
        TB_OrclSvc.Enabled = True
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

    Private Sub DirectOpt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirectOpt.CheckedChanged
        GroupBox2.Enabled = True
        TB_OrclSvc.Enabled = False
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

    Private Sub EZ_Chk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EZ_Chk.CheckedChanged
        ' Toggling EZ changes the format of the direct connection string, so the earlier test no
        ' longer applies.
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

    Private Sub ValidTxt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValidTxt.TextChanged
        ' Next is enabled only on the exact success text, so every other message, including the
        ' reset prompt, disables it.
        If ValidTxt.Text = "Succesfully connected to Oracle" Then
            NXTButt.Enabled = True
        Else
            NXTButt.Enabled = False
        End If
    End Sub

    Private Sub Option4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option4.CheckedChanged
        If IsInitializing Then Exit Sub
        ' Only this option enables OraDirectLoad, which NXTButt_Click reads to set bulk mode.
        OraDirectLoad.Enabled = True
        OrclODBCDrvList.Enabled = False
        ORCLDSNList.Enabled = False
        ValidTxt.Text = "Please Click Connect to establish connection"
    End Sub

End Class
