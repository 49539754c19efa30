''' <summary>
''' Form that connects to a Microsoft SQL Server source, lets the user pick a database, and lets
''' them select tables and/or views before moving on. ConnButt_Click builds the shared SConn string
''' and fills MSSQLDBCombo from sysdatabases on master. Choosing a database then lists its tables or
''' views in MSSQLSrcTables, and both queries use GetMSConnStr to add the database name to SConn.
''' Most option controls re-run those steps when they change, and IsInitializing stops that while
''' the designer or the Load handler sets control values. NXT_Click copies the selected names into
''' STabs, saves the choices to My.Settings, hides the form and calls GotoDestForm.
''' </summary>
Friend Class MSSQLSrc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True only when ConnButt_Click has listed databases, and False after any failed connect
    ''' or listing; MSSQLDBCombo_SelectedIndexChanged does nothing while it is False.
    ''' </summary>
    Dim ConnectSuccess As Boolean
    ''' <summary>
    ''' Holds the chosen database name wrapped in double quotes, so Sales is stored as "Sales" with
    ''' the quotes included.
    ''' </summary>
    Dim MSSQLDName As String
    ''' <summary>
    ''' True while controls are being set from code, so CheckedChanged and similar handlers exit at
    ''' once instead of reconnecting or requerying.
    ''' </summary>
    Dim IsInitializing As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()

        MyBase.New()

        ' The flag brackets InitializeComponent because designer-set Checked values raise the same
        ' change events as user clicks.
        Me.IsInitializing = True
        InitializeComponent()
        Me.IsInitializing = False
        Me.MdiParent = MDIForm1

        MDIForm1.Show()

    End Sub

    Private Sub BCK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BCK.Click
        Me.Close()
        If ConvertViewsFlag = True Then
            ConvertViewsFrm.Show()
        Else
            Form1.Show()
        End If



    End Sub

    Private Sub CNCL_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CNCL.Click
        Dim reply As MsgBoxResult
        reply = MsgBox("Are you sure you want to Cancel this Session?", MsgBoxStyle.YesNo, "Cancel")
        If reply = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    ''' <summary>
    ''' Switching to ODBC enables the driver list, disables the provider list and reconnects with
    ''' the new method. Only the control being checked acts; the one being unchecked raises the same
    ''' event and is ignored.
    ''' </summary>
    Private Sub ConnODBC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConnODBC.CheckedChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then
            ODBCDrv.Enabled = True
            OLEDBCombo.Enabled = False
            ConnButt_Click(ConnButt, Nothing)
            ' Tables are reloaded only if a list was already shown, so a first switch just lists
            ' databases.
            If MSSQLSrcTables.Items.Count > 0 Then
                MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())

            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirror of ConnODBC_CheckedChanged for the OLE DB method, enabling the provider list instead
    ''' of the driver list.
    ''' </summary>
    Private Sub ConnOLE_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConnOLE.CheckedChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then
            ODBCDrv.Enabled = False
            OLEDBCombo.Enabled = True
            ConnButt_Click(ConnButt, Nothing)
            If MSSQLSrcTables.Items.Count > 0 Then
                MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())

            End If
        End If

    End Sub

    Private Sub MSSQLSrc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ODBCDrv.Items.Clear()
        Dim x As Short
        ' The UBound check skips the loop when ODBCList has no elements. Only drivers whose name
        ' contains SQL SERVER, compared without regard to case, are kept; InStr returns 0 when the
        ' text is absent, which counts as False.
        If UBound(ODBCList) >= 0 Then
            For x = 0 To UBound(ODBCList)
                If InStr(UCase(ODBCList(x)), UCase("SQL SERVER")) Then
                    ODBCDrv.Items.Add((ODBCList(x)))
                End If
            Next
        End If
        If ODBCDrv.Items.Count > 0 Then
            ODBCDrv.SelectedIndex = 0
        End If

        ' The driver list starts disabled; applying the saved settings below enables it again when
        ' ODBC is the stored method.
        ODBCDrv.Enabled = False
        'Search for Providers
        ' Without OLE DB on the machine no provider is listed; ODBC can still be chosen.
        Try
        Dim oEnum As New System.Data.OleDb.OleDbEnumerator()
        ' The root enumerator lists the OLE DB providers registered on the machine, and column 0
        ' of each row is the provider name.
        Dim rdr As OleDb.OleDbDataReader = System.Data.OleDb.OleDbEnumerator.GetRootEnumerator()
        Dim data As String = ""

        Do While rdr.Read
            data = rdr.GetValue(0)
            ' Keeps provider names that contain SQL, but drops enumerator entries and MSDASQL, the
            ' OLE DB bridge to ODBC drivers.
            If InStr(UCase(data), "SQL") <> 0 And InStr(UCase(data), "ENUMERATOR") = 0 And UCase(data) <> "MSDASQL" Then
                OLEDBCombo.Items.Add(data)
            End If
        Loop

        If rdr.IsClosed = False Then rdr.Close()
        If rdr IsNot Nothing Then rdr = Nothing
        Catch ex As NotImplementedException
        End Try

        ' IsInitializing is raised again while saved settings are applied, so setting Option1,
        ' ConnOLE and the other controls does not start a connection from Load.
        Me.IsInitializing = True
        Try

            ' An exception at any setting stops the remaining assignments without a message,
            ' leaving those controls at their designer values.
            SrvTBox.Text = My.Settings.MSQSrcServer
            UserTBox.Text = My.Settings.MSQSrcUserName
            PassTbox.Text = UnprotectPwd(My.Settings.MSQSrcPwd)
            ' Any stored authentication other than Windows selects Option2 and enables the user
            ' name and password boxes.
            If My.Settings.MSQSrcAuthentication = "Windows" Then
                Option1.Checked = True
            Else
                Option2.Checked = True
                UserTBox.Enabled = True
                PassTbox.Enabled = True
            End If
            If My.Settings.MSQSrcSQLExpress = "Y" Then
                SQLExpress.Checked = True
                InsName.Enabled = True
            Else
                SQLExpress.Checked = False
            End If
            InsName.Text = My.Settings.MSQSrcInsName
            If My.Settings.MSQSrcVer2005 = "Y" Then
                SQLVer.Checked = True
            Else
                SQLVer.Checked = False
            End If
            ' Any stored method other than OLE, including an empty value, falls back to ODBC.
            If My.Settings.MSQSrcConnMethod = "OLE" Then
                ConnOLE.Checked = True
                OLEDBCombo.Enabled = True
            Else
                ConnODBC.Checked = True
                ODBCDrv.Enabled = True
            End If
            ' Setting the combo text here triggers no reconnect because IsInitializing is still
            ' True.
            OLEDBCombo.Text = My.Settings.MSQSrcOLEDBName
            ODBCDrv.Text = My.Settings.MSQSrcODBCDrv
        Catch ex As Exception
        End Try
        ' When converting views, only views are listed and the Tables/Views boxes are hidden so
        ' the user cannot change that choice.
        If ConvertViewsFlag = True Then
            ShowTables.Checked = False
            ShowViews.Checked = True
            ShowTables.Visible = False
            ShowViews.Visible = False
            Me._Label1_5.Text = "Select Views to Convert"
        Else
            ShowTables.Checked = True
            ShowViews.Checked = False
            ShowTables.Visible = True
            ShowViews.Visible = True
            Me._Label1_5.Text = "Select Tables and/or Views"
        End If
        Me.IsInitializing = False
    End Sub

    Private Sub MSSQLSrc_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Cancel starts from the incoming value and is written back at the end. Only
        ' CloseReason.None prompts; every other reason leaves Cancel unchanged.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        Select Case UnloadMode
            Case System.Windows.Forms.CloseReason.None
                Dim reply As MsgBoxResult
                reply = MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session")
                ' Answering No sets Cancel, so the form stays open.
                If reply = MsgBoxResult.Yes Then
                    CloseSession()
                Else
                    Cancel = True
                End If
        End Select

        eventArgs.Cancel = Cancel

    End Sub

    Private Sub MSSQLSrc_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' CenterForm runs on every activation, not just the first.
        CenterForm(Me)
    End Sub

    Private Sub HLP_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        ShowDLHelp()
    End Sub



    ''' <summary>
    ''' Lists the tables and/or views of the chosen database, using an INFORMATION_SCHEMA query or a
    ''' sysobjects/sysusers query depending on SQLVer, filtered by ShowTables and ShowViews. Other
    ''' handlers also call it directly with MSSQLDBCombo as sender. Any error jumps to ErrSub, which
    ''' reports it, marks the connection as failed and turns Label2 red.
    ''' </summary>
    Private Sub MSSQLDBCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MSSQLDBCombo.SelectedIndexChanged

        On Error GoTo ErrSub
        Dim SQL As String = ""
        ' After a failed ConnButt_Click, SConn is empty, so no query is tried until a connect
        ' succeeds.
        If ConnectSuccess = False Then
            Exit Sub
        End If
        MSSQLSrcTables.Items.Clear()
        Cursor = System.Windows.Forms.Cursors.AppStarting
        MSSQLDName = """" + eventSender.Text + """"
        ' Four cases: both boxes checked lists every row, tables only filters to BASE TABLE or
        ' type U, views only filters to VIEW or type V, and neither shows a message and stops.
        If ShowTables.CheckState = System.Windows.Forms.CheckState.Checked And ShowViews.CheckState = System.Windows.Forms.CheckState.Checked Then
            If SQLVer.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' With both boxes checked, the INFORMATION_SCHEMA query has no TABLE_TYPE filter,
                ' while the sysobjects query keeps types U and V and excludes the
                ' INFORMATION_SCHEMA owner.
                SQL = "select TABLE_SCHEMA,TABLE_NAME from INFORMATION_SCHEMA.TABLES"
            Else
                SQL = "select u.name,o.uid,o.name,o.type from sysobjects o,sysusers u where o.type in ('U','V') and o.uid=u.uid and upper(u.name) <> 'INFORMATION_SCHEMA'"
            End If


        Else
            If ShowTables.CheckState = System.Windows.Forms.CheckState.Checked And ShowViews.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                If SQLVer.CheckState = System.Windows.Forms.CheckState.Checked Then
                    SQL = "select TABLE_SCHEMA,TABLE_NAME from INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE='BASE TABLE'"
                Else
                    SQL = "select u.name,o.uid,o.name,o.type from sysobjects o,sysusers u where o.type in ('U') and o.uid=u.uid and upper(u.name) <> 'INFORMATION_SCHEMA'"
                End If

            Else
                If ShowTables.CheckState = System.Windows.Forms.CheckState.Unchecked And ShowViews.CheckState = System.Windows.Forms.CheckState.Checked Then
                    If SQLVer.CheckState = System.Windows.Forms.CheckState.Checked Then
                        SQL = "select TABLE_SCHEMA,TABLE_NAME from INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE='VIEW'"
                    Else
                        SQL = "select u.name,o.uid,o.name,o.type from sysobjects o,sysusers u where o.type in ('V') and o.uid=u.uid and upper(u.name) <> 'INFORMATION_SCHEMA'"
                    End If

                Else
                    Cursor = System.Windows.Forms.Cursors.Default
                    MsgBox("Please Check Tables or Views to populate list", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        End If
        Dim DL As New DLClass
        ' The query runs in the database named by the combo text, which GetMSConnStr appends to
        ' SConn.
        DL.OpenConnection(GetMSConnStr(MSSQLDBCombo.Text), SConnType, "MSSQL")
        Dim rdr As IDataReader = DL.GetReader(SQL)
        Do While rdr.Read
            ' Each entry is owner.name. It uses columns 0 and 1 of the INFORMATION_SCHEMA result
            ' and columns 0 and 2 of the sysobjects result, where column 1 is the uid. Schema dbo
            ' and table Orders give dbo.Orders, which NXT_Click later splits at the first dot.
            If SQLVer.CheckState = System.Windows.Forms.CheckState.Checked Then
                MSSQLSrcTables.Items.Add(rdr(0).ToString + "." + rdr(1).ToString)
            Else
                MSSQLSrcTables.Items.Add(rdr(0).ToString + "." + rdr(2).ToString)
            End If
        Loop
        ' An empty result is reported but still counts as a successful connection below.
        If MSSQLSrcTables.Items.Count <= 0 Then
            MsgBox("No Tables/Views found in the selected Database", MsgBoxStyle.Information, "Information")
        End If
        Cursor = System.Windows.Forms.Cursors.Default

        If rdr.IsClosed = False Then
            rdr.Close()
        End If
        If DL IsNot Nothing Then
            DL.CloseConnection()
            DL = Nothing
        End If
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Text = "Connected Successfully"
        Exit Sub


' Under On Error, DL and rdr may not have been assigned when the error occurs, so both are checked
' for Nothing before they are closed.
ErrSub:
        Cursor = System.Windows.Forms.Cursors.Default
        If rdr IsNot Nothing AndAlso rdr.IsClosed = False Then
            rdr.Close()
        End If
        If DL IsNot Nothing Then
            DL.CloseConnection()
            DL = Nothing
        End If
        MsgBox("Unable to Connect. " & _
               "Choosing the Correct SQL Server version by clicking the Checkbox on Top Right side might help." & vbNewLine & _
               Err.Description, MsgBoxStyle.Critical, "Error")
        ' Clearing ConnectSuccess blocks further table listings until ConnButt_Click succeeds
        ' again.
        ConnectSuccess = False
        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        Label2.Text = "Connection Error"
    End Sub


    Private Sub NXT_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NXT.Click
        Dim x As Short
        Dim TNo As Short
        ' Only the exact text Connection Error in Label2 blocks moving on; a blank or success
        ' label passes.
        If Label2.Text = "Connection Error" Then
            MsgBox("Please Connect to MS SQL Server first")
            Exit Sub
        End If
        If MSSQLSrcTables.SelectedItems.Count = 0 Then
            MsgBox("Please select atleast one table", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If

        ' STabs is rebuilt from scratch. One element is allocated first and each further selected
        ' item adds one, so it ends with exactly one entry per selected item; STabSql is also
        ' reset to 0.
        ReDim STabs(0)
        TNo = 0
        STabSql = 0
        For x = 0 To MSSQLSrcTables.Items.Count - 1
            If MSSQLSrcTables.GetSelected(x) = True Then
                If TNo > 0 Then
                    ReDim Preserve STabs(UBound(STabs) + 1)
                End If
                ' Each item is split at its first dot. For dbo.Orders, InStr returns 4, so
                ' TableName is Mid from position 5, giving Orders, and OwnName is the first 3
                ' characters, giving dbo. For dbo.a.b, TableName becomes a.b.
                STabs(TNo).TableName = Mid$(MSSQLSrcTables.Items(x).ToString, InStr(1, MSSQLSrcTables.Items(x).ToString, ".") + 1, Len(MSSQLSrcTables.Items(x).ToString))
                STabs(TNo).OwnName = Mid$(MSSQLSrcTables.Items(x).ToString, 1, InStr(1, MSSQLSrcTables.Items(x).ToString, ".") - 1)
                TNo = TNo + 1
            End If
        Next
        MSSQLSrcDB = MSSQLDBCombo.Text
        ' SConn is left holding the full string with the chosen database, for use after this form.
        SConn = GetMSConnStr(MSSQLDBCombo.Text)
        ' Settings are saved only here, after a selection has been made. A failure while saving is
        ' ignored and the wizard still moves on.
        Try
            My.Settings.MSQSrcServer = SrvTBox.Text
            My.Settings.MSQSrcUserName = UserTBox.Text
            ' The password is stored through ProtectPwd; Load reads it back through UnprotectPwd.
            My.Settings.MSQSrcPwd = ProtectPwd(PassTbox.Text)
            If Option1.Checked Then
                My.Settings.MSQSrcAuthentication = "Windows"
            Else
                My.Settings.MSQSrcAuthentication = "Server"
            End If
            If SQLExpress.Checked Then
                My.Settings.MSQSrcSQLExpress = "Y"
            Else
                My.Settings.MSQSrcSQLExpress = "N"
            End If
            My.Settings.MSQSrcInsName = InsName.Text
            If SQLVer.Checked Then
                My.Settings.MSQSrcVer2005 = "Y"
            Else
                My.Settings.MSQSrcVer2005 = "N"
            End If
            If ConnOLE.Checked Then
                My.Settings.MSQSrcConnMethod = "OLE"
            Else
                My.Settings.MSQSrcConnMethod = "ODBC"
            End If

            My.Settings.MSQSrcOLEDBName = OLEDBCombo.Text
            My.Settings.MSQSrcODBCDrv = ODBCDrv.Text
            My.Settings.Save()
        Catch ex As Exception

        End Try
        Me.Hide()

        GotoDestForm()
    End Sub

    ''' <summary>
    ''' Builds SConn from the authentication option, connection method, provider or driver, and
    ''' server and instance, sets SConnType to OLEDB or ODBC, then reads sysdatabases on master to
    ''' fill MSSQLDBCombo. On success it sets ConnectSuccess and shows Connected Successfully; on
    ''' any error it clears SConn, marks failure and empties the lists.
    ''' </summary>
    Private Sub ConnButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles ConnButt.Click
        On Error GoTo ErrSub
        Cursor = System.Windows.Forms.Cursors.AppStarting
        Dim InstName As String
        If SQLExpress.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The instance is appended only when SQLExpress is checked and InsName is not blank.
            ' Server HOST with instance INST gives Server=HOST\INST; a blank instance leaves just
            ' HOST.
            InstName = IIf(Len(Trim(InsName.Text)) > 0, "\" & InsName.Text, "")
        Else
            InstName = ""
        End If

        ' Option1 is Windows authentication and adds Trusted_Connection. The other option puts uid
        ' and pwd in the string. With OLE DB, an empty provider choice falls back to SQLOLEDB.1.
        If Option1.Checked Then


            If ConnOLE.Checked = True Then
                If OLEDBCombo.Text.Length = 0 Then
                    SConn = "Provider=SQLOLEDB.1;Server=" & SrvTBox.Text & InstName & ";Trusted_Connection=Yes"
                Else
                    SConn = "Provider=" & OLEDBCombo.Text & ";Server=" & SrvTBox.Text & InstName & ";Trusted_Connection=Yes"
                End If

            Else
                ' ODBC strings use the driver text exactly as shown in ODBCDrv.
                SConn = "driver=" & ODBCDrv.Text & ";Server=" & SrvTBox.Text & InstName & ";Trusted_Connection=yes"
            End If
        Else
            If ConnOLE.Checked = True Then
                SConn = "Provider=SQLOLEDB.1;Server=" & SrvTBox.Text & InstName & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text

                If OLEDBCombo.Text.Length = 0 Then
                    SConn = "Provider=SQLOLEDB.1;Server=" & SrvTBox.Text & InstName & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text
                Else
                    SConn = "Provider=" & OLEDBCombo.Text & ";Server=" & SrvTBox.Text & InstName & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text
                End If

            Else
                SConn = "Driver=" & ODBCDrv.Text & ";Server=" & SrvTBox.Text & InstName & ";uid=" & UserTBox.Text & ";pwd=" & PassTbox.Text

            End If
        End If
        ' SConnType follows the method radio button and is passed with every connection this form
        ' opens.
        If ConnOLE.Checked = True Then
            SConnType = "OLEDB"
        Else
            SConnType = "ODBC"
        End If
        Dim DL As New DLClass
        ' Databases are read from master, so this works before any database is chosen; names fill
        ' the combo in the order the reader returns them.
        DL.OpenConnection(GetMSConnStr("master"), SConnType, "MSSQL")
        Dim rdr As IDataReader = DL.GetReader("SELECT name From sysdatabases")
        MSSQLDBCombo.Items.Clear()
        Do While rdr.Read
            Me.MSSQLDBCombo.Items.Add(rdr(0).ToString)
        Loop
        rdr.Close()

        If DL IsNot Nothing Then
            DL.CloseConnection()
            DL = Nothing
        End If
        Label2.ForeColor = System.Drawing.Color.Black
        Label2.Text = "Connected Successfully"
        Cursor = System.Windows.Forms.Cursors.Default
        ' ConnectSuccess is set only after every earlier step has succeeded.
        ConnectSuccess = True
        Exit Sub

ErrSub:
        Cursor = System.Windows.Forms.Cursors.Default
        ' With SConn emptied, a later GetMSConnStr call yields only ;Database= and the name.
        SConn = ""
        If rdr IsNot Nothing AndAlso rdr.IsClosed = False Then
            rdr.Close()
        End If
        If DL IsNot Nothing Then
            DL.CloseConnection()
            DL = Nothing
        End If

        MsgBox("Unable to Connect" & vbNewLine & Err.Description & vbNewLine & vbNewLine & _
        "If you are connecting to SQL Server Express Edition then Please Check SQL Express Edition Check Box and Click Connect Again", MsgBoxStyle.Critical, "Error")
        ConnectSuccess = False
        Label2.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
        Label2.Text = "Connection Error"
        ' The table list is cleared only together with a non-empty database list.
        If MSSQLDBCombo.Items.Count > 0 Then
            MSSQLDBCombo.Items.Clear()
            MSSQLSrcTables.Items.Clear()
        End If


    End Sub

    ''' <summary>
    ''' Choosing Windows authentication disables the credentials boxes. If tables were listed, both
    ''' lists and the status are reset and ConnButt_Click reconnects, so the user must pick the
    ''' database again.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then

            PassTbox.Enabled = False
            UserTBox.Enabled = False
            If MSSQLSrcTables.Items.Count > 0 Then
                MSSQLDBCombo.Items.Clear()
                MSSQLSrcTables.Items.Clear()
                Label2.Text = ""
                ConnButt_Click(ConnButt, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow for server authentication, except the user name and password boxes are enabled.
    ''' </summary>
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        If eventSender.Checked Then

            PassTbox.Enabled = True
            UserTBox.Enabled = True
            If MSSQLSrcTables.Items.Count > 0 Then
                MSSQLDBCombo.Items.Clear()
                MSSQLSrcTables.Items.Clear()
                Label2.Text = ""
                ConnButt_Click(ConnButt, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads SConn at call time, so the result reflects the last ConnButt_Click. For SConn
    ''' Provider=SQLOLEDB.1;Server=HOST;Trusted_Connection=Yes and DBName master, the result ends
    ''' with ;Trusted_Connection=Yes;Database=master.
    ''' </summary>
    Private Function GetMSConnStr(ByVal DBName As String) As String
        GetMSConnStr = SConn & ";Database=" & DBName
    End Function

    ''' <summary>
    ''' Toggling either box requeries only once databases are listed, and the listing still returns
    ''' early while ConnectSuccess is False.
    ''' </summary>
    Private Sub ShowTables_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowTables.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If

        If MSSQLDBCombo.Items.Count > 0 Then
            MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())
        End If
    End Sub
    Private Sub ShowViews_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowViews.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If

        If MSSQLDBCombo.Items.Count > 0 Then
            MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' The instance box is editable only while SQLExpress is checked. Load sets its state directly,
    ''' because this handler is skipped during initialization.
    ''' </summary>
    Private Sub SQLExpress_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SQLExpress.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        If SQLExpress.CheckState = System.Windows.Forms.CheckState.Checked Then
            InsName.Enabled = True
        Else
            InsName.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The version box decides which catalog query runs, so any database name in the combo is
    ''' requeried at once.
    ''' </summary>
    Private Sub SQLVer_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SQLVer.CheckStateChanged
        If Me.IsInitializing Then
            Exit Sub
        End If
        If Len(MSSQLDBCombo.Text) > 0 Then
            MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' SqlDataSourceEnumerator returns one row per visible SQL Server instance. Every column of
    ''' every row is written as name=value on its own line and shown in one message box, which is
    ''' empty when nothing is found.
    ''' </summary>
    Private Sub BrowInstances_Click(sender As Object, e As EventArgs) Handles BrowInstances.Click
        Dim instance As System.Data.Sql.SqlDataSourceEnumerator = System.Data.Sql.SqlDataSourceEnumerator.Instance
        Dim dt As System.Data.DataTable = instance.GetDataSources()
        Dim str As String = ""
        For Each row As System.Data.DataRow In dt.Rows
            For Each col As System.Data.DataColumn In dt.Columns
                str += col.ColumnName + "=" & row(col) & ControlChars.CrLf
            Next
        Next
        MsgBox(str)
    End Sub

    ''' <summary>
    ''' When the sender is checked, this disables the driver list, reconnects, and reloads tables if
    ''' some were listed.
    ''' </summary>
    Private Sub ConnSQLDataProvider_CheckedChanged(sender As Object, e As EventArgs)
        If Me.IsInitializing Then
            Exit Sub
        End If
        If sender.Checked Then
            ODBCDrv.Enabled = False
            ConnButt_Click(ConnButt, Nothing)
            If MSSQLSrcTables.Items.Count > 0 Then
                MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())

            End If
        End If

    End Sub

    ''' <summary>
    ''' A provider change while tables are shown resets the lists and status and reconnects. It then
    ''' calls MSSQLDBCombo_SelectedIndexChanged, which queries only if the reconnect set
    ''' ConnectSuccess.
    ''' </summary>
    Private Sub OLEDBCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OLEDBCombo.SelectedIndexChanged
        If Me.IsInitializing Then
            Exit Sub
        End If

        If MSSQLSrcTables.Items.Count > 0 Then
            MSSQLDBCombo.Items.Clear()
            MSSQLSrcTables.Items.Clear()
            Label2.Text = ""
            ConnButt_Click(ConnButt, Nothing)
            MSSQLDBCombo_SelectedIndexChanged(MSSQLDBCombo, New System.EventArgs())
        End If
    End Sub


End Class
