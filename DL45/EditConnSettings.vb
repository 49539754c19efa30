''' <summary>
''' Lets the user edit the source and target connection strings of one session row in the
''' repository's Sessions table. Load reads the row and keeps the original strings as a baseline.
''' The text-change handlers enable OK only while a box differs from that baseline. OK first
''' test-opens each enabled connection and stops if any test fails. It then writes the new strings
''' back and, for an Oracle source whose user changed, renames the owner on that session's DLTabs
''' rows.
''' </summary>
Public Class EditConnSettings
    ''' <summary>
    ''' Baseline strings captured at load; the TextChanged handlers compare against them and Button1
    ''' restores them.
    ''' </summary>
    Dim OldSrcConnStr, OldTgtConnStr As String
    ''' <summary>
    ''' Connection types and database names from the Sessions row, passed to OpenConnection when
    ''' testing the new strings; SDB1 equal to "ORACLE" triggers the owner rename.
    ''' </summary>
    Dim SConnType1, DConnType1, SDB1, DDB1 As String
    Dim SQLDump1 As Boolean = False
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim RetFlag As Boolean = True
        Dim dl1 As New DLClass
        Me.Cursor = Cursors.WaitCursor
        Me.Text = "Edit Connection Settings Checking New Source Settings"
        ' The target is tested only if the source test passed, so the check phase shows at most
        ' one error box.
        If SrcGroupBox.Enabled = True Then
            Try
                dl1.OpenConnection(SrcConnTB.Text, SConnType1, SDB1)
            Catch Ex As Exception
                MsgBox("Error in Connecting to Source Database " & SDB1 & " with New Connection String:" & vbCrLf & vbCrLf & Ex.Message)
                RetFlag = False
            Finally
                dl1.CloseConnection()
            End Try
        End If
        Me.Text = "Edit Connection Settings Checking New Target Settings"
        If TgtGroupBox.Enabled = True And RetFlag = True Then
            Try
                dl1.OpenConnection(TgtConnTB.Text, DConnType1, DDB1)
            Catch Ex As Exception
                MsgBox("Error in Connecting to Target Database " & DDB1 & " with New Connection String:" & vbCrLf & vbCrLf & Ex.Message)
                RetFlag = False
            Finally
                dl1.CloseConnection()
            End Try
        End If
        Me.Text = "Edit Connection Settings"
        ' Nothing is written when a test failed, and the dialog stays open for correction.
        If RetFlag = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim dl2 As New DLClass
        Dim cmd1 As Common.DbCommand
        If SrcGroupBox.Enabled = True Then
            Try
                dl2.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
                ' Doubling single quotes keeps the connection string a single SQL literal.
                cmd1 = dl2.GetCommand("Update Sessions set SourceConnstr='" & SrcConnTB.Text.Replace("'", "''") & "' WHERE SessionID=" & SesIDLable.Text)
                cmd1.ExecuteNonQuery()
                ' Example: old "User Id=abc;..." and new "User Id=xyz;..." give ABC and XYZ, so
                ' DLTabs rows whose upper-cased owner is ABC become XYZ.
                If SDB1 = "ORACLE" Then
                    Dim OldOwner1 As String = GetOracleUserName(OldSrcConnStr)
                    Dim NewOwner1 As String = GetOracleUserName(SrcConnTB.Text)
                    If OldOwner1 <> NewOwner1 Then
                        ' upper() is needed because GetOracleUserName returns upper case while
                        ' stored owners may not be.
                        cmd1 = dl2.GetCommand("Update DLTabs set SourceOwnerName='" & NewOwner1.Replace("'", "''") & "' WHERE SessionID=" & SesIDLable.Text & " and upper(SourceOwnerName)='" & OldOwner1.Replace("'", "''") & "'")
                        cmd1.ExecuteNonQuery()
                    End If
                End If
            Catch Ex As Exception
                MsgBox("Error in Updating Source Connection Settings" & vbCrLf & Ex.Message)
                RetFlag = False
            Finally
                ' cmd1 is reused by the target block, so it is disposed here.
                If cmd1 IsNot Nothing Then cmd1.Dispose()
                dl2.CloseConnection()
            End Try
        End If
        If TgtGroupBox.Enabled = True Then
            Try
                ' The target update still runs after a failed source update; the failure only
                ' keeps the dialog from closing.
                dl2.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
                cmd1 = dl2.GetCommand("Update Sessions set TargetConnStr='" & TgtConnTB.Text.Replace("'", "''") & "' WHERE SessionID=" & SesIDLable.Text)
                cmd1.ExecuteNonQuery()
            Catch Ex As Exception
                MsgBox("Error in Updating Target Connection Settings" & vbCrLf & Ex.Message)
                RetFlag = False
            Finally
                If cmd1 IsNot Nothing Then cmd1.Dispose()
                dl2.CloseConnection()
            End Try
        End If
        Me.Cursor = Cursors.Default
        ' The dialog closes with OK only when every enabled test and update succeeded.
        If RetFlag = True Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub EditConnSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Any error jumps to L0, which reports it and releases the reader and connection; the form
        ' still opens with whatever fields were filled.
        On Error GoTo L0
        Dim dloader As New DLClass
        dloader.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        Dim DataReader1 As Common.DbDataReader = dloader.GetReader("select * from Sessions WHERE SessionID=" & SesIDLable.Text)
        DataReader1.Read()
        SrcConnTB.Text = DataReader1("SourceConnStr")
        TgtConnTB.Text = DataReader1("TargetConnStr")
        OldSrcConnStr = SrcConnTB.Text
        OldTgtConnStr = TgtConnTB.Text
        SConnType1 = DataReader1("SconnType")
        DConnType1 = DataReader1("DConnType")
        SDB1 = DataReader1("SourceDBName")
        DDB1 = DataReader1("TargetDBName")
        If IsDBNull(DataReader1("IsTgtSQLDump")) Then
            SQLDump1 = False
        Else
            ' Only an exact "Y" marks a SQL dump target.
            If DataReader1("IsTgtSQLDump") = "Y" Then
                SQLDump1 = True
            Else
                SQLDump1 = False
            End If
        End If
        If Not DataReader1.IsClosed Then DataReader1.Close()
        dloader.CloseConnection()
        ' TEXT or SQL dump targets cannot be edited, so OK skips both the target test and the
        ' target update.
        If DDB1 = "TEXT" Or SQLDump1 = True Then
            TgtGroupBox.Enabled = False
        End If
        ' OK stays disabled until a box differs from its loaded value.
        OK_Button.Enabled = False
        SrcGroupBox.Text = "( Source Connection String (" & SDB1 & ") )"
        TgtGroupBox.Text = "( Target Connection String (" & DDB1 & ") )"
        Exit Sub
L0:     MsgBox(Err.Description)
        If DataReader1 IsNot Nothing AndAlso Not DataReader1.IsClosed Then DataReader1.Close()
        dloader.CloseConnection()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Setting Text fires the TextChanged handlers, which find no difference; disabling OK is
        ' repeated regardless.
        SrcConnTB.Text = OldSrcConnStr
        TgtConnTB.Text = OldTgtConnStr
        OK_Button.Enabled = False
    End Sub

    Private Sub SrcConnTB_TextChanged(sender As Object, e As EventArgs) Handles SrcConnTB.TextChanged
        ' Both handlers use the same either-box test, so the order of edits does not matter.
        If SrcConnTB.Text <> OldSrcConnStr Or TgtConnTB.Text <> OldTgtConnStr Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub TgtConnTB_TextChanged(sender As Object, e As EventArgs) Handles TgtConnTB.TextChanged
        If TgtConnTB.Text <> OldTgtConnStr Or SrcConnTB.Text <> OldSrcConnStr Then
            OK_Button.Enabled = True
        Else
            OK_Button.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Finds the first "USER ID=" case-insensitively and takes characters up to the next ';' or the
    ''' end, in upper case. Example: "Data Source=d;User Id=abc;Password=p" gives "ABC". If there is
    ''' no match, including "User Id = abc" with spaces, it returns "".
    ''' </summary>
    Public Function GetOracleUserName(ConnStr As String) As String
        Dim UserName1 As String = ""
        Dim index1 As Integer = 0
        index1 = InStr(ConnStr.ToUpper, "USER ID=")
        If index1 > 0 Then
            For i = index1 + 8 To Len(ConnStr)
                If Mid(ConnStr, i, 1) <> ";" Then
                    UserName1 = UserName1 + Mid(ConnStr, i, 1)
                Else
                    Exit For
                End If
            Next
        End If
        GetOracleUserName = UCase(UserName1)
    End Function
End Class
