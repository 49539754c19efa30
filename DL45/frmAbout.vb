Friend Class frmAbout
    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        NameLabel.Text = My.Application.Info.ProductName
        VersionLabel.Text = "Version " & My.Application.Info.Version.ToString
        ' The edition text MDIForm1 put in its title when it loaded.
        EditionLabel.Text = MDIForm1.verstr
    End Sub

    Private Sub CloseButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CloseButt.Click
        Me.Close()
    End Sub
End Class
