' Lets the user pick an Access database as a data source and choose which of its tables and views
' to carry forward. There are four connection methods: Jet OLE DB, an ODBC driver, an ODBC DSN and
' ACE OLE DB. LOADBUTT_Click builds a connection string for the chosen method in the shared SConn,
' reads the schema and fills the mdbtables list. Changing the method, driver, DSN or files reloads
' that list once it already holds entries. NXT_Click copies the selected names into the shared
' STabs array, records SConnType and moves on through GotoDestForm.
Option Strict Off
Option Explicit On
Friend Class Form2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True only while InitializeComponent runs; every change handler returns early then, so
    ''' setting up the controls never starts a database load.
    ''' </summary>
    Dim IsInitializing As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
        ' The form opens as a child of MDIForm1, which is shown so the child has a visible parent.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub


    Private Sub AccDSNList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AccDSNList.SelectedIndexChanged
        If IsInitializing Then Return
        ' Reloads only once the table list holds entries, so picking a DSN before the first load
        ' opens no connection.
        If Me.mdbtables.Items.Count <> 0 Then
            LOADBUTT_Click(LOADBUTT, Nothing)
        End If
    End Sub

    Private Sub ACCOdbcDrv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ACCOdbcDrv.SelectedIndexChanged
        If IsInitializing Then Return
        ' Same rule as for the DSN list: a new driver refreshes an existing table list only.
        If Me.mdbtables.Items.Count <> 0 Then
            LOADBUTT_Click(LOADBUTT, Nothing)
        End If
    End Sub

    Private Sub CNCL_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCL.Click
        Dim cmsg As Short
        ' MsgBox returns a MsgBoxResult; it is narrowed to Short and compared with
        ' MsgBoxResult.Yes, whose value fits.
        cmsg = CShort(MsgBox("Are you sure to cancel this Session?", MsgBoxStyle.YesNo, "Confirm Cancel"))
        If cmsg = MsgBoxResult.Yes Then CloseSession()
    End Sub

    Private Sub Form2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub Form2_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only CloseReason.None asks for confirmation; a close for any other reason, such as the
        ' user's close box, goes ahead without a prompt and without CloseSession.
        Select Case UnloadMode
            Case System.Windows.Forms.CloseReason.None

                If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                    CloseSession()

                Else
                    Cancel = True
                End If
        End Select
        ' Cancel is a copy of eventArgs.Cancel, so the choice takes effect only by writing it back
        ' here.
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub Form2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' An array with no elements has UBound -1, which this check skips.
        If UBound(ODBCList) >= 0 Then
            For i = 0 To CShort(UBound(ODBCList))
                ' Case-insensitive substring match: any driver whose name contains "access" is
                ' listed; InStr returns a position, and any nonzero position counts as True.
                If InStr(UCase(ODBCList(i)), UCase("ACCESS")) Then
                    ACCOdbcDrv.Items.Add(ODBCList(i))
                End If
            Next
        End If
        If ACCOdbcDrv.Items.Count > 0 Then ACCOdbcDrv.SelectedIndex = 0
        ' The driver and DSN lists stay disabled until Option2 or Option3 enables them.
        ACCOdbcDrv.Enabled = False

        If UBound(DSNList) >= 0 Then
            For i = 0 To CShort(UBound(DSNList))
                If InStr(UCase(DSNList(i).DRVName), UCase("ACCESS")) Then
                    AccDSNList.Items.Add(DSNList(i).DSNName)
                End If
            Next
        End If
        AccDSNList.Enabled = False

        ' A 64-bit process defaults to ACE (Option4) and a 32-bit one to Jet (Option1), as Jet OLE
        ' DB loads only in 32-bit processes. IsInitializing is already False, so the option's
        ' handler runs, but the empty table list stops any load.
        If IntPtr.Size = 8 Then
            Option4.Checked = True
        Else
            Option1.Checked = True
        End If

    End Sub


    Private Sub HLP_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLP.Click
        ShowDLHelp()
    End Sub

    Private Sub LOADBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles LOADBUTT.Click

        Dim i As Short
        Dim ConAc As System.Data.Common.DbConnection
        Dim rs As System.Data.DataTable = Nothing
        Dim dTable As System.Data.DataTable = Nothing
        Dim Restrictions(3) As String
        Restrictions(3) = "Table"
        Dim viewrestrictions(2) As String
        viewrestrictions(2) = "View"

        ' A DSN names its own database, so only Option3 may proceed with an empty file name.
        If Mdbfilename.Text = "" And Option3.Checked = False Then
            MsgBox("Please enter the MDB File or click button to browse", MsgBoxStyle.Critical)
            If Me.mdbtables.Items.Count <> 0 Then Me.mdbtables.Items.Clear()

            Exit Sub
        End If

        ' Each method reads different fields: Jet uses file, password and workgroup file; the ODBC
        ' driver adds the user name; the DSN uses only user and password; ACE uses file and
        ' password.
        If Me.Option1.Checked Then
            SConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & Mdbfilename.Text & ";" & "Jet OLEDB:Database Password=" & MdbPwd.Text & ";Jet OLEDB:System Database=" & SysDBFileName.Text
        ElseIf Me.Option2.Checked Then
            SConn = "Driver=" & ACCOdbcDrv.Text & ";DBQ=" & Mdbfilename.Text & ";UID=" & MdbUsr.Text & ";PWD=" & MdbPwd.Text & ";SystemDB=" & SysDBFileName.Text

        ElseIf Me.Option3.Checked Then
            SConn = "DSN=" & Me.AccDSNList.Text & ";UID=" & MdbUsr.Text & ";pwd=" & MdbPwd.Text
        ElseIf Me.Option4.Checked Then
            SConn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Mdbfilename.Text & ";" & "Jet OLEDB:Database Password=" & MdbPwd.Text
        End If

        ' Refreshed so the wait form paints before the blocking Open and schema read.
        frmWait.Show()
        frmWait.Refresh()

        ' The driver and DSN methods give an ODBC connection string, which only ODBC can open.
        If Me.Option2.Checked Or Me.Option3.Checked Then
            ConAc = New System.Data.Odbc.OdbcConnection
        Else
            ConAc = New System.Data.OleDb.OleDbConnection
        End If
        ConAc.ConnectionString = SConn
        Try
            ConAc.Open()
            ' With no restrictions, GetSchema returns one row for every table and view, system
            ' objects included.
            rs = ConAc.GetSchema("Tables", Nothing)
            ' The list is cleared only after Open succeeds, so a failed connection leaves the
            ' earlier names in place.
            Me.mdbtables.Items.Clear()

            If rs.Rows.Count = 0 Then
                frmWait.Close()
                MsgBox("No Tables or Views found in the selected Database", MsgBoxStyle.Information, "Not Found")
                Exit Sub
            End If

            For i = 0 To CShort(rs.Rows.Count - 1)
                ' Column 3 of the OLE DB and ODBC "Tables" schemas is TABLE_TYPE and column 2 is
                ' TABLE_NAME.
                ' Only user tables and views are kept.
                If UCase(rs.Rows(i)(3).ToString) <> "SYSTEM TABLE" And UCase(rs.Rows(i)(3).ToString) <> "ACCESS TABLE" Then
                    mdbtables.Items.Add(rs.Rows(i)(2).ToString)
                End If

            Next i
        Catch ex As Exception
            ' Missing or unregistered providers are recognised by message text; only the ACE
            ' method offers to open the provider download page through the shell.
            If InStr(LCase(ex.Message), "provider cannot be found") > 0 Or InStr(LCase(ex.Message), "provider is not registered") > 0 Then
                If Me.Option4.Checked Then

                    Dim msgstr As String = ex.Message
                    msgstr += vbCrLf + vbCrLf + "Microsoft ACE OLE DB Provider 32 Bit is not installed. Please download and install Microsoft ACE 32 Bit OLEDB Provider and try again"
                    msgstr += vbCrLf + vbCrLf + "Do you want to download the Microsoft ACE OLE DB Provider 32 Bit Now?"
                    If MsgBox(msgstr, MsgBoxStyle.YesNo) = vbYes Then
                        ShellExecute(MDIForm1.Handle.ToInt32(), "open", "https://www.microsoft.com/en-us/download/details.aspx?id=4438", "", "", SW_SHOWNORMAL)

                    End If
                Else
                    MsgBox("Error in connecting to Access Database" + vbCrLf + ex.Message)

                End If
            Else
                MsgBox("Error in connecting to Access Database" + vbCrLf + ex.Message)
            End If

        Finally
            ' Runs on success, early exit and error alike, so the connection is closed and the
            ' wait form dismissed on every path.
            If Not rs Is Nothing Then rs.Dispose()
            If Not dTable Is Nothing Then dTable.Dispose()
            If Not ConAc Is Nothing Then
                ConAc.Close()
                ConAc.Dispose()
            End If
            frmWait.Close()
        End Try
    End Sub

    Private Sub BCK_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCK.Click
        ' Hidden, not closed, so the file, options and table list remain if the user comes back.
        Me.Hide()
        Form1.Show()

    End Sub

    Private Sub brow_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BROW.Click
        cdOpen.Filter = "MS Access (*.mdb,*.accdb)|*.mdb;*.accdb|MS Access 2007 (*.accdb)|*.accdb|MS Access (*.mdb)|*.mdb|All Files (*.*)|*.*"
        If cdOpen.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.Mdbfilename.Text = cdOpen.FileName
            ' An .accdb file needs ACE; checking Option4 also runs its CheckedChanged handler
            ' before the explicit load below.
            If GetExt(Me.Mdbfilename.Text) = "accdb" Then Me.Option4.Checked = True
            LOADBUTT_Click(LOADBUTT, Nothing)
        End If

    End Sub

    Private Sub NXT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXT.Click
        Dim i, j As Short
        If Me.mdbtables.SelectedItems.Count = 0 Then
            MsgBox("Please select atleast one table", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        ' STabs is rebuilt from one slot and grown per extra selection; with items 1 and 3 of five
        ' selected, STabs(0) gets item 1, STabs(1) item 3, and UBound ends at 1.
        ReDim STabs(0)
        j = 0
        ' STabSql is reset to 0 for each new selection.
        STabSql = 0

        For i = 0 To CShort(mdbtables.Items.Count - 1)
            If mdbtables.GetSelected(i) = True Then
                If j > 0 Then
                    ReDim Preserve STabs(UBound(STabs) + 1)
                End If
                STabs(j).TableName = mdbtables.Items(i).ToString
                j = j + 1
            End If
        Next
        ' The connection type follows the method, as the table list was read.
        If Me.Option2.Checked Or Me.Option3.Checked Then
            SConnType = "ODBC"
        Else
            SConnType = "OLEDB"
        End If
        Me.Hide()
        GotoDestForm()
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Return
        ' eventSender is Object and, with Option Strict Off, Checked is resolved at run time. Only
        ' the newly checked button acts, not the one being unchecked, so a switch reloads once.
        If eventSender.Checked Then
            Me.ACCOdbcDrv.Enabled = False
            AccDSNList.Enabled = False
            If Me.mdbtables.Items.Count <> 0 Then
                LOADBUTT_Click(LOADBUTT, Nothing)
            End If
        End If
    End Sub
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If IsInitializing Then Return
        If eventSender.Checked Then
            ' Only the ODBC driver method uses the driver list.
            Me.ACCOdbcDrv.Enabled = True
            AccDSNList.Enabled = False
            If Me.mdbtables.Items.Count <> 0 Then
                LOADBUTT_Click(LOADBUTT, Nothing)
            End If
        End If
    End Sub

    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        If IsInitializing Then Return
        If eventSender.Checked Then
            ' Only the DSN method uses the DSN list.
            Me.AccDSNList.Enabled = True
            ACCOdbcDrv.Enabled = False
            If Me.mdbtables.Items.Count > 0 Then
                LOADBUTT_Click(LOADBUTT, Nothing)

            End If
        End If
    End Sub

    Private Sub SysDBBrow_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles SYSDBBrow.Click
        ' The .mdw workgroup file appears only in the Jet and ODBC driver strings. The load below
        ' runs even with no database chosen; it then shows the missing-file message unless a DSN
        ' is selected.
        cdOpen.Filter = "MS Access System Database (*.mdw)|*.mdw|All Files (*.*)|*.*"
        If cdOpen.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SysDBFileName.Text = cdOpen.FileName
            LOADBUTT_Click(LOADBUTT, Nothing)
        End If
    End Sub

  
    Private Sub Option4_CheckedChanged(sender As Object, e As EventArgs) Handles Option4.CheckedChanged
        If IsInitializing Then Return
        ' Same pattern as Option1: ACE needs neither the driver nor the DSN list.
        If sender.Checked Then
            Me.ACCOdbcDrv.Enabled = False
            AccDSNList.Enabled = False
            If Me.mdbtables.Items.Count <> 0 Then
                LOADBUTT_Click(LOADBUTT, Nothing)
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Shares the cancel confirmation with CNCL.
        CNCL_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Minimizes the child within the MDI parent without changing any session state.
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
