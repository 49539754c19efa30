' Fetches the definition of each selected view from the source database, converts it to the target
' dialect and shows the source and converted text side by side in two synced panes, which can then
' be saved to files. Start runs StartViewsConversionSQLDump, which picks one of three source loops
' by SDB; each loop opens one connection, walks STabs in order, converts by DDB_Renamed and hands
' both texts to ShowSrcTgtViewText. The shared CancelSession flag is checked between views, and
' DoEvents lets the cancel click through. The Enabled states of the Cancel and Finish buttons mark
' whether a run is going, has finished or has not started, and FormClosing branches on them.
Imports MySql.Data.MySqlClient

Public Class StartConvertViewsSQLDump

    ''' <summary>
    ''' StartTime is stamped at the start of each run and written into both panes as a marker.
    ''' </summary>
    Dim StartTime, EndTime As DateTime
    Dim SessionFlag As Boolean
    ''' <summary>
    ''' Set up in Load with both panes, so that vertical scrolling in one pane moves the other.
    ''' </summary>
    Dim objScrollSync As New clsRTFScrollSync
    ''' <summary>
    ''' Remembers the last path chosen for each pane so the save dialog offers it again; empty until
    ''' the first save.
    ''' </summary>
    Dim SrcFileName As String = ""
    Dim TgtFileName As String = ""
    ''' <summary>
    ''' Counts the views shown across every run of this form instance and is never reset, so in the
    ''' trial edition a second Start stops after its first view once five have been shown.
    ''' </summary>
    Dim DLCounter As Integer = 0
    ''' <summary>
    ''' Needs a Yes to the prompt, with No as the default. The loops check CancelSession only at the
    ''' top of each pass, so the view being converted still finishes. FormClosing also calls this
    ''' while a run is going.
    ''' </summary>
    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        If MsgBox("Are you sure to cancel Converting", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Cancel Loading") = MsgBoxResult.Yes Then
            CancelSession = True
            CancelTable = True
            Me.CNCLButt.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Only closes; FormClosing does the save prompt and the navigation.
    ''' </summary>
    Private Sub FINISHBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles FinishButt.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The run is synchronous on the UI thread, so Cancel must be enabled before it starts to be
    ''' clickable through DoEvents.
    ''' </summary>
    Private Sub StartButton_Click(sender As Object, e As EventArgs) Handles StartButton.Click
        Me.CNCLButt.Enabled = True
        StartViewsConversionSQLDump()
    End Sub
    Sub StartViewsConversionSQLDump()
        Dim GotError As Boolean = False
        Dim ErrCount As Integer = 0
        Dim SessionOK As Boolean = False
        Dim OVW As Boolean = False
        ' Cleared here so that a cancel from an earlier run does not stop this one at once.
        CancelSession = False
        CancelTable = False
        Me.CNCLButt.Enabled = True
        StartTime = Now()
        SrcTxtBox.AppendText(vbCrLf & "---( Started at " & StartTime & " )-----")
        TgtTxtBox.AppendText(vbCrLf & "---( Started at " & StartTime & " )-----")
        ' Lets the start markers paint before the first query blocks the thread.
        My.Application.DoEvents()
        ' SDB must match one of the three strings exactly; any other value skips the conversion
        ' but still writes the Finished markers.
        If SDB = "MSSQL" Then
            ConvertMSSQLViewsSQLDump()
        ElseIf SDB = "ORACLE" Then
            ConvertOracleViewsSQLDump()
        ElseIf SDB = "MySQL" Then
            ConvertMySQLViewsSQLDump()
        End If
        ' These states tell FormClosing that the run is over, whether it ended normally, by cancel
        ' or by the trial limit.
        Me.CNCLButt.Enabled = False
        Me.FinishButt.Enabled = True
        SrcTxtBox.AppendText(vbCrLf & "---( Finished )-----")
        TgtTxtBox.AppendText(vbCrLf & "---( Finished )-----")
    End Sub
    Sub ConvertMSSQLViewsSQLDump()
        Dim SDL As New DLClass
        Dim SRdr As IDataReader
        Dim SqlStr As String = ""
        Dim OriginalView As String = ""
        Dim TargetView As String = ""

        ' One connection serves every view and is closed only after the loop.
        SDL.OpenConnection(SConn, SConnType, "")
        For i As Integer = 0 To UBound(STabs)
            My.Application.DoEvents()
            If CancelSession = True Then Exit For
            ' Quotes in the name are doubled so it stays inside the literal, so O'Hara becomes
            ' 'O''Hara'. The match is case-insensitive, and object_definition returns the view's
            ' full CREATE text.
            SqlStr = "select object_definition(object_id),name from sys.objects where type='v' and lower(name)=lower('" & Replace(STabs(i).TableName, "'", "''") & "')"
            SRdr = SDL.GetReader(SqlStr)
            SRdr.Read()
            OriginalView = SRdr(0).ToString
            SRdr.Close()
            ' An MSSQL target gets the text unchanged.
            If DDB_Renamed = "MySQL" Then
                TargetView = MSSQLToMySQLView(OriginalView)
            ElseIf DDB_Renamed = "ORACLE" Then
                TargetView = MSSQLToORAView(OriginalView)
            ElseIf DDB_Renamed = "MSSQL" Then
                TargetView = OriginalView
            End If
            ShowSrcTgtViewText(OriginalView, TargetView)
            ' The counter rises after the view is shown. With edition "T", the fifth view is
            ' shown, then the limit message goes to both panes and the loop ends.
            DLCounter += 1
            If DLEdition = "T" And DLCounter >= 5 Then
                Dim MessBox As String = "Reached Trial Edition Limit of 5. Trial Edition process only 5 Views" & vbCrLf & "Please purchase Full Version to remove this limit"
                ShowSrcTgtViewText(MessBox, MessBox)
                Exit For
            End If
        Next

        ' SRdr is still Nothing if STabs had no entries or the first pass was cancelled, so it is
        ' checked before use.
        If SRdr IsNot Nothing Then
            If SRdr.IsClosed = False Then SRdr.Close()
        End If

        If SDL IsNot Nothing Then
            SDL.CloseConnection()
            SDL = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Writes one view pair to the panes. Each append raises TextChanged, which turns the save
    ''' buttons back on.
    ''' </summary>
    Sub ShowSrcTgtViewText(ViewTxt As String, TgtViewTxt As String)
        If OverWriteChkBox.Checked = True And DDB_Renamed <> "MSSQL" Then
            ' Only the first "CREATE VIEW" is rewritten (start 1, count 1), matched without regard
            ' to case. The source text is left as fetched.
            TgtViewTxt = Replace(TgtViewTxt, "CREATE VIEW", "CREATE OR REPLACE VIEW", 1, 1, CompareMethod.Text)
        End If
        ' The font is set at the caret before appending, so only the new text is Courier New 9.
        SrcTxtBox.SelectionFont = New Font("Courier New", 9.0, FontStyle.Regular)
        SrcTxtBox.AppendText(vbCrLf)
        SrcTxtBox.AppendText(ViewTxt)
        SrcTxtBox.AppendText(vbCrLf)
        SrcTxtBox.AppendText(vbCrLf & "__________________________________________")
        TgtTxtBox.SelectionFont = New Font("Courier New", 9.0, FontStyle.Regular)
        TgtTxtBox.AppendText(vbCrLf)
        TgtTxtBox.AppendText(TgtViewTxt)
        TgtTxtBox.AppendText(vbCrLf)
        TgtTxtBox.AppendText(vbCrLf & "__________________________________________")

        ' Keeps the newest view in sight in both panes.
        SrcTxtBox.ScrollToCaret()
        TgtTxtBox.ScrollToCaret()

    End Sub
    Sub ConvertOracleViewsSQLDump()
        Dim SDL As New DLClass
        Dim SRdr As IDataReader
        Dim SqlStr As String = ""
        Dim OriginalView As String = ""
        Dim TargetView As String = ""

        SDL.OpenConnection(SConn, SConnType, "")
        For i As Integer = 0 To UBound(STabs)
            My.Application.DoEvents()
            If CancelSession = True Then Exit For
            ' Matches both view name and owner without regard to case, with quotes doubled in
            ' each. ALL_VIEWS.TEXT holds the view's query text.
            SqlStr = "select text from all_views where lower(view_name)=lower('" & Replace(STabs(i).TableName, "'", "''") & "') and lower(owner)=lower('" & Replace(STabs(i).OwnName, "'", "''") & "')"
            SRdr = SDL.GetReader(SqlStr)
            SRdr.Read()
            OriginalView = SRdr(0).ToString
            SRdr.Close()
            If DDB_Renamed = "MySQL" Then
                TargetView = OraToMySQLView(OriginalView)
            ElseIf DDB_Renamed = "ORACLE" Then
                ' An Oracle target gets the text unchanged.
                TargetView = OriginalView
            ElseIf DDB_Renamed = "MSSQL" Then
                TargetView = OraToMSSQLView(OriginalView)
            End If
            ShowSrcTgtViewText(OriginalView, TargetView)
            DLCounter += 1
            If DLEdition = "T" And DLCounter >= 5 Then
                Dim MessBox As String = "Reached Trial Edition Limit of 5. Trial Edition process only 5 Views" & vbCrLf & "Please purchase Full Version to remove this limit"
                ShowSrcTgtViewText(MessBox, MessBox)
                Exit For
            End If
        Next

        If SRdr IsNot Nothing Then
            If SRdr.IsClosed = False Then SRdr.Close()
        End If

        If SDL IsNot Nothing Then
            SDL.CloseConnection()
            SDL = Nothing
        End If

    End Sub
    Sub ConvertMySQLViewsSQLDump()
        Dim SDL As New DLClass
        Dim SRdr As IDataReader
        Dim SqlStr As String = ""
        Dim OriginalView As String = ""
        Dim TargetView As String = ""

        SDL.OpenConnection(SConn, SConnType, "")
        For i As Integer = 0 To UBound(STabs)
            My.Application.DoEvents()
            If CancelSession = True Then Exit For
            ' Backticks in the name are doubled for the quoted identifier. SHOW CREATE VIEW
            ' returns the name in column 0 and the statement in column 1.
            SqlStr = "SHOW CREATE VIEW `" & Replace(STabs(i).TableName, "`", "``") & "`"
            SRdr = SDL.GetReader(SqlStr)
            SRdr.Read()
            OriginalView = SRdr(1).ToString
            ' The statement can carry options such as ALGORITHM, DEFINER and SQL SECURITY between
            ' CREATE and VIEW. Cutting through the word VIEW and putting back "CREATE VIEW "
            ' leaves a plain statement for display and conversion.
            OriginalView = ChopMySQLExtras(OriginalView)
            OriginalView = "CREATE VIEW " & OriginalView
            SRdr.Close()
            SRdr.Dispose()
            If DDB_Renamed = "MySQL" Then
                TargetView = OriginalView
            ElseIf DDB_Renamed = "ORACLE" Then
                TargetView = MysqlToOracleView(OriginalView)
            ElseIf DDB_Renamed = "MSSQL" Then
                TargetView = MysqlToMSSQLView(OriginalView)
            End If
            ShowSrcTgtViewText(OriginalView, TargetView)
            DLCounter += 1
            If DLEdition = "T" And DLCounter >= 5 Then
                Dim MessBox As String = "Reached Trial Edition Limit of 5. Trial Edition process only 5 Views" & vbCrLf & "Please purchase Full Version to remove this limit"
                ShowSrcTgtViewText(MessBox, MessBox)
                Exit For
            End If
        Next

        If SRdr IsNot Nothing Then
            If SRdr.IsClosed = False Then SRdr.Close()
        End If

        If SDL IsNot Nothing Then
            SDL.CloseConnection()
            SDL = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Sorts an error by its text. An "already exist" message is logged alone. A missing table or
    ''' view on the first try is logged with a note that it will be retried. Anything else, or a
    ''' missing object on the second try, logs the source, the attempted conversion and the error
    ''' for manual editing.
    ''' </summary>
    Private Sub ShowErrMessage(ByVal ErrMessage As String, ByVal SrcViewTxt As String, ByVal ConvertedViewTxt As String, ByVal SecondTry As Boolean)
        If InStr(ErrMessage, "already exist") > 0 Then
            SetViewsLogTxt("T", vbCrLf & ErrMessage)
            SetViewsLogTxt("L", "")
        ElseIf (InStr(ErrMessage, "doesn't exist") > 0 Or InStr(ErrMessage, "does not exist") > 0 Or InStr(ErrMessage, "Invalid object name") > 0) And SecondTry = False Then
            SetViewsLogTxt("T", vbCrLf & ErrMessage)
            SetViewsLogTxt("T", vbCrLf & "The dependent Table / Views doesn't exist. Will try to create it again.")
            SetViewsLogTxt("L", "")
        Else
            SetViewsLogTxt("T", vbCrLf & "Not able to convert the following " & SDB & " view")
            SetViewsLogTxt("CT", vbCrLf & SrcViewTxt)
            SetViewsLogTxt("T", vbCrLf)
            SetViewsLogTxt("T", vbCrLf & "Data Loader tried to convert it to " & DDB_Renamed & " as following")
            SetViewsLogTxt("CT", vbCrLf & vbCrLf & ConvertedViewTxt)
            SetViewsLogTxt("T", vbCrLf & "Error Encountered" & vbCrLf & ErrMessage)
            SetViewsLogTxt("T", vbCrLf & "Please edit the above code and execute it manually")
            SetViewsLogTxt("L", "")
        End If

    End Sub
    Public Sub SetViewsLogTxt(ByVal TextMode As String, ByVal Msg As String)
        Exit Sub
        Resume Next
    End Sub

    ''' <summary>
    ''' Makes MDIForm1 the container and shows it, so building this form also brings up the main
    ''' window.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()

    End Sub
    ''' <summary>
    ''' Returns the text after the first "VIEW" that follows the first "CREATE", found without
    ''' regard to case. If either word is missing, the text comes back unchanged. For example,
    ''' "CREATE DEFINER=`u`@`h` VIEW `v` AS select 1" yields " `v` AS select 1", keeping the leading
    ''' space. Cr2 &gt; Cr1 always holds when Cr2 &gt; 0, because the search starts after Cr1.
    ''' Passing Len(Txt) as the length is enough to reach the end.
    ''' </summary>
    Function ChopMySQLExtras(ByVal Txt As String) As String
        Dim SmallTxt As String = Txt
        Dim Cr1 As Integer = 0
        Dim Cr2 As Integer = 0

        Cr1 = InStr(Txt.ToUpper, "CREATE")
        If Cr1 > 0 Then
            Cr2 = InStr(Cr1 + 1, Txt.ToUpper, "VIEW")
        End If
        If Cr2 > 0 And Cr2 > Cr1 Then
            SmallTxt = Mid(Txt, Cr2 + 4, Len(Txt))
        End If

        Return SmallTxt
    End Function

    ''' <summary>
    ''' Centers the form again each time it is activated.
    ''' </summary>
    Private Sub StartConvertViewsSQLDump_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' While a run is going, closing is refused and the cancel prompt shown instead. After a run,
    ''' unsaved converted text prompts Yes/No/Cancel. Yes runs the save, and if that dialog is
    ''' dismissed the button stays enabled, so the close is stopped. Before any run, a plain
    ''' confirmation is asked. Each allowed close also closes ConvertViewsFrm and shows NavForm.
    ''' </summary>
    Private Sub StartConvertViewsSQLDump_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If CNCLButt.Enabled = True Then
            e.Cancel = True
            CnclButt_Click(sender, e)
        ElseIf FinishButt.Enabled = True Then
            Dim AnsWe As Integer = 0
            If TgtTxtBox.TextLength > 0 And SaveTgtButton.Enabled = True Then
                AnsWe = MsgBox("Do you want to save the Converted Views Text before closing?", MsgBoxStyle.YesNoCancel)
                If AnsWe = MsgBoxResult.Yes Then
                    SaveTgtButton_Click(sender, e)
                    If SaveTgtButton.Enabled = True Then
                        e.Cancel = True
                        Exit Sub
                    End If
                ElseIf AnsWe = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            Me.WindowState = FormWindowState.Normal
            ConvertViewsFrm.Close()
            NavForm.Show()
        Else
            Dim AnsWhat As MsgBoxResult = MsgBox("Are you sure you want to close?", MsgBoxStyle.YesNo)
            If AnsWhat = MsgBoxResult.Yes Then
                Me.WindowState = FormWindowState.Normal
                ConvertViewsFrm.Close()
                NavForm.Show()
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Labels name the source and target databases. Label2 sits right-aligned beside the save
    ''' button: for a form width of 1000, a label of 200 and a button of 80, Left = 1000 - 200 - 80
    ''' - 15 = 705.
    ''' </summary>
    Private Sub StartConvertViewsSQLDump_Load(sender As Object, e As EventArgs) Handles Me.Load
        objScrollSync.ScrollBarToSync = ScrollBars.Vertical
        objScrollSync.AddControl(SrcTxtBox)
        objScrollSync.AddControl(TgtTxtBox)
        Label1.Text = "Source " & SDB & " Views Text"
        Label2.Text = "Converted " & DDB_Renamed & " Views Text"
        Me.Label2.Left = Me.Width - Me.Label2.Width - Me.SaveTgtButton.Width - 15
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Asks for the source file, then the target file. The three buttons turn off only when both
    ''' are saved; dismissing either dialog leaves all of them on.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveAllButton.Click
        Dim SrcSaved As Boolean = False
        Dim TgtSaved As Boolean = False

        SaveFileDialog1.Filter = "*.sql|*.sql|*.txt|*.txt|All Files (*.*)|*.*"
        SaveFileDialog1.Title = "Save " & SDB & " Source Views Text"
        SaveFileDialog1.FileName = SrcFileName
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            IO.File.WriteAllText(SaveFileDialog1.FileName, SrcTxtBox.Text)
            SrcFileName = SaveFileDialog1.FileName
            SrcSaved = True
        End If

        SaveFileDialog1.Title = "Save Converted " & DDB_Renamed & " Views Text"
        SaveFileDialog1.FileName = TgtFileName
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            IO.File.WriteAllText(SaveFileDialog1.FileName, TgtTxtBox.Text)
            TgtFileName = SaveFileDialog1.FileName
            TgtSaved = True
        End If

        If SrcSaved And TgtSaved Then
            SaveAllButton.Enabled = False
            SaveSrcButton.Enabled = False
            SaveTgtButton.Enabled = False
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both panes step by the same 0.1 so they stay at one zoom. ZoomFactor accepts only values
        ' between 1/64 and 64, so the step is not taken below that.
        If TgtTxtBox.ZoomFactor - 0.1 <= 1 / 64 Then Exit Sub
        TgtTxtBox.ZoomFactor = TgtTxtBox.ZoomFactor - 0.1
        SrcTxtBox.ZoomFactor = SrcTxtBox.ZoomFactor - 0.1
    End Sub

    ''' <summary>
    ''' Both panes step up by the same 0.1 so their zoom stays equal.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TgtTxtBox.ZoomFactor = TgtTxtBox.ZoomFactor + 0.1
        SrcTxtBox.ZoomFactor = SrcTxtBox.ZoomFactor + 0.1
    End Sub

    ''' <summary>
    ''' Turns its own button off, and Save All too when the target pane is already saved.
    ''' </summary>
    Private Sub SaveSrcButton_Click(sender As Object, e As EventArgs) Handles SaveSrcButton.Click
        SaveFileDialog1.Filter = "*.sql|*.sql|*.txt|*.txt|All Files (*.*)|*.*"
        SaveFileDialog1.Title = "Save " & SDB & " Source Views Text"
        SaveFileDialog1.FileName = SrcFileName
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            IO.File.WriteAllText(SaveFileDialog1.FileName, SrcTxtBox.Text)
            SrcFileName = SaveFileDialog1.FileName
            SaveSrcButton.Enabled = False
            If SaveTgtButton.Enabled = False Then SaveAllButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns its own button off, and Save All too when the source pane is already saved.
    ''' FormClosing reads this button's Enabled state to learn whether the save went through.
    ''' </summary>
    Private Sub SaveTgtButton_Click(sender As Object, e As EventArgs) Handles SaveTgtButton.Click
        SaveFileDialog1.Filter = "*.sql|*.sql|*.txt|*.txt|All Files (*.*)|*.*"
        SaveFileDialog1.Title = "Save Converted " & DDB_Renamed & " Views Text"
        SaveFileDialog1.FileName = TgtFileName
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            IO.File.WriteAllText(SaveFileDialog1.FileName, TgtTxtBox.Text)
            TgtFileName = SaveFileDialog1.FileName
            SaveTgtButton.Enabled = False
            If SaveSrcButton.Enabled = False Then SaveAllButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any change, including the appends during a run, makes the pane savable again.
    ''' </summary>
    Private Sub SrcTxtBox_TextChanged(sender As Object, e As EventArgs) Handles SrcTxtBox.TextChanged
        If SaveSrcButton.Enabled = False Then
            SaveSrcButton.Enabled = True
            SaveAllButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any change, including the appends during a run, makes the pane savable again.
    ''' </summary>
    Private Sub TgtTxtBox_TextChanged(sender As Object, e As EventArgs) Handles TgtTxtBox.TextChanged
        If SaveTgtButton.Enabled = False Then
            SaveTgtButton.Enabled = True
            SaveAllButton.Enabled = True
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Uses the same alignment formula as Load. Errors while placing the label are ignored.
    ''' </summary>
    Private Sub StartConvertViewsSQLDump_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Me.Label2.Left = Me.Width - Me.Label2.Width - Me.SaveTgtButton.Width - 15
    End Sub
End Class
