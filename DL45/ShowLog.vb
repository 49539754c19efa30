''' <summary>
''' Shows the text of the log file named by FileNam in LogTxt, or reports that the file is missing
''' and closes the window.
''' </summary>
Friend Class ShowLog
    ''' <summary>The log file to show, set by Form15 before Show.</summary>
    Public FileNam As String

    Private Sub ShowLog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Not My.Computer.FileSystem.FileExists(FileNam) Then
            MsgBox("Log File not found" & vbCrLf & FileNam, MsgBoxStyle.OkOnly, "View Log")
            ' The close is queued to run after Load returns, rather than closing the form from
            ' inside its own Load handler.
            Me.BeginInvoke(New Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        LogTxt.Text = My.Computer.FileSystem.ReadAllText(FileNam)
    End Sub

    Private Sub CloseButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CloseButt.Click
        Me.Close()
    End Sub
End Class
