''' <summary>
''' Edits the saved default load options: Load copies each My.Settings value into its control, and
''' the save handler writes them back with the same "Y"/"N" and "T"/"D" encodings, persists them and
''' refreshes G_ErrAllowed. Closing with the cancel button leaves the settings unchanged. Each
''' encoding must match on both sides, or a saved value would reload as the wrong checkbox state.
''' </summary>
Friend Class SettingsFrm
    ''' <summary>
    ''' Shows the saved defaults. Y/N settings are checkboxes (checked = "Y"); TruncDel is "T" when
    ''' checked, otherwise "D".
    ''' </summary>
    Private Sub SettingsFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadOptCombo.Text = My.Settings.LoadOpt
        ConsChk.Checked = (My.Settings.ConsOpt = "Y")
        IndChk.Checked = (My.Settings.IndOpt = "Y")
        ImpDefValChk.Checked = (My.Settings.ImpDefVal = "Y")
        JustUpdateChk.Checked = (My.Settings.JustUpdate = "Y")
        DelRowsChk.Checked = (My.Settings.DelRows = "Y")
        ErrAllowedNum.Value = My.Settings.Err_Allowed
        BatchSizeNum.Value = My.Settings.DLRowBatchSize
        TimeoutNum.Value = My.Settings.DefTimeout
        TruncChk.Checked = (My.Settings.TruncDel = "T")
        MySQLBulkChk.Checked = (My.Settings.MySQL_Bulk = "Y")
        MSSQLBulkChk.Checked = (My.Settings.MSSQL_Bulk = "Y")
        CodePageCombo.Text = My.Settings.MSSQL_CodePage
        WorkDirTBox.Text = My.Settings.MSSQL_WorkDir
    End Sub

    Private Sub CNCL_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCL.Click
        Me.Close()
    End Sub

    Private Sub SaveButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles SaveButt.Click
        ' Any failure in the assignments or in Save jumps to L0, which shows the error and skips
        ' Me.Close, so the form stays open with the user's entries.
        On Error GoTo L0
        My.Settings.LoadOpt = LoadOptCombo.Text
        My.Settings.ConsOpt = IIf(ConsChk.Checked, "Y", "N")
        My.Settings.IndOpt = IIf(IndChk.Checked, "Y", "N")
        My.Settings.ImpDefVal = IIf(ImpDefValChk.Checked, "Y", "N")
        My.Settings.JustUpdate = IIf(JustUpdateChk.Checked, "Y", "N")
        My.Settings.DelRows = IIf(DelRowsChk.Checked, "Y", "N")
        My.Settings.Err_Allowed = ErrAllowedNum.Value
        My.Settings.DLRowBatchSize = BatchSizeNum.Value
        My.Settings.DefTimeout = TimeoutNum.Value
        My.Settings.TruncDel = IIf(TruncChk.Checked, "T", "D")
        My.Settings.MySQL_Bulk = IIf(MySQLBulkChk.Checked, "Y", "N")
        My.Settings.MSSQL_Bulk = IIf(MSSQLBulkChk.Checked, "Y", "N")
        My.Settings.MSSQL_CodePage = CodePageCombo.Text
        My.Settings.MSSQL_WorkDir = WorkDirTBox.Text
        ' Until Save runs, the new values exist only in memory for this run.
        My.Settings.Save()
        ' MyMain reads the error limit only at start, so it is set here the same way for the
        ' sessions created from now on.
        If My.Settings.Err_Allowed <= 0 Then
            ' A limit of zero or less falls back to 100; for example 0 gives 100, while 25 stays
            ' 25.
            G_ErrAllowed = 100
        Else
            G_ErrAllowed = My.Settings.Err_Allowed
        End If
        Me.Close()
        ' Exit Sub keeps the success path from falling through into the error message at L0.
        Exit Sub
L0:
        MsgBox("Unable to Save the Default Load Options" & vbNewLine & Err.Description, MsgBoxStyle.Critical, "Default Load Option")
    End Sub
End Class
