' Runs the view conversion screen. A Start click copies each view listed in STabs from the source
' database to the destination: it reads the view's definition, translates it when the two dialects
' differ, and executes the result as a CREATE statement. There is one routine per source type,
' chosen by SDB, and each makes two passes. The first pass tries every view and flags those that
' failed because a referenced object did not exist yet; the second retries only the flagged ones,
' so a view that depends on one later in the list can still be created. Progress and errors go to
' LogTxt through SetViewsLogTxt, and ShowErrMessage decides how much of a failure to report. The
' work runs on the UI thread, with DoEvents between views so Cancel can set the shared
' CancelSession flag, and FormClosing reads the Cancel and Finish button states to tell whether a
' run is active or finished.
Partial Class StartConvertViews

    Private StartTime As DateTime
    Private EndTime As DateTime
    Private SessionFlag As Boolean
    ''' <summary>
    ''' Path of the last successful log save. It stays empty until a save happens, and FormClosing
    ''' only offers to save while it is still empty.
    ''' </summary>
    Private LogFileName As String = ""

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = MDIForm1
        ' The parent is shown so the child form attached on the line above has a visible MDI
        ' container to appear in.
        MDIForm1.Show()

    End Sub

    '''CnclButt_Click : Asks the user whether to stop converting views and flags the cancellation
    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click

        ' DefaultButton2 makes No the default, so pressing Enter does not stop the run by
        ' accident. A Yes only sets flags; the conversion loops notice CancelSession at their next
        ' DoEvents check, so the view being created at that moment still finishes.
        If MsgBox("Are you sure to cancel Converting", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2,
                  "Cancel Loading") = MsgBoxResult.Yes Then
            CancelSession = True
            CancelTable = True
            ' Disabled so a confirmed cancel is not asked again; FormClosing also reads this
            ' button's state to decide whether a run is still active.
            CNCLButt.Enabled = False
        End If

    End Sub

    '''FINISHBUTT_Click : Closes the form when user clicks Finish
    Private Sub FINISHBUTT_Click(sender As Object, e As EventArgs) Handles FinishButt.Click

        ' By the time Finish is clickable, StartViewsConversion has disabled Cancel, so the close
        ' goes through FormClosing's save-the-log path.
        Me.Close()

    End Sub

    '''StartButton_Click : When user clicks start button, this routine calls the conversion starting function
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click

        ' Enabled before the run so the user can stop it and so FormClosing treats the form as
        ' busy. StartViewsConversion runs on the UI thread and returns only when all views are
        ' processed or a confirmed Cancel stops it before the next view.
        CNCLButt.Enabled = True
        StartViewsConversion()

    End Sub

    '''StartViewsConversion : Displays start and end time, setting the variables for conversion 
    '''and if SDB is MSSQL then it calls ConvertMSSQLViews or if SDB is ORACLE then it calls ConvertOracleViews' 
    '''and if SDB is MySQL then it calls ConvertMySQLViews and then gives the Finished Conversion Message' 
    Public Sub StartViewsConversion()

        Dim SessionComplete As Boolean = False
        Dim ViewsConverted As Integer = 0
        Dim SecondTryMode As Boolean = False
        Dim RemoveDB As Boolean = False

        'Initilaizing Cancel Conversion Variable
        CancelSession = False
        ' Both flags are reset so a cancel confirmed in an earlier run does not stop this run at
        ' its first check.
        CancelTable = False

        StartTime = Now()
        SetViewsLogTxt("TB", "Started Views Conversion at :" & Now)
        SetViewsLogTxt("L", "")
        ' Lets the form paint the start message before the synchronous conversion below holds the
        ' UI thread.
        My.Application.DoEvents()

        'Calling Appropriate Function for Converting views as per Source DB
        If SDB = "MSSQL" Then
            ' SDB must equal one of these exact strings, letter case included. Any other value
            ' runs no conversion, but the finish steps below still run.
            ConvertMSSQLViews()
        ElseIf SDB = "ORACLE" Then
            ConvertOracleViews()
        ElseIf SDB = "MySQL" Then
            ConvertMySQLViews()
        End If

        'Disabling Cancel Button and Enabling Finish Button
        CNCLButt.Enabled = False
        ' With Finish enabled and Cancel disabled, FormClosing offers to save the log instead of
        ' turning the close into a cancel prompt.
        FinishButt.Enabled = True

        'Writing Finished Time
        SetViewsLogTxt("TB", vbCrLf & "Finished Views Conversion at :" & Now)
        SetViewsLogTxt("L", "")

    End Sub

    '''ConvertMSSQLViews : Convert MSSQL views to appropriate destination DB
    Public Sub ConvertMSSQLViews()

        ' MR starts as Nothing and is reused for every view's lookup; CloseAll closes it only if
        ' one was opened and is still open.
        Dim MR As System.Data.IDataReader               'Module Reader
        Dim SLoadEx As New DLClass                      'Source Database
        Dim STSql As String = ""                        'Schema Table Sql
        Dim SrcView As String = ""                      'Generated Script of Source View
        Dim TgtView As String = ""                      'Generated Script of Target View
        Dim ViewSuccesful() As Boolean                  'Whether Destination View is Succesfully Created or not
        Dim ViewsCreated As Integer = 0                 'Numer of Views Created
        ' DumpMap holds the destination connection and SLoadEx the source one. Both stay open
        ' across both passes and are closed only at CloseAll.
        Dim DumpMap As New DLClass

        'Connecting to Destination Database
        DumpMap.OpenConnection(DConn, DConnType, "")

        'Matrix of Views Created to be maintained for error handling
        ReDim ViewSuccesful(UBound(STabs))

        'Connecting to Source Database
        SLoadEx.OpenConnection(SConn, SConnType, "")

        ' First pass: every entry of STabs is tried once, in order. A flag is set True when the
        ' view's definition is read and set False only when creation fails with the destination's
        ' missing-object wording, so the retry pass covers just the views that depended on
        ' something not yet created.
        For jCtr As Integer = 0 To UBound(STabs)

            ' Lets a pending Cancel click be handled, then stops before the next view if it was
            ' confirmed.
            My.Application.DoEvents()
            ' Jumping to CloseAll also skips the retry pass.
            If CancelSession = True Then GoTo CloseAll

            'Reading DDL of the View
            STSql = "select object_definition(object_id),name from sys.objects where type='v' and lower(name)=lower('" & Replace(STabs(jCtr).TableName, "'", "''") & "')"
            ' The name is compared lower-cased on both sides, and single quotes are doubled so it
            ' stays inside the SQL literal; for example, O'Hara_v becomes 'O''Hara_v'.
            ' object_definition returns the whole CREATE VIEW statement, so no header is added
            ' here as the Oracle and MySQL routines do.
            MR = SLoadEx.GetReader(STSql)
            MR.Read()

            ViewSuccesful(jCtr) = True
            ' Column 0 is the definition text; the name in column 1 is not used.
            SrcView = MR(0).ToString()
            MR.Close()

            If DDB_Renamed = "MySQL" Then

                TgtView = MSSQL_To_MySQLView.MSSQLToMySQLView(SrcView)
                ' The overwrite option replaces only the first CREATE VIEW, matched in any case.
                ' For example, create view dbo.v as ... becomes CREATE OR REPLACE VIEW dbo.v as
                ' ..., and later occurrences in the body are left alone.
                If OverWriteChkBox.Checked = True Then TgtView = Replace(TgtView, "CREATE VIEW", "CREATE OR REPLACE VIEW", 1, 1, vbTextCompare)
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)
                'Creating the View in the Destination DB
                Dim DbCmd As Common.DbCommand = DumpMap.GetCommand(TgtView)

                Try
                    DbCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ' False marks this as the first try, so ShowErrMessage reports a
                    ' missing-object error briefly as a deferral instead of printing the full
                    ' failure report.
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    ' This is the MySQL wording for a missing table. Only this error queues the
                    ' view for the retry pass; any other failure is final.
                    If InStr(ex.Message, "doesn't exist") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If

                End Try
                DbCmd.Dispose()

            ElseIf DDB_Renamed = "ORACLE" Then

                TgtView = MSSQL_To_Oracle_View.MSSQLToORAView(SrcView)
                If OverWriteChkBox.Checked = True Then TgtView = Replace(TgtView, "CREATE VIEW", "CREATE OR REPLACE VIEW", 1, 1, vbTextCompare)
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim OraCmd As Oracle.DataAccess.Client.OracleCommand = DumpMap.GetCommand(TgtView)

                Try
                    OraCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    ' Oracle words a missing object differently from MySQL, so each destination
                    ' branch tests its own phrase, the same phrases ShowErrMessage looks for.
                    If InStr(ex.Message, "does not exist") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                OraCmd.Dispose()

            ElseIf DDB_Renamed = "MSSQL" Then

                ' Same dialect on both sides, so the definition is executed as read; the overwrite
                ' option is not applied in this branch.
                TgtView = SrcView
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim cDbCmd As System.Data.IDbCommand = DumpMap.GetCommand(TgtView)

                Try
                    cDbCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    ' SQL Server reports a missing referenced object as Invalid object name.
                    If InStr(ex.Message, "Invalid object name") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                cDbCmd.Dispose()

            End If

            ' The count rises for every view attempted, whether it failed or not. When DLEdition
            ' is T, the fifth attempt ends the method through CloseAll and the retry pass is
            ' skipped; with 8 views listed, views 6 to 8 are never tried.
            ViewsCreated = ViewsCreated + 1
            If DLEdition = "T" And ViewsCreated >= 5 Then
                SetViewsLogTxt("TB", vbCrLf & vbCrLf & "Reached Trial Edition Limit of 5. Trial Edition Converts only 5 Views" & vbCrLf & "Please purchase full version to remove this limit")
                GoTo CloseAll
            End If
        Next

        ' Writes the retry heading only once, and only if at least one flag is False; Exit For
        ' stops at the first hit.
        For nCtr As Integer = 0 To UBound(ViewSuccesful)
            If ViewSuccesful(nCtr) = False Then
                SetViewsLogTxt("L", vbCrLf & vbCrLf)
                SetViewsLogTxt("T", vbCrLf & "Trying to create dependent Views Again")
                SetViewsLogTxt("L", vbCrLf)
                Exit For
            End If
        Next

        ' Retry pass. It is reached only after the first pass has visited every entry, because
        ' cancel and the trial limit jump past it, so every flag has been set by now. Each flagged
        ' view is retried once, in list order, so a view that depends on a failed view later in
        ' the list is retried before that view.
        For nCtr As Integer = 0 To UBound(STabs)
            If ViewSuccesful(nCtr) = False Then

                My.Application.DoEvents()
                If CancelSession = True Then GoTo CloseAll

                ' The definition is read again from the source instead of being kept from the
                ' first pass.
                STSql = "select object_definition(object_id),name from sys.objects where type='v' and lower(name)=lower('" & Replace(STabs(nCtr).TableName, "'", "''") & "')"
                MR = SLoadEx.GetReader(STSql)
                MR.Read()

                SrcView = MR(0).ToString()
                MR.Close()

                If DDB_Renamed = "MySQL" Then

                    TgtView = MSSQL_To_MySQLView.MSSQLToMySQLView(SrcView)
                    If OverWriteChkBox.Checked = True Then TgtView = Replace(TgtView, "CREATE VIEW", "CREATE OR REPLACE VIEW", 1, 1, vbTextCompare)
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View " & STabs(nCtr).TableName)

                    Dim DbCmd As Common.DbCommand = DumpMap.GetCommand(TgtView)
                    Try
                        DbCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")
                        ViewSuccesful(nCtr) = True
                    Catch ex As Exception
                        ' True marks the retry, so any error, including a missing object, gets the
                        ' full report with source and converted text, because no further attempt
                        ' follows.
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    DbCmd.Dispose()

                ElseIf DDB_Renamed = "ORACLE" Then

                    TgtView = MSSQL_To_Oracle_View.MSSQLToORAView(SrcView)
                    If OverWriteChkBox.Checked = True Then TgtView = Replace(TgtView, "CREATE VIEW", "CREATE OR REPLACE VIEW", 1, 1, vbTextCompare)
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim OraCmd As Oracle.DataAccess.Client.OracleCommand = DumpMap.GetCommand(TgtView)
                    Try
                        OraCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")

                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    OraCmd.Dispose()

                ElseIf DDB_Renamed = "MSSQL" Then

                    TgtView = SrcView
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim cDbCmd As System.Data.IDbCommand = DumpMap.GetCommand(TgtView)

                    Try
                        cDbCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")
                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    cDbCmd.Dispose()

                End If
            End If
        Next

' Reached on normal completion and by the cancel and trial-limit jumps, so the connections are
' closed on each of those paths.
CloseAll:
        'Closing the Open Reader
        If MR IsNot Nothing Then
            ' Each view's reader is normally closed right after its definition is read, so the
            ' IsClosed check keeps it from being closed a second time.
            If MR.IsClosed = False Then MR.Close()
        End If
        'Closing SourceDB and DumpDB Connection
        If SLoadEx IsNot Nothing Then SLoadEx.CloseConnection() : SLoadEx = Nothing

        If DumpMap IsNot Nothing Then DumpMap.CloseConnection() : DumpMap = Nothing

    End Sub

    '''ConvertOracleViews : Convert Oracle views to appropriate destination DB
    Public Sub ConvertOracleViews()

        Dim MR As System.Data.IDataReader               'Module Reader
        Dim SLoadEx As New DLClass                      'Source Database
        Dim STSql As String = ""                        'Schema Table Sql
        Dim SrcView As String = ""                      'Generated Script of Source View
        Dim TgtView As String = ""                      'Generated Script of Target View
        Dim ViewSuccesful() As Boolean                  'Whether Destination View is Succesfully Created or not
        Dim ViewsCreated As Integer = 0                 'Numer of Views Created
        Dim DumpMap As New DLClass

        'Connecting to Destination Database
        DumpMap.OpenConnection(DConn, DConnType, "")

        'Matrix of Views Created to be maintained for error handling
        ReDim ViewSuccesful(UBound(STabs))

        'Connecting to Source Database
        SLoadEx.OpenConnection(SConn, SConnType, "")

        ' Same two-pass scheme as ConvertMSSQLViews, with the definition read from Oracle's data
        ' dictionary.
        For jCtr As Integer = 0 To UBound(STabs)

            My.Application.DoEvents()
            If CancelSession = True Then GoTo CloseAll

            'Reading DDL of the View
            STSql = "select text from all_views where lower(view_name)=lower('" & Replace(STabs(jCtr).TableName, "'", "''") & "') and lower(owner)=lower('" & Replace(STabs(jCtr).OwnName, "'", "''") & "')"
            ' all_views is filtered by both view name and owner, compared lower-cased, with the
            ' owner taken from the STabs entry, so a view with the same name in another schema is
            ' not picked up.
            MR = SLoadEx.GetReader(STSql)
            MR.Read()

            ViewSuccesful(jCtr) = True
            ' all_views.text holds only the query, so the header is built here from the listed
            ' name, and the overwrite choice goes into the source text itself. Example: TableName
            ' EMP_V, text select ename from emp, box checked gives CREATE OR REPLACE VIEW EMP_V AS
            ' select ename from emp.
            SrcView = IIf(OverWriteChkBox.Checked, "CREATE OR REPLACE VIEW ", "CREATE VIEW ") & STabs(jCtr).TableName & " AS " & MR(0).ToString()
            MR.Close()

            If DDB_Renamed = "MySQL" Then

                ' The translator receives the Oracle-style header built above, including OR
                ' REPLACE when that option is chosen.
                TgtView = Ora_to_MySQL_View.OraToMySQLView(SrcView)
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim DbCmd As Common.DbCommand = DumpMap.GetCommand(TgtView)

                Try
                    DbCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    If InStr(ex.Message, "doesn't exist") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If

                End Try
                DbCmd.Dispose()

            ElseIf DDB_Renamed = "ORACLE" Then

                ' Oracle to Oracle executes the rebuilt statement unchanged.
                TgtView = SrcView
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim OraCmd As Oracle.DataAccess.Client.OracleCommand = DumpMap.GetCommand(TgtView)

                Try
                    OraCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")

                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    If InStr(ex.Message, "does not exist") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                OraCmd.Dispose()

            ElseIf DDB_Renamed = "MSSQL" Then

                TgtView = Ora_To_MSSQLView.OraToMSSQLView(SrcView)
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim cDbCmd As System.Data.IDbCommand = DumpMap.GetCommand(TgtView)

                Try
                    cDbCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    If InStr(ex.Message, "Invalid object name") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                cDbCmd.Dispose()

            End If

            ViewsCreated = ViewsCreated + 1
            ' Same trial cutoff as in the MSSQL routine: every attempted view counts, and reaching
            ' the limit skips the retry pass.
            If DLEdition = "T" And ViewsCreated >= 5 Then
                SetViewsLogTxt("TB", vbCrLf & vbCrLf & "Reached Trial Edition Limit of 5. Trial Edition Process only 5 Views" & vbCrLf & "Please purchase full version to remove this limit")
                GoTo CloseAll
            End If
        Next

        For nCtr As Integer = 0 To UBound(ViewSuccesful)
            If ViewSuccesful(nCtr) = False Then
                SetViewsLogTxt("L", vbCrLf & vbCrLf)
                SetViewsLogTxt("T", vbCrLf & "Trying to create dependent Views Again")
                SetViewsLogTxt("L", vbCrLf)
                Exit For
            End If
        Next

        ' Retry pass. The header is rebuilt from the overwrite box as it stands now, so the
        ' checkbox is read again for each retried view.
        For nCtr As Integer = 0 To UBound(STabs)

            If ViewSuccesful(nCtr) = False Then

                My.Application.DoEvents()
                If CancelSession = True Then GoTo CloseAll

                'Reading DDL of the View
                STSql = "select text from all_views where lower(view_name)=lower('" & Replace(STabs(nCtr).TableName, "'", "''") & "') and lower(owner)=lower('" & Replace(STabs(nCtr).OwnName, "'", "''") & "')"
                MR = SLoadEx.GetReader(STSql)
                MR.Read()

                SrcView = IIf(OverWriteChkBox.Checked, "CREATE OR REPLACE VIEW ", "CREATE VIEW ") & STabs(nCtr).TableName & " AS " & MR(0).ToString()
                MR.Close()

                If DDB_Renamed = "MySQL" Then

                    TgtView = Ora_to_MySQL_View.OraToMySQLView(SrcView)
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim DbCmd As Common.DbCommand = DumpMap.GetCommand(TgtView)

                    Try
                        DbCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")
                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    DbCmd.Dispose()

                ElseIf DDB_Renamed = "ORACLE" Then

                    TgtView = SrcView
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim OraCmd As Oracle.DataAccess.Client.OracleCommand = DumpMap.GetCommand(TgtView)

                    Try
                        OraCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")

                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    OraCmd.Dispose()

                ElseIf DDB_Renamed = "MSSQL" Then

                    TgtView = Ora_To_MSSQLView.OraToMSSQLView(SrcView)
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim cDbCmd As System.Data.IDbCommand = DumpMap.GetCommand(TgtView)

                    Try
                        cDbCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")
                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    cDbCmd.Dispose()

                End If
            End If

        Next

' Cleanup shared by normal completion, cancel and the trial limit.
CloseAll:
        'Closing the Open Reader
        If MR IsNot Nothing Then
            If MR.IsClosed = False Then MR.Close()
        End If
        'Closing SourceDB and DumpDB Connection
        If SLoadEx IsNot Nothing Then SLoadEx.CloseConnection() : SLoadEx = Nothing

        If DumpMap IsNot Nothing Then DumpMap.CloseConnection() : DumpMap = Nothing

    End Sub

    '''ConvertMySQLViews : Convert MySQL views to appropriate destination DB
    Public Sub ConvertMySQLViews()

        Dim MR As System.Data.IDataReader               'Module Reader
        Dim SLoadEx As New DLClass                      'Source Database
        Dim STSql As String = ""                        'Schema Table Sql
        Dim SrcView As String = ""                      'Generated Script of Source View
        Dim TgtView As String = ""                      'Generated Script of Target View
        Dim ViewSuccesful() As Boolean                  'Whether Destination View is Succesfully Created or not
        Dim ViewsCreated As Integer = 0                 'Numer of Views Created
        Dim DumpMap As New DLClass

        'Connecting to Destination Database
        DumpMap.OpenConnection(DConn, DConnType, "")

        'Matrix of Views Created to be maintained for error handling
        ReDim ViewSuccesful(UBound(STabs))

        'Connecting to Source Database
        SLoadEx.OpenConnection(SConn, SConnType, "")

        For jCtr As Integer = 0 To UBound(STabs)

            My.Application.DoEvents()
            If CancelSession = True Then GoTo CloseAll

            'Reading DDL of the View
            STSql = "SHOW CREATE VIEW `" & Replace(STabs(jCtr).TableName, "`", "``") & "`"
            ' Backticks in the name are doubled so it stays a single quoted identifier; for
            ' example, a`b becomes `a``b`. No schema is given, so the view is looked up in the
            ' source connection's current database.
            MR = SLoadEx.GetReader(STSql)
            MR.Read()

            ViewSuccesful(jCtr) = True
            ' SHOW CREATE VIEW returns the view name in column 0 and the full CREATE statement in
            ' column 1.
            SrcView = MR(1).ToString()
            ' ChopMySQLExtras drops everything up to and including the first VIEW keyword, which
            ' removes options such as ALGORITHM and DEFINER. The header is then rebuilt below in
            ' the form the overwrite box asks for.
            SrcView = ChopMySQLExtras(SrcView)

            If OverWriteChkBox.Checked = True Then
                SrcView = "CREATE OR REPLACE VIEW " & SrcView
            Else
                SrcView = "CREATE VIEW " & SrcView
            End If

            MR.Close()
            MR.Dispose()

            If DDB_Renamed = "MySQL" Then

                ' MySQL to MySQL executes the rebuilt statement, which no longer carries the
                ' stripped options.
                TgtView = SrcView
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim DbCmd As Common.DbCommand = DumpMap.GetCommand(TgtView)

                Try
                    DbCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    If InStr(ex.Message, "doesn't exist") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                DbCmd.Dispose()

            ElseIf DDB_Renamed = "ORACLE" Then

                ' The translator gets the rebuilt MySQL header, not the raw SHOW CREATE VIEW
                ' output.
                TgtView = mysql_to_oracle_view.MysqlToOracleView(SrcView)
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim OraCmd As Oracle.DataAccess.Client.OracleCommand = DumpMap.GetCommand(TgtView)

                Try
                    OraCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")

                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    If InStr(ex.Message, "does not exist") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                OraCmd.Dispose()

            ElseIf DDB_Renamed = "MSSQL" Then

                TgtView = mysql_to_mssql_view.MysqlToMSSQLView(SrcView)
                SetViewsLogTxt("L", "")
                SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(jCtr).TableName)

                'Creating the View in the Destination DB
                Dim cDbCmd As System.Data.IDbCommand = DumpMap.GetCommand(TgtView)

                Try
                    cDbCmd.ExecuteNonQuery()
                    SetViewsLogTxt("T", vbCrLf & "View " & STabs(jCtr).TableName & " Created Successfully")
                Catch ex As Exception
                    ShowErrMessage(ex.Message, SrcView, TgtView, False)

                    If InStr(ex.Message, "Invalid object name") > 0 Then
                        ViewSuccesful(jCtr) = False
                    End If
                End Try
                cDbCmd.Dispose()

            End If

            ViewsCreated = ViewsCreated + 1
            ' Same trial cutoff as in the other two routines, counted per attempted view.
            If DLEdition = "T" And ViewsCreated >= 5 Then
                SetViewsLogTxt("TB", vbCrLf & vbCrLf & "Reached Trial Edition Limit of 5. Trial Edition Process only 5 Views" & vbCrLf & "Please purchase full version to remove this limit")
                GoTo CloseAll
            End If
        Next

        For nCtr As Integer = 0 To UBound(ViewSuccesful)
            If ViewSuccesful(nCtr) = False Then
                SetViewsLogTxt("L", vbCrLf & vbCrLf)
                SetViewsLogTxt("T", vbCrLf & "Trying to create dependent Views Again")
                SetViewsLogTxt("L", vbCrLf)
                Exit For
            End If
        Next

        ' Retry pass. It repeats the read, strip and rebuild steps for each flagged view before
        ' executing it again.
        For nCtr As Integer = 0 To UBound(STabs)

            If ViewSuccesful(nCtr) = False Then

                My.Application.DoEvents()
                If CancelSession = True Then GoTo CloseAll

                'Reading DDL of the View
                STSql = "SHOW CREATE VIEW `" & Replace(STabs(nCtr).TableName, "`", "``") & "`"
                MR = SLoadEx.GetReader(STSql)
                MR.Read()

                SrcView = MR(1).ToString()
                SrcView = ChopMySQLExtras(SrcView)
                If OverWriteChkBox.Checked = True Then
                    SrcView = "CREATE OR REPLACE VIEW " & SrcView
                Else
                    SrcView = "CREATE VIEW " & SrcView
                End If

                MR.Close()
                MR.Dispose()

                If DDB_Renamed = "MySQL" Then

                    TgtView = SrcView
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim DbCmd As Common.DbCommand = DumpMap.GetCommand(TgtView)

                    Try
                        DbCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")
                        ViewSuccesful(nCtr) = True
                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    DbCmd.Dispose()

                ElseIf DDB_Renamed = "ORACLE" Then

                    TgtView = mysql_to_oracle_view.MysqlToOracleView(SrcView)
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim OraCmd As Oracle.DataAccess.Client.OracleCommand = DumpMap.GetCommand(TgtView)

                    Try
                        OraCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")

                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    OraCmd.Dispose()

                ElseIf DDB_Renamed = "MSSQL" Then

                    TgtView = mysql_to_mssql_view.MysqlToMSSQLView(SrcView)
                    SetViewsLogTxt("L", "")
                    SetViewsLogTxt("T", vbCrLf & "Converting View: " & STabs(nCtr).TableName)

                    'Creating the View in the Destination DB
                    Dim cDbCmd As System.Data.IDbCommand = DumpMap.GetCommand(TgtView)

                    Try
                        cDbCmd.ExecuteNonQuery()
                        SetViewsLogTxt("T", vbCrLf & "View " & STabs(nCtr).TableName & " Created Successfully")
                    Catch ex As Exception
                        ShowErrMessage(ex.Message, SrcView, TgtView, True)
                    End Try
                    cDbCmd.Dispose()

                End If
            End If
        Next

' Cleanup shared by normal completion, cancel and the trial limit.
CloseAll:
        'Closing the Open Reader
        If MR IsNot Nothing Then
            If MR.IsClosed = False Then MR.Close()
        End If
        'Closing SourceDB and DumpDB Connection
        If SLoadEx IsNot Nothing Then SLoadEx.CloseConnection() : SLoadEx = Nothing

        If DumpMap IsNot Nothing Then DumpMap.CloseConnection() : DumpMap = Nothing

    End Sub

    '''ShowErrMessage : Shows error message when error is encountered in creating views and suggest to create Views Manually and also 
    '''takes care of dependent tables/views which are not yet created
    Private Sub ShowErrMessage(ErrMessage As String, SrcViewTxt As String, ConvertedViewTxt As String, ByVal SecondTry As Boolean)

        ' The phrases tested here match the ones the callers use to set their retry flags. A view
        ' that already exists is logged as a plain message on either pass, without the full
        ' report.
        If InStr(ErrMessage, "already exist") > 0 Then
            SetViewsLogTxt("T", vbCrLf & ErrMessage)
            SetViewsLogTxt("L", "")
        ElseIf (InStr(ErrMessage, "doesn't exist") > 0 Or InStr(ErrMessage, "does not exist") > 0 Or InStr(ErrMessage, "Invalid object name") > 0) And SecondTry = False Then
            ' On the first pass, a missing-object error in any of the three destinations' wordings
            ' is logged as deferred, since the caller has queued the view for the retry pass.
            SetViewsLogTxt("T", vbCrLf & ErrMessage)
            SetViewsLogTxt("T", vbCrLf & "The dependent Table / Views doesn't exist. Will try to create it again.")
            SetViewsLogTxt("L", "")
        Else
            ' Every other case, including a missing object on the retry pass, gets the full
            ' report. It shows the source text and the converted text in Courier New through CT,
            ' then the error, so the statement can be edited and run by hand.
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

    ''' <summary>
    ''' Appends Msg to LogTxt in the style TextMode picks: E adds it in red, TB in bold Arial 8, and
    ''' L adds a separator line and ignores Msg; any other mode adds nothing. The styled branches
    ''' set the selection color or font before AppendText and restore it afterwards, so only the new
    ''' text takes the style.
    ''' </summary>
    Public Sub SetViewsLogTxt(ByVal TextMode As String, ByVal Msg As String)
        'Text Mode is T Normal Text
        'L - Line
        'CT - Coure New Font Text

        On Error GoTo L0

        If TextMode = "E" Then
            Dim OrgColor As Drawing.Color = LogTxt.SelectionColor
            LogTxt.SelectionColor = Drawing.Color.Red
            LogTxt.AppendText(Msg)
            LogTxt.SelectionColor = OrgColor
        ElseIf TextMode = "T" Then
            LogTxt.AppendText(Msg)
        ElseIf TextMode = "CT" Then
            Dim OrgFont As System.Drawing.Font = LogTxt.SelectionFont
            LogTxt.SelectionFont = New System.Drawing.Font("Courier New", 9, System.Drawing.FontStyle.Bold)
            LogTxt.AppendText(Msg)
            LogTxt.SelectionFont = OrgFont

        ElseIf TextMode = "TB" Then
            Dim OrgFont As System.Drawing.Font = LogTxt.SelectionFont
            LogTxt.SelectionFont = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
            LogTxt.AppendText(Msg)
            LogTxt.SelectionFont = OrgFont
        ElseIf TextMode = "L" Then
            LogTxt.AppendText(vbCrLf & "___________________________________________________" & vbCrLf)
        End If

        ' Scrolling after every append keeps the latest entry in view during a long run.
        LogTxt.ScrollToCaret()
        Exit Sub

' Resume Next carries on with the statement after the one that failed, so an error while styling
' or appending never reaches the caller, and the conversion loops keep going.
L0:
        Resume Next

    End Sub

    '''ChopMySQLExtras : For MySQL source the DDL had lot of additonal extra text which were not required by converted DDL, 
    '''so this function removes that additional text
    Public Function ChopMySQLExtras(ByVal Txt As String) As String

        Dim Src As String = Txt
        Dim CurPos As Integer = 0
        Dim NextPos As Integer = 0

        ' Positions are 1-based and found in an upper-cased copy, so any letter case matches; Mid
        ' is then applied to the original text, which keeps the body's case.
        CurPos = InStr(Txt.ToUpper, "CREATE", CompareMethod.Binary)
        If CurPos > 0 Then NextPos = InStr(CurPos + 1, Txt.ToUpper, "VIEW", CompareMethod.Binary)

        ' Example: for CREATE VIEW v AS x, CurPos is 1 and NextPos is 8, so Mid starts at 12 and
        ' returns " v AS x", leading space included; the caller then puts CREATE VIEW or CREATE OR
        ' REPLACE VIEW in front. If there is no CREATE, or no VIEW after it, the text comes back
        ' unchanged.
        If NextPos > 0 And NextPos > CurPos Then Src = Mid(Txt, NextPos + 4, Len(Txt))
        Return Src

    End Function

    ''' <summary>
    ''' The last saved path is offered as the default file name. RichTextBox.SaveFile with only a
    ''' path writes RTF, whichever extension is chosen in the filter.
    ''' </summary>
    Private Sub SaveTgtButton_Click(sender As Object, e As EventArgs) Handles SaveTgtButton.Click

        SaveFileDialog1.Filter = "*.log|*.log|*.txt|*.txt|All Files (*.*)|*.*"
        SaveFileDialog1.Title = "Save Log "
        SaveFileDialog1.FileName = LogFileName
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            LogTxt.SaveFile(SaveFileDialog1.FileName)
            ' Remembering the path also keeps FormClosing from asking to save again.
            LogFileName = SaveFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is re-centered each time it regains focus, not only
    ''' when it is first shown.
    ''' </summary>
    Private Sub StartConvertViews_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' The button states decide what happens: Cancel enabled means a run is in progress, Finish
    ''' enabled means a run has ended, and neither means no run has started.
    ''' </summary>
    Private Sub StartConvertViews_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If CNCLButt.Enabled = True Then
            ' Closing during a run becomes a cancel prompt, and this close is always refused; if
            ' the user confirms, the loops stop at their next check.
            CnclButt_Click(sender, e)
            e.Cancel = True
            Exit Sub
        Else
            If FinishButt.Enabled = True Then

                ' The save offer appears only when the log has text and has never been saved from
                ' this form. Yes then needs a file to be chosen, or the close is refused; Cancel
                ' refuses the close; No closes without saving.
                If LogTxt.Text.Length > 0 And LogFileName.Length = 0 Then
                    Dim Res As Integer = MsgBox("Do you want to save the log?", MsgBoxStyle.YesNoCancel)

                    If Res = vbYes Then
                        SaveFileDialog1.Filter = "*.log|*.log|*.txt|*.txt|All Files (*.*)|*.*"
                        SaveFileDialog1.Title = "Save Log "
                        SaveFileDialog1.FileName = LogFileName
                        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                            LogTxt.SaveFile(SaveFileDialog1.FileName)
                            LogFileName = SaveFileDialog1.FileName
                        Else
                            e.Cancel = True
                            Exit Sub
                        End If
                    ElseIf Res = vbCancel Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                ' The window state is restored to Normal before closing, in this path and in the
                ' confirm path below, and control passes back to NavForm.
                Me.WindowState = FormWindowState.Normal
                ConvertViewsFrm.Close()
                NavForm.Show()
            Else
                If MsgBox("Are you sure you want to close?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.WindowState = FormWindowState.Normal
                    ConvertViewsFrm.Close()
                    NavForm.Show()
                Else
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

End Class
