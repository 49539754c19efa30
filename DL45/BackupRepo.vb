' Backs up the repository file into a folder named from the current time. Load proposes that
' folder under DLFolder, and the browse button swaps the parent folder while keeping the name. The
' backup button creates the folder and copies the file, closing on success or showing the error.
Imports Microsoft.VisualBasic.Compatibility

Friend Class BackupRepo
	Private NewBackDir As String
    Private Sub BackupRepo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The stamp is fixed at load, so browsing reuses it.
        NewBackDir = "DLRepoBackup" & VB6.Format(Now, "dd-mmm-yy-hh-nn")
        BckDest.Text = DLFolder & "\" & NewBackDir
    End Sub
    Private Sub BelvanorButton1_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BelvanorButton1.Click
        Dim PrevLoc As String
        PrevLoc = BckDest.Text
        BckDest.Text = SelectFolder.BrowseFolder("Select Folder For Backup")
        ' An empty result keeps the previous path.
        If Not Len(BckDest.Text) > 0 Then
            BckDest.Text = PrevLoc
        End If
        ' Only a newly chosen folder gets the stamped name, with a backslash added unless the path
        ' already ends in one.
        If LCase(PrevLoc) <> LCase(BckDest.Text) Then
            BckDest.Text = BckDest.Text & IIf(Strings.Right(BckDest.Text, 1) <> "\", "\", "") & NewBackDir
        End If
    End Sub
	
	Private Sub BelvanorButton2_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BelvanorButton2.Click
		Me.Close()
	End Sub
	
	Private Sub BelvanorButton3_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BelvanorButton3.Click
        ' Any failure jumps to L0 and leaves the form open.
        On Error GoTo L0
        My.Computer.FileSystem.CreateDirectory(BckDest.Text)
        ' True overwrites an earlier copy in the same folder. The repository's name is lower case, as
        ' RepConnection has it (case counts where file names do, e.g. under Mono).
        My.Computer.FileSystem.CopyFile(DLFolder & "\dlrepo.sdf", BckDest.Text & "\DLRepo.sdf", True)
        MsgBox("Repository Successfully Backed Up")
        Me.Close()
        Exit Sub
L0:
        MsgBox("Unable to Backup Repository" & vbNewLine & Err.Description, MsgBoxStyle.Critical, "Backup")
    End Sub
End Class
