Friend Class RestoreRepo
    Dim NewBackDir As String
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub
    Private Sub RestoreButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButt.Click
        On Error GoTo L0
        Dim Msg As String
        Msg = "Are you sure you want to Restore Repository?"
        ' Anything but Yes leaves the repository untouched.
        If MsgBox(Msg, vbYesNo, "Restore Repository?") <> vbYes Then
            Exit Sub
        End If
        ' Overwrites dlrepo.sdf (RepConnection's name) without checking the chosen file. An empty
        ' path or a copy failure goes to L0, and the form stays open.
        My.Computer.FileSystem.CopyFile(BckDest.Text, DLFolder & "\dlrepo.sdf", True)
        MsgBox("Repository Successfully Restored")
        Me.Close()
        Exit Sub
L0:
        MsgBox("Unable to Restore Repository" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Restore Repository")
    End Sub
    Private Sub Brow_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BROW.Click
        cdOpen.Filter = "Data Loader Repository Database(*.sdf)|*.sdf|All Files (*.*)|*.*"
        If cdOpen.ShowDialog() = DialogResult.OK Then
            BckDest.Text = cdOpen.FileName
        End If
    End Sub
    Private Sub CancelButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CancelButt.Click
        Me.Close()
    End Sub
End Class
