Friend Class ConvertViewsFrm

    Private Sub ConvertViewsFrm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    ' Next starts view mode: the source screens then list only views, and GotoDestForm sends their
    ' Next to the target screen (then StartConvertViews) or, for a SQL file, to
    ' StartConvertViewsSQLDump. The kinds are spelled as the rest of the code compares them.
    Private Sub NXT_Click(sender As Object, e As EventArgs) Handles NXT.Click
        If SrcMSSQLOpt.Checked Then
            SDB = "MSSQL"
        ElseIf SrcOracleOpt.Checked Then
            SDB = "ORACLE"
        Else
            SDB = "MySQL"
        End If
        If TgtMSSQLOpt.Checked Then
            DDB_Renamed = "MSSQL"
        ElseIf TgtOracleOpt.Checked Then
            DDB_Renamed = "ORACLE"
        Else
            DDB_Renamed = "MySQL"
        End If
        SQLDumpViews = SQLFileChk.Checked
        SQLDump = False
        ConvertViewsFlag = True
        Me.Hide()
        If SDB = "MSSQL" Then
            MSSQLSrc.Show()
        ElseIf SDB = "ORACLE" Then
            Form6.Show()
        Else
            MySQLSrc.Show()
        End If
    End Sub

    Private Sub BCK_Click(sender As Object, e As EventArgs) Handles BCK.Click
        Me.Close()
        NavForm.Show()
    End Sub

    Private Sub CNCL_Click(sender As Object, e As EventArgs) Handles CNCL.Click
        If MsgBox("Are you sure you want to Cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then CloseSession()
    End Sub

    ' However the form closes (Back, Cancel through CloseSession, or the run screens closing it
    ' after a run), view mode ends with it.
    Private Sub ConvertViewsFrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ConvertViewsFlag = False
        SQLDumpViews = False
    End Sub
End Class
