Module SelectFolder
    ''' <summary>
    ''' Shows a folder picker with Prompt as its description; returns the chosen folder, or "" when
    ''' the user cancels.
    ''' </summary>
    Public Function BrowseFolder(ByRef Prompt As String) As String
        Using Dlg As New FolderBrowserDialog
            Dlg.Description = Prompt
            If Dlg.ShowDialog() = DialogResult.OK Then Return Dlg.SelectedPath
        End Using
        Return ""
    End Function
End Module
