' First page of a source-and-target selection step: it restores the last chosen source and
' destination database kinds from My.Settings into two groups of option buttons and shows only the
' options allowed for the edition. When Next is pressed, the checked options are turned into the
' shared SDB, DDB_Renamed and SQLDump values, checked, saved back to settings, and then the form
' hides and opens the form for the chosen source. Settings strings written in NXT_Click are the
' same strings read in Form1_Load, so a saved choice comes back checked on the next visit.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form1
    Inherits System.Windows.Forms.Form


    Private Declare Function SQLDataSources Lib "ODBC32.DLL" Alias "SQLDataSources" (ByVal henv As Integer, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As Integer) As Short
    Private Declare Function SQLDrivers Lib "ODBC32.DLL" Alias "SQLDrivers" (ByVal henv As Integer, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short

    Private Const SQL_SUCCESS As Integer = 0
    Private Const SQL_FETCH_NEXT As Integer = 1

    ''' <summary>
    ''' Closes this form first and then brings back NavForm, so this page does not stay open behind
    ''' the navigation form.
    ''' </summary>
    Private Sub BCK_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCK.Click


        Me.Close()
        NavForm.Show()
    End Sub


    ''' <summary>
    ''' Asks for confirmation; only a Yes answer calls CloseSession, and No leaves the session and
    ''' form as they were.
    ''' </summary>
    Private Sub CNCL_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCL.Click
        Dim i As Integer

        i = MsgBox("Are you sure to cancel this session?", MsgBoxStyle.YesNo, "Confirm Cancel")
        If i = MsgBoxResult.Yes Then  'Yes
            CloseSession()
        Else                       'No
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Re-centres the form each time it is activated, not only when it first loads.
    ''' </summary>
    Private Sub Form1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' Errors are ignored for the whole routine, so a missing or unreadable setting simply leaves
    ''' no option checked. A stored value that matches no Case also leaves its group unchecked, and
    ''' ChooseDB still runs at the end.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Select Case My.Settings.SourceDB
            Case "MySQL"
                _SOpt_3.Checked = True
            Case "MSSQL"
                _SOpt_4.Checked = True
            Case "ORACLE"
                _SOpt_0.Checked = True
            Case "FOXPRO"
                _SOpt_2.Checked = True
            Case "ACCESS"
                _SOpt_1.Checked = True
            Case "TEXT"
                _SOpt_6.Checked = True
            Case "TEXTPOLL"
                _SOpt_7.Checked = True
            Case "EXCEL"
                _SOpt_8.Checked = True
        End Select

        ' The _DUMP values are written by NXT_Click when a dump destination is chosen, e.g.
        ' "MySQL_DUMP" restores the MySQL dump option _DOpt_7.
        Select Case My.Settings.TargetDB
            Case "MySQL"
                _DOpt_3.Checked = True
            Case "MySQL_DUMP"
                _DOpt_7.Checked = True
            Case "MSSQL"
                _DOpt_4.Checked = True
            Case "MSSQL_DUMP"
                _DOpt_5.Checked = True
            Case "ORACLE"
                _DOpt_0.Checked = True
            Case "ORACLE_DUMP"
                _DOpt_8.Checked = True
            Case "FOXPRO"
                _DOpt_2.Checked = True
            Case "ACCESS"
                _DOpt_1.Checked = True
            Case "TEXT"
                _DOpt_6.Checked = True
        End Select

        ChooseDB()

    End Sub

    ''' <summary>
    ''' Prompts only when the close reason is None; any other reason passes through with the
    ''' incoming Cancel value unchanged. Answering No sets Cancel so the form stays open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As CloseReason = eventArgs.CloseReason
        Dim response As MsgBoxResult

        Select Case UnloadMode
            Case CloseReason.None
                response = MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session")
                If response = MsgBoxResult.Yes Then
                    CloseSession()
                Else
                    Cancel = True
                End If
        End Select
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub HLP_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLP.Click
        ShowDLHelp()

    End Sub

    ''' <summary>
    ''' The order of the destination checks pairs each database with its dump variant: indexes 0 and
    ''' 8 give ORACLE, 3 and 7 give MySQL, 4 and 5 give MSSQL, with SQLDump telling them apart.
    ''' </summary>
    Private Sub NXT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXT.Click
        If SOpt(0).Checked = True Then
            SDB = "ORACLE"
        ElseIf SOpt(1).Checked = True Then
            SDB = "ACCESS"
        ElseIf SOpt(2).Checked = True Then
            SDB = "FOXPRO"
        ElseIf SOpt(3).Checked = True Then
            SDB = "MySQL"
        ElseIf SOpt(4).Checked = True Then
            SDB = "MSSQL"
        ElseIf SOpt(5).Checked = True Then
            SDB = "ODBC"
        ElseIf SOpt(6).Checked = True Then
            SDB = "TEXT"
        ElseIf SOpt(7).Checked = True Then
            SDB = "TEXTPOLL"
        ElseIf SOpt(8).Checked = True Then
            SDB = "EXCEL"
        Else
            SDB = ""
        End If


        If DOpt(0).Checked = True Then
            DDB_Renamed = "ORACLE"
            SQLDump = False
        ElseIf DOpt(8).Checked = True Then
            DDB_Renamed = "ORACLE"
            SQLDump = True
        ElseIf DOpt(1).Checked = True Then
            DDB_Renamed = "ACCESS"
            SQLDump = False
        ElseIf DOpt(2).Checked = True Then
            DDB_Renamed = "FOXPRO"
            SQLDump = False
        ElseIf DOpt(3).Checked = True Then
            DDB_Renamed = "MySQL"
            SQLDump = False
        ElseIf DOpt(7).Checked = True Then
            DDB_Renamed = "MySQL"
            SQLDump = True
        ElseIf DOpt(4).Checked = True Then
            DDB_Renamed = "MSSQL"
            SQLDump = False
        ElseIf DOpt(5).Checked = True Then
            DDB_Renamed = "MSSQL"
            SQLDump = True
        ElseIf DOpt(6).Checked = True Then
            DDB_Renamed = "TEXT"
            SQLDump = False
        Else
            ' SQLDump is left as it was here; the empty DDB_Renamed makes the check below stop
            ' before it is used.
            DDB_Renamed = ""
        End If

        ' Settings are saved only after all three checks pass; the folder polling source is
        ' refused when DLEdition is "S".
        If SDB = "" Then
            MsgBox("Please select the Data Source")
            Exit Sub
        ElseIf DDB_Renamed = "" Then
            MsgBox("Please select the Destination Database")
            Exit Sub
        ElseIf SDB = "TEXTPOLL" And DLEdition = "S" Then
            MsgBox("This Folder Polling Option is Available Only in Professional or Enterprise Edition")
            Exit Sub
        End If

        My.Settings.SourceDB = SDB

        ' Folds the dump flag back into one settings string, e.g. DDB_Renamed "MSSQL" with SQLDump
        ' True is stored as "MSSQL_DUMP", which Form1_Load maps back to _DOpt_5.
        If DDB_Renamed = "MySQL" Then
            My.Settings.TargetDB = IIf(SQLDump = True, "MySQL_DUMP", DDB_Renamed)
        ElseIf DDB_Renamed = "MSSQL" Then
            My.Settings.TargetDB = IIf(SQLDump = True, "MSSQL_DUMP", DDB_Renamed)
        ElseIf DDB_Renamed = "ORACLE" Then
            My.Settings.TargetDB = IIf(SQLDump = True, "ORACLE_DUMP", DDB_Renamed)
        Else
            My.Settings.TargetDB = DDB_Renamed
        End If
        My.Settings.Save()
        IsODBCSrc = False

        Me.Hide()

        ' Opens exactly one form for the source; the ODBC branch is empty, so choosing ODBC only
        ' hides this form.
        If SDB = "ORACLE" Then My.Forms.Form6.Show()
        If SDB = "ACCESS" Then My.Forms.Form2.Show()
        If SDB = "FOXPRO" Then My.Forms.Form10.Show()
        If SDB = "TEXT" Then My.Forms.Form11.Show()
        If SDB = "MySQL" Then My.Forms.MySQLSrc.Show()
        If SDB = "MSSQL" Then My.Forms.MSSQLSrc.Show()
        If SDB = "ODBC" Then
        ElseIf SDB = "TEXTPOLL" Then
            My.Forms.Form11Poll.Show()
        ElseIf SDB = "EXCEL" Then
            My.Forms.ExcelSrc.Show()
        End If

    End Sub
    ''' <summary>
    ''' When IsIndEdition is True, only the options at SrcNum and TgtNum are made visible in both
    ''' groups, plus the dump option that belongs to either index (3 to 7, 0 to 8, 4 to 5). Other
    ''' options keep whatever visibility they already have. Example: SrcNum 3 and TgtNum 0 show SOpt
    ''' 0 and 3, and DOpt 0, 3, 8 and 7.
    ''' </summary>
    Private Sub ChooseDB()
        Dim i As Object
        If IsIndEdition = True Then
            SOpt(SrcNum).Visible = True
            SOpt(TgtNum).Visible = True

            DOpt(SrcNum).Visible = True
            DOpt(TgtNum).Visible = True


            If TgtNum = 3 Then
                DOpt(7).Visible = True
            ElseIf TgtNum = 0 Then
                DOpt(8).Visible = True
            ElseIf TgtNum = 4 Then
                DOpt(5).Visible = True
            End If
            If SrcNum = 3 Then
                DOpt(7).Visible = True
            ElseIf SrcNum = 0 Then
                DOpt(8).Visible = True
            ElseIf SrcNum = 4 Then
                DOpt(5).Visible = True
            End If

        Else
            ' Outside that mode every option 0 to 8 is shown, then source option 5, the one
            ' NXT_Click maps to ODBC, is hidden again.
            For i = 0 To 8
                SOpt(i).Visible = True
            Next
            SOpt(5).Visible = False

            For i = 0 To 8
                DOpt(i).Visible = True
            Next

        End If
    End Sub

    Private Sub ImageList1_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Behaves exactly like the Cancel button, including its confirmation prompt.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CNCL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only minimizes the window; the session and form state are untouched.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
