' Tests a connection to an MS Access database file. It builds an OLE DB connection string for
' either the Jet or the ACE provider from the file name, the password and, for Jet only, a system
' database, then opens and closes it through DLClass. The result is reported in ACCStatus. The
' shared DConn and DConnType values stay set for later steps, and NXT moves on to Form4 only when
' ACCStatus holds the exact success text. After the first attempt, changing the provider options,
' picking files or changing the DSN or driver lists re-runs the test automatically.
Option Strict Off
Option Explicit On
Friend Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set as soon as a test is attempted with a non-empty file name, even if that test fails. From
    ''' then on, the change handlers re-run LOADBUTT_Click. Nothing shown here resets it.
    ''' </summary>
    Dim PrvConnected As Boolean
    ''' <summary>
    ''' True only while InitializeComponent runs in the constructor. This stops change events raised
    ''' while the controls are being built from starting connection tests.
    ''' </summary>
    Dim IsInitializing As Boolean

    Private Sub AccDSNList_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If IsInitializing Then Exit Sub
        If PrvConnected Then
            LOADBUTT_Click(LOADBUTT, New System.EventArgs())
        End If
    End Sub

    Private Sub Form8_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only a close with CloseReason.None asks for confirmation. User, MDI-parent and shutdown
        ' closes keep the incoming Cancel value, which is copied in and written back on the last
        ' line.
        If UnloadMode = System.Windows.Forms.CloseReason.None Then
            If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                CloseSession()
            Else
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub ACCOdbcDrv_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If IsInitializing Then Exit Sub
        If PrvConnected Then
            LOADBUTT_Click(LOADBUTT, New System.EventArgs())
        End If
    End Sub

    Private Sub BCK_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCK.Click
        Me.Hide()
        Go_Back_To_Source_Form()
    End Sub

    Private Sub brow_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BROW.Click
        cdOpen.Title = "Select MS Access Database"
        cdOpen.Filter = "MS Access (*.mdb,*.accdb)|*.mdb;*.accdb|MS Access ACCDB Files(*.accdb)|*.accdb|MS Access MDB Files (*.mdb)|*.mdb|All Files (*.*)|*.*"
        If cdOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Mdbfilename.Text = cdOpen.FileName
            ' Checking Option4 raises Option4_CheckedChanged, which already re-tests if
            ' PrvConnected is set. When that flag is set, the explicit call below makes a second
            ' test.
            If GetExt(Mdbfilename.Text) = "accdb" Then Option4.Checked = True
            LOADBUTT_Click(LOADBUTT, New System.EventArgs())
        End If

    End Sub

    Private Sub CNCL_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCL.Click
        If MsgBox("Are you sure you want to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub

    Private Sub Form8_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        CenterForm(Me)
    End Sub

    Private Sub HLP_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLP.Click
        ShowDLHelp()
    End Sub

    Private Sub LOADBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles LOADBUTT.Click


        If Mdbfilename.Text = "" Then
            MsgBox("Please enter the MDB File or click button to browse. If you want to connect via ODBC DSN, Please choose DSN Option", MsgBoxStyle.Critical)
            ACCStatus.Text = "Connection Failed"
            ACCStatus.ForeColor = Color.Red
            Exit Sub
        End If
        ' Set before the attempt, so a failed first test still enables automatic re-testing.
        PrvConnected = True
        ' Only the Jet string carries the system database file. If neither option were checked,
        ' DConn would keep its previous value, but Form8_Load always checks one of them.
        If Option1.Checked Then
            DConn = "PROVIDER=Microsoft.Jet.OLEDB.4.0;" & "DATA SOURCE=" & Mdbfilename.Text & ";" & "Jet OLEDB:Database Password=" & MdbPwd.Text & ";" & "Jet OLEDB:System Database=" & SysDBFileName.Text
        ElseIf Option4.Checked Then
            DConn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Mdbfilename.Text & ";" & "Jet OLEDB:Database Password=" & MdbPwd.Text
        End If
        DConnType = "OLEDB"
        Dim DL As New DLClass
        Try
            DL.OpenConnection(DConn, DConnType, DDB_Renamed)

            ACCStatus.Text = "Connected Succesfully"
            ' RGB packs the red, green and blue values into an OLE color, and FromOle turns it
            ' into a green Color.
            ACCStatus.ForeColor = ColorTranslator.FromOle(RGB(20, 200, 20))
        Catch ex As Exception
            ' The provider-missing texts are matched in lower case. The download offer appears
            ' only for the ACE option; Jet failures get the generic message.
            If InStr(LCase(ex.Message), "provider cannot be found") > 0 Or InStr(LCase(ex.Message), "provider is not registered") > 0 Then
                If Option4.Checked Then
                    Dim msg As String = ex.Message
                    msg = msg & vbCrLf & vbCrLf & "Microsoft ACE OLE DB Provider is not installed. Please download and install Microsoft ACE 32 Bit OLEDB Provider and try again"
                    msg = msg & vbCrLf & vbCrLf & "Do you want to download the Microsoft ACE OLEDB Provider Now?"
                    If MsgBox(msg, MsgBoxStyle.YesNo) = vbYes Then
                        ShellExecute(MDIForm1.Handle.ToInt32, "open", "https://www.microsoft.com/en-us/download/details.aspx?id=4438", "", "", SW_SHOWNORMAL)
                    End If
                Else
                    MsgBox("Error in connecting to Access Database" & vbCrLf & ex.Message)
                End If
            Else
                MsgBox("Error in connecting to Access Database" & vbCrLf & ex.Message)
            End If

            ACCStatus.Text = "Connection Failed"
            ACCStatus.ForeColor = Color.Red
        Finally
            ' The connection is closed on both success and failure. Only the connection string in
            ' DConn is kept for later steps.
            DL.CloseConnection()
            If Not DL Is Nothing Then DL = Nothing
        End Try
    End Sub

    Private Sub NXT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXT.Click


        If Mdbfilename.Text = "" Then
            MsgBox("Please enter the MDB File or click button to browse. If you want to connect via ODBC DSN, Please choose DSN Option", MsgBoxStyle.Critical)
            ACCStatus.Text = "Connection Failed"
            ACCStatus.ForeColor = Color.FromArgb(255, 0, 0)
            Exit Sub
        End If

        ' Compares against the literal text set in LOADBUTT_Click, spelling included, so the two
        ' strings must stay identical.
        If ACCStatus.Text <> "Connected Succesfully" Then
            MsgBox("Connection Failed")
            Exit Sub
        End If

        With Me
            ' Errors from hiding this form or showing Form4 are ignored. Form4 is shown whatever
            ' SDB holds.
            On Error Resume Next

            .Hide()
            If SDB = "TEXT" Then
                Form4.Show()
            Else
                Form4.Show()
            End If

            Exit Sub
        End With
    End Sub


    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Exit Sub
        ' Checked is late-bound through Object, which works because Option Strict is Off. Only the
        ' option being checked reacts, so switching between the pair triggers a single test.
        If eventSender.Checked Then
            JallemexButton2.Enabled = True
            If PrvConnected Then
                LOADBUTT_Click(LOADBUTT, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub Option4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option4.CheckedChanged
        If IsInitializing Then Exit Sub
        If eventSender.Checked Then
            JallemexButton2.Enabled = True
            If PrvConnected Then
                LOADBUTT_Click(LOADBUTT, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub JallemexButton1_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JallemexButton1.Click
        cdOpen.Title = "Select MS Access System Database"
        cdOpen.Filter = "MS Access System Database(*.mdw)|*.mdw|All Files (*.*)|*.*"
        If cdOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The chosen system database path is also copied into cdSave.FileName.
            cdSave.FileName = cdOpen.FileName
            SysDBFileName.Text = cdOpen.FileName
            LOADBUTT_Click(LOADBUTT, New System.EventArgs())
        End If
        Exit Sub

    End Sub
    Private Sub JallemexButton2_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles JallemexButton2.Click
        Exit Sub

    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An 8-byte IntPtr means a 64-bit process, where the 32-bit-only Jet 4.0 provider cannot
        ' load, so ACE is preselected. No test runs here because PrvConnected is still False.
        If IntPtr.Size = 8 Then
            Option4.Checked = True
        Else
            Option1.Checked = True
        End If

    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.IsInitializing = True
        InitializeComponent()
        Me.IsInitializing = False
        ' Makes this form an MDI child of MDIForm1 and shows the parent so the child has a visible
        ' container.
        MyBase.MdiParent = MDIForm1
        MDIForm1.Show()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Uses the same confirm-and-close path as the Cancel button.
        CNCL_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
