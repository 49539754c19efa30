''' <summary>
''' Wizard step for an Oracle source, the source-side twin of Form9: connects through ODAC, lists
''' the user's tables (or, when converting views, the user's views) and hands the chosen ones on in
''' STabs.
''' </summary>
Friend Class Form6
    Inherits System.Windows.Forms.Form

    Private Sub Form6_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        ' Only CloseReason.None asks for confirmation, as in Form9.
        If eventArgs.CloseReason = System.Windows.Forms.CloseReason.None Then
            If (MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes) Then
                CloseSession()
            Else
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub Form6_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub Form6_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        If ConvertViewsFlag Then _Label1_5.Text = "Select Views to Convert"
    End Sub

    Private Sub BCKButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BCKButt.Click
        ' Hidden rather than closed, so FormClosing and its prompt do not run.
        Me.Hide()
        If ConvertViewsFlag Then
            ConvertViewsFrm.Show()
        Else
            Form1.Show()
        End If
    End Sub

    Private Sub CNCLButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        If (MsgBox("Are you sure you want to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes) Then CloseSession()
    End Sub

    ''' <summary>
    ''' Builds SConn as Form9 builds DConn for ODAC and lists the connected user's tables (cat), or
    ''' the user's views (all_views) when converting views. ValidTxt holds the connection state that
    ''' Next checks.
    ''' </summary>
    Private Sub ConnButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles ConnButt.Click
        Dim TmpConn As String
        If EZ_Chk.Checked Then
            TmpConn = HostOrIP.Text & ":" & TB_PORTNO.Text & "/" & TB_SID.Text
        Else
            TmpConn = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & HostOrIP.Text & ")(PORT=" & TB_PORTNO.Text & ")))(CONNECT_DATA=(SID=" & TB_SID.Text & ")(SERVER=DEDICATED)))"
        End If
        SConn = "Data Source=" & TmpConn & ";User ID=" & OrclUsr.Text & ";Password=" & OrclPwd.Text & ";"
        SConnType = "ODAC"

        Dim Connect As New DLClass
        OraSrcTables.Items.Clear()
        Try
            Connect.OpenConnection(SConn, SConnType, "Oracle")
            If ConvertViewsFlag Then
                Dim Cmd As IDbCommand = Connect.GetCommand("select view_name from all_views where owner=:own")
                Dim Own As IDbDataParameter = Cmd.CreateParameter()
                Own.ParameterName = "own"
                Own.Value = UCase(OrclUsr.Text)
                Cmd.Parameters.Add(Own)
                Dim Rdr As IDataReader = Cmd.ExecuteReader()
                Do While Rdr.Read()
                    OraSrcTables.Items.Add(Rdr(0).ToString)
                Loop
                Rdr.Close()
            Else
                For Each Row As DataRow In Connect.DLTableList().Rows
                    OraSrcTables.Items.Add(Row("Table_Name").ToString)
                Next
            End If
            ValidTxt.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 150, 0))
            ValidTxt.Text = "Succesfully connected to Oracle"
        Catch ex As Exception
            ValidTxt.ForeColor = System.Drawing.Color.Red
            ValidTxt.Text = "Couldn't Connect to Oracle Source"
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Oracle Connection Error")
        Finally
            Connect.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Fills STabs with the selected tables, owned by the connected user, with TabId as their
    ''' position, then opens the target screen.
    ''' </summary>
    Private Sub NXTButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NXTButt.Click
        Dim i As Integer
        If ValidTxt.Text <> "Succesfully connected to Oracle" Then
            MsgBox("Please connect to Oracle Source first", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Stop")
            Exit Sub
        End If
        If OraSrcTables.SelectedItems.Count = 0 Then
            MsgBox("Please select atleast one table", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        ReDim STabs(OraSrcTables.SelectedItems.Count - 1)
        For i = 0 To UBound(STabs)
            STabs(i).TabId = i
            STabs(i).TableName = OraSrcTables.SelectedItems(i).ToString
            STabs(i).OnlyTabName = STabs(i).TableName
            STabs(i).OwnName = UCase(OrclUsr.Text)
        Next
        STabSql = 0
        SDB = "ORACLE"
        Me.Hide()
        GotoDestForm()
    End Sub

End Class
