Option Explicit On
Friend Class MSSQLDest
    Inherits System.Windows.Forms.Form
    Dim ConnectSuccess As Boolean
    Dim MSSQLDName As String
    ''' <summary>
    ''' Raised while the designer builds the controls and while Load restores saved settings. Every
    ''' change handler checks it and exits at once, so controls that are set from code do not start
    ''' connection attempts.
    ''' </summary>
    Dim IsInitializing As Boolean
    ''' <summary>
    ''' Holds the server name while SQL Server Compact mode uses SrvTBox for a file path. It is put
    ''' back when that mode is turned off.
    ''' </summary>
    Dim OldSrvName As String = ""

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ' The flag is raised before InitializeComponent, so change events fired by the designer's
        ' property assignments return early.
        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
        ' The form opens as a child of MDIForm1, and the parent is shown so the child has a
        ' visible container.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub
#End Region
    Private Sub BCK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BCK.Click
        Me.Hide()
        ' Hide rather than Close, so the FormClosing prompt does not run and the entered values
        ' stay on the form if it is shown again.
        Go_Back_To_Source_Form()
    End Sub
    Private Sub CNCL_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCL.Click
        If MsgBox("Are you sure you want to Cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    Private Sub ConnODBC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConnODBC.CheckedChanged
        If IsInitializing Then Exit Sub

        ' eventSender is an Object, so Checked is resolved at run time. Only the radio button that
        ' became checked acts. It switches which list is enabled and reconnects at once with the
        ' new method.
        If eventSender.Checked Then
            ODBCDrv.Enabled = True
            OLEDBCombo.Enabled = False
            ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub


    Private Sub ConnOLE_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConnOLE.CheckedChanged
        If IsInitializing Then Exit Sub
        If eventSender.Checked Then
            ODBCDrv.Enabled = False
            OLEDBCombo.Enabled = True
            ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub
    Private Sub MSSQLDest_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        ' The shared schema choice is reset on every load, so a value from an earlier pass does
        ' not carry over.
        MSSQLDestSchema = ""
        ODBCDrv.Items.Clear()
        ' Only ODBC drivers whose name contains "SQL SERVER" are listed, compared in upper case. A
        ' driver named "ODBC Driver for SQL Server" is kept, while one for another database is
        ' dropped.
        If UBound(ODBCList) >= 0 Then
            For I = 0 To UBound(ODBCList)
                If InStr(UCase(ODBCList(I)), UCase("SQL SERVER")) <> 0 Then
                    ODBCDrv.Items.Add(ODBCList(I))
                End If
            Next
        End If
        If ODBCDrv.Items.Count > 0 Then
            ODBCDrv.SelectedIndex = 0
        End If
        ' The driver list stays disabled until ODBC is the chosen method, either from saved
        ' settings or from the ConnODBC radio button.
        ODBCDrv.Enabled = False

        ' Without OLE DB on the machine no provider is listed; ODBC can still be chosen.
        Try
        Dim enumerator As New OleDb.OleDbEnumerator
        ' The root enumerator returns one row per installed OLE DB provider. Column 0 is read
        ' below as the provider name.
        Dim ORT As OleDb.OleDbDataReader = OleDb.OleDbEnumerator.GetRootEnumerator
        Dim SName As String = ""
        While ORT.Read()
            SName = ORT.GetValue(0)
            ' A provider is kept only if its name contains "SQL", does not contain "ENUMERATOR",
            ' and is not exactly "MSDASQL". All three tests are evaluated, because And does not
            ' short-circuit.
            If InStr(UCase(SName), "SQL") <> 0 And InStr(UCase(SName), "ENUMERATOR") = 0 And UCase(SName) <> "MSDASQL" Then
                OLEDBCombo.Items.Add(SName)
            End If
        End While

        If Not ORT.IsClosed Then
            ORT.Close()
        End If
        If Not ORT Is Nothing Then
            ORT = Nothing
        End If
        Catch ex As NotImplementedException
        End Try

        ' Load runs after the constructor has lowered the flag, so it is raised again. Checking
        ' the radio buttons and boxes below would otherwise fire their handlers and try to
        ' connect.
        IsInitializing = True


        Try
            SrvTBox.Text = My.Settings.MSQTgtServer
            UserTBox.Text = My.Settings.MSQTgtUserName
            ' UnprotectPwd reverses ProtectPwd, which NXT_Click applies before saving the
            ' password.
            PassTbox.Text = UnprotectPwd(My.Settings.MSQTgtPwd)
            ' Any saved value other than exactly "Windows" selects server login and enables the
            ' user and password boxes.
            If My.Settings.MSQTgtAuthentication = "Windows" Then
                Option1.Checked = True
            Else
                Option2.Checked = True
                UserTBox.Enabled = True
                PassTbox.Enabled = True
            End If
            If My.Settings.MSQTgtSQLExpress = "Y" Then
                SQLExpress.Checked = True
                InsName.Enabled = True
            Else
                SQLExpress.Checked = False
            End If
            InsName.Text = My.Settings.MSQTgtInsName
            If My.Settings.MSQTgtVer2005 = "Y" Then
                SQLVer.Checked = True
            Else
                SQLVer.Checked = False
            End If
            ' Only the value "OLE" selects OLE DB; anything else, including an empty setting,
            ' falls back to ODBC.
            If My.Settings.MSQTgtConnMethod = "OLE" Then
                ConnOLE.Checked = True
                OLEDBCombo.Enabled = True
            Else
                ConnODBC.Checked = True
                ODBCDrv.Enabled = True
            End If
            ' The saved names are written as text after the lists are filled, so a name no longer
            ' installed still shows without being selected.
            OLEDBCombo.Text = My.Settings.MSQTgtOLEDBName
            ODBCDrv.Text = My.Settings.MSQTgtODBCDrv
            ' The two defaults differ. ID insert is on unless the setting is exactly "N", while
            ' bulk is off unless it is exactly "Y". For example, empty settings give ID insert
            ' checked and bulk unchecked.
            IDInsertCheckBox.Checked = IIf(My.Settings.MSSQLIdInsert = "N", False, True)
            MSSQLBulkChkBox.Checked = IIf(My.Settings.MSSQL_Bulk = "Y", True, False)
        Catch ex As Exception
        End Try
        IsInitializing = False


    End Sub
    Private Sub MSSQLDest_FormClosing(eventSender As Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' A confirmation is asked only when the close reason is None. Closes with any other reason
        ' pass through without a prompt.
        If UnloadMode = CloseReason.None Then
            If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                CloseSession()
            Else
                Cancel = True
            End If
        End If
        ' The local Cancel copy is written back, because changing it alone does not affect the
        ' event.
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub MSSQLDest_Activated(eventSender As Object, eventArgs As EventArgs) Handles Me.Activated
        ' The form is recentred each time it becomes active, not only on first show.
        CenterForm(Me)
    End Sub

    Private Sub HLP_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        ShowDLHelp()
    End Sub

    Private Sub MSSQLDBCombo_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles MSSQLDBCombo.SelectedIndexChanged
        On Error GoTo ErrHand
        Dim DL As DLClass
        Dim TReader As IDataReader

        ' SelectedIndexChanged also fires when items are cleared or added, so it returns while
        ' initializing or when no database name is selected.
        If IsInitializing Then Exit Sub
        If MSSQLDBCombo.Text = "" Then Exit Sub
        DL = New DLClass
        ' The database is appended to the DConn and DConnType left by the last ConnButt_Click, so
        ' a successful connect must have happened first.
        Call DL.OpenConnection(GetMSConnStr(MSSQLDBCombo.Text), DConnType, "MSSQL")
        ' With the 2005 box checked, schema names come from INFORMATION_SCHEMA.SCHEMATA; otherwise
        ' they come from sysusers. This replaces the master-based list filled during connect.
        If SQLVer.CheckState = CheckState.Checked Then
            TReader = DL.GetReader("select SCHEMA_NAME from INFORMATION_SCHEMA.SCHEMATA")
        Else
            TReader = DL.GetReader("select name from sysusers")
        End If
        SchemaCombo.Items.Clear()
        Do While TReader.Read()
            SchemaCombo.Items.Add(TReader(0).ToString)
        Loop
        If Not TReader.IsClosed Then
            TReader.Close()
        End If
        If Not DL Is Nothing Then
            DL.CloseConnection()
            DL = Nothing
        End If
        ' Once the lists are filled, errors are ignored, so setting the default "dbo" cannot reach
        ' ErrHand.
        On Error Resume Next
        SchemaCombo.Text = "dbo"
        Exit Sub

ErrHand:
        MsgBox("Error :" & Err.Description)
        Exit Sub
    End Sub


    Private Sub NXT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXT.Click
        ' Resume Next covers the whole handler, so a failing statement is skipped and the steps
        ' after it still run.
        On Error Resume Next

        ' In Compact mode, success is judged only by the exact label text that ConnButt_Click sets
        ' after opening the file.
        If CEChk.Checked = True Then
            If Label2.Text <> "Connected Successfully" Then
                MsgBox("Please enter a valid filename")
                SrvTBox.Focus()
                Exit Sub
            Else
                ' The Compact path leaves the schema empty and saves no settings before moving on
                ' to Form4.
                MSSQLDestSchema = ""
                If SQLVer.CheckState = CheckState.Checked Then
                    MSSQLDestVer = "2005"
                Else
                    MSSQLDestVer = "Below 2005"
                End If
                MSSQLTgtCE = True
                Me.Hide()
                Form4.Show()
            End If
        Else


            ' Only the exact text "Connection Error" blocks here. A label that was never set still
            ' passes if a database name is present.
            If Label2.Text = "Connection Error" Then
                MsgBox("Connect to MS SQL Server Destination first")
                Exit Sub
            End If

            If Len(MSSQLDBCombo.Text) <= 0 Then
                MsgBox("Please Select a Database")
                Exit Sub
            End If
            MSSQLDestDB = MSSQLDBCombo.Text
            ' DConn is replaced by the database-specific string, which later forms read from this
            ' shared variable.
            DConn = GetMSConnStr(MSSQLDBCombo.Text)
            ' An empty schema box defaults to "dbo".
            If Len(SchemaCombo.Text) <= 0 Then
                MSSQLDestSchema = "dbo"
            Else
                MSSQLDestSchema = SchemaCombo.Text
            End If
            If SQLVer.CheckState = CheckState.Checked Then
                MSSQLDestVer = "2005"
            Else
                MSSQLDestVer = "Below 2005"
            End If
            MSSQLTgtCE = False


            My.Settings.MSQTgtServer = SrvTBox.Text
            My.Settings.MSQTgtUserName = UserTBox.Text
            ' Only the protected form of the password is stored in the settings.
            My.Settings.MSQTgtPwd = ProtectPwd(PassTbox.Text)
            If Option1.Checked Then
                My.Settings.MSQTgtAuthentication = "Windows"
            Else
                My.Settings.MSQTgtAuthentication = "Server"
            End If
            If SQLExpress.Checked Then
                My.Settings.MSQTgtSQLExpress = "Y"
            Else
                My.Settings.MSQTgtSQLExpress = "N"
            End If
            My.Settings.MSQTgtInsName = InsName.Text
            If SQLVer.Checked Then
                My.Settings.MSQTgtVer2005 = "Y"
            Else
                My.Settings.MSQTgtVer2005 = "N"
            End If
            If ConnOLE.Checked Then
                My.Settings.MSQTgtConnMethod = "OLE"
            Else
                My.Settings.MSQTgtConnMethod = "ODBC"
            End If
            My.Settings.MSQTgtOLEDBName = OLEDBCombo.Text
            My.Settings.MSQTgtODBCDrv = ODBCDrv.Text
            My.Settings.MSSQLIdInsert = IIf(IDInsertCheckBox.Checked, "Y", "N")
            ' The shared flag receives the same "Y" or "N" that is saved to the settings.
            EnableMSSQLIdIns = My.Settings.MSSQLIdInsert
            If MSSQLBulkChkBox.Checked Then
                My.Settings.MSSQL_Bulk = "Y"
            Else
                My.Settings.MSSQL_Bulk = "N"
            End If
            If My.Settings.MSSQL_WorkDir.Length = 0 Then
                ' The work folder defaults to the tmp environment variable, or to temp when tmp is
                ' empty. This happens only if no folder was saved before.
                My.Settings.MSSQL_WorkDir = IIf(Environ("tmp") <> "", Environ("tmp"), Environ("temp"))
            End If
            ' Save writes every setting assigned above to the user settings store.
            My.Settings.Save()

            Me.Close()
            ' ConvertViewsFlag decides whether the views step or Form4 comes next.
            If ConvertViewsFlag = True Then
                StartConvertViews.Show()
            Else
                Form4.Show()
            End If
        End If

        Exit Sub
    End Sub
    Private Sub ConnButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ConnButt.Click
        Dim DL As DLClass
        Dim TReader As IDataReader
        Dim SrvInstance As String
        On Error GoTo ErrHand
        ' In Compact mode, SrvTBox holds the database file path, and the password part is added
        ' only when a password is entered. The connection is opened and closed only as a test. No
        ' lists are filled and ConnectSuccess is not changed.
        If CEChk.Checked Then
            If PassTbox.Text.Length = 0 Then
                DConn = "Provider=Microsoft.SQLSERVER.CE.OLEDB.3.5;Data Source=" & SrvTBox.Text
            Else
                DConn = "Provider=Microsoft.SQLSERVER.CE.OLEDB.3.5;Data Source=" & SrvTBox.Text & ";SSCE:Database Password='" & PassTbox.Text & "';"

            End If
            DConnType = "OLEDB"
            DL = New DLClass
            DL.OpenConnection(DConn, DConnType, "MSSQL")
            DL.CloseConnection()
            Label2.ForeColor = Color.Black
            Label2.Text = "Connected Successfully"
            Exit Sub
        End If
        Me.Cursor = Cursors.AppStarting
        If SQLExpress.CheckState = CheckState.Checked Then
            ' The instance is appended after a backslash only in Express mode and only when a name
            ' is entered. For example, server "HOST" with instance "SQLEXPRESS" gives
            ' "HOST\SQLEXPRESS", and a blank instance name adds nothing.
            SrvInstance = IIf(Len(Trim(InsName.Text)) > 0, "\" & InsName.Text, "")
        Else
            SrvInstance = ""
        End If
        ' Option1 is Windows authentication, matching how Load maps the saved "Windows" value.
        ' Option2 passes the uid and pwd typed by the user.
        If Option1.Checked Then
            If ConnOLE.Checked Then
                ' If no OLE DB provider is named, SQLOLEDB.1 is used.
                If OLEDBCombo.Text.Length = 0 Then
                    DConn = "Provider=SQLOLEDB.1;Server=" & SrvTBox.Text & SrvInstance & ";Trusted_Connection=Yes"
                Else
                    DConn = "Provider=" & OLEDBCombo.Text & ";Server=" & SrvTBox.Text & SrvInstance & ";Trusted_Connection=Yes"
                End If
            Else
                DConn = "driver=" & ODBCDrv.Text & ";Server=" & SrvTBox.Text & SrvInstance & ";Trusted_Connection=yes"
            End If
        Else
            If ConnOLE.Checked Then
                If OLEDBCombo.Text.Length = 0 Then
                    DConn = "Provider=SQLOLEDB.1;Server=" & SrvTBox.Text & SrvInstance & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text
                Else
                    DConn = "Provider=" & OLEDBCombo.Text & ";Server=" & SrvTBox.Text & SrvInstance & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text
                End If
            Else
                DConn = "Driver=" & ODBCDrv.Text & ";Server=" & SrvTBox.Text & SrvInstance & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text
            End If
        End If
        ' DConnType must match the format of DConn, because both are passed together to
        ' OpenConnection here and in later steps.
        If ConnOLE.Checked Then
            DConnType = "OLEDB"
        Else
            DConnType = "ODBC"
        End If

        DL = New DLClass
        ' The server-wide lists are read from the master database.
        DL.OpenConnection(GetMSConnStr("master"), DConnType, "MSSQL")


        ' ---- Read database names into db combobox
        TReader = DL.GetReader("SELECT name From sysdatabases")
        MSSQLDBCombo.Items.Clear()
        Do While TReader.Read()
            MSSQLDBCombo.Items.Add(TReader(0).ToString)
        Loop
        If Not TReader.IsClosed Then
            TReader.Close()
        End If

        ' ---- Fill in the Schema Combobox
        If SQLVer.CheckState = CheckState.Checked Then
            TReader = DL.GetReader("Select Name from sys.schemas")
        Else
            TReader = DL.GetReader("Select Name from sysusers")
        End If
        SchemaCombo.Items.Clear()
        Do While TReader.Read()
            SchemaCombo.Items.Add(TReader(0).ToString())
        Loop
        If Not TReader.IsClosed Then
            TReader.Close()
        End If
        If Not DL Is Nothing Then
            DL.CloseConnection()
            DL = Nothing
        End If
        Label2.ForeColor = Color.Black
        Label2.Text = "Connected Successfully"
        Me.Cursor = Cursors.Default
        ' Only a full pass through the server path sets ConnectSuccess, which lets later version
        ' or provider changes reconnect by themselves.
        ConnectSuccess = True
        Exit Sub

' Any failure above lands here. It resets the cursor, marks the label red, clears the database
' list and sets ConnectSuccess to False, so version and provider changes stop reconnecting. The
' schema list is left as it was.
ErrHand:
        Me.Cursor = Cursors.Default
        MsgBox("Unable to Connect" & vbNewLine & Err.Description & vbNewLine & vbNewLine &
               "If you are connecting to SQL Server Express Edition then Please Check the SQL Express Edition Check Box and click Connect Button again", MsgBoxStyle.Critical, "Error")
        ConnectSuccess = False
        ' RGB(255, 0, 0) is pure red, converted from an OLE color value to a .NET Color.
        Label2.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
        Label2.Text = "Connection Error"
        If MSSQLDBCombo.Items.Count > 0 Then
            MSSQLDBCombo.Items.Clear()
        End If
        Exit Sub
    End Sub
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Exit Sub
        If eventSender.Checked Then
            PassTbox.Enabled = False
            UserTBox.Enabled = False
            ' A reconnect happens only if databases were already listed, meaning a previous
            ' connect worked. The label is blanked first, so a failure shows only the new result.
            If MSSQLDBCombo.Items.Count > 0 Then
                MSSQLDBCombo.Items.Clear()
                Label2.Text = ""
                ConnButt_Click(ConnButt, Nothing)
            End If
        End If
    End Sub
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If IsInitializing Then Exit Sub
        If eventSender.Checked Then
            PassTbox.Enabled = True
            UserTBox.Enabled = True
            If MSSQLDBCombo.Items.Count > 0 Then
                MSSQLDBCombo.Items.Clear()
                Label2.Text = ""
                ConnButt_Click(ConnButt, Nothing)
            End If
        End If
    End Sub

    Private Function GetMSConnStr(ByVal DBName As String) As String
        ' For example, DConn "driver=X;Server=S;Trusted_Connection=yes" with DBName "Sales" gives
        ' "driver=X;Server=S;Trusted_Connection=yes;Database=Sales".
        GetMSConnStr = DConn & ";Database=" & DBName
    End Function

    Private Sub SQLExpress_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SQLExpress.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' The instance name box is usable only while Express mode is checked.
        If SQLExpress.CheckState = CheckState.Checked Then
            InsName.Enabled = True
        Else
            InsName.Enabled = False
        End If
    End Sub

    Private Sub SQLVer_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SQLVer.CheckStateChanged
        If IsInitializing Then Exit Sub
        ' Changing the version switches which schema query runs, so the lists are refreshed, but
        ' only after a successful connect.
        If ConnectSuccess = True Then
            ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub
    Private Sub CEChk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CEChk.CheckedChanged
        If IsInitializing Then Exit Sub
        ' Compact mode turns the server box into a file name with a Browse button, and enables the
        ' password box for a file password. The typed server name is kept in OldSrvName.
        If CEChk.Checked Then
            BROW.Visible = True
            SQLExpress.Enabled = False
            InsName.Enabled = False
            _Label1_0.Text = "FileName"
            PassTbox.Enabled = True
            OldSrvName = SrvTBox.Text
            SrvTBox.Text = ""
        Else
            BROW.Visible = False
            SQLExpress.Enabled = True
            InsName.Enabled = True
            _Label1_0.Text = "Server"
            ' When leaving Compact mode, the password box is disabled again only if Windows
            ' authentication is selected.
            If Option1.Checked Then
                PassTbox.Enabled = False
            End If
            SrvTBox.Text = OldSrvName
        End If

    End Sub

    Private Sub BROW_Click(sender As Object, e As EventArgs) Handles BROW.Click
        ' The dialog lists .sdf files first, with all files as a second choice. The chosen path
        ' goes into SrvTBox.
        OpenFileDialog1.Filter = "SQL Server Compact Database (*.sdf)|*.sdf|All Files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SrvTBox.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub SQLExpress_CheckedChanged(sender As Object, e As EventArgs) Handles SQLExpress.CheckedChanged

    End Sub

    Private Sub OLEDBCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OLEDBCombo.SelectedIndexChanged
        If IsInitializing Then Exit Sub
        ' A new provider triggers a reconnect only after an earlier successful connect.
        If ConnectSuccess = True Then
            ConnButt_Click(ConnButt, Nothing)
        End If
    End Sub

End Class
