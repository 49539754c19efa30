Partial Friend Class frmTrialSplashOLD
    Inherits System.Windows.Forms.Form


    Private Sub frmTrialSplash_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub
    Private Sub frmTrialSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Label3.Text = "Ver. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
    End Sub

    Private Sub ShahButton1_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ShahButton1.Click
        ' This opens the purchase page through the shell. The splash stays open.
        Call ShellExecute(MDIForm1.Handle.ToInt32, "open", "http://www.vendor.example/purchase.htm", "", "", 1)
    End Sub

    ''' <summary>
    ''' Closes the splash and then shows the main MDI form.
    ''' </summary>
    Private Sub ShahButton2_Click(sender As System.Object, e As System.EventArgs) Handles ShahButton2.Click
        Close()
        MDIForm1.Show()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ' The dialog opens modally, so this handler waits until SkeyValidation is closed.
        Call SkeyValidation.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
