' Splash form showing the application's major.minor version over an image. A key press closes it,
' one button opens a purchase web page through the shell, and the other closes it and shows the
' main MDI form.
Option Strict Off
Option Explicit On
Friend Class frmTrialSplash
	Inherits System.Windows.Forms.Form

    Private Sub frmTrialSplash_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Close()
        ' The key is written back unchanged; it is marked handled only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub frmTrialSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Parenting the label to the image lets it draw on top of the picture.
        Label3.Parent = Image1
        Label3.Text = "Data Loader Ver. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
    End Sub

    Private Sub ShahButton1_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ShahButton1.Click
        ' The last argument, 1, asks the shell to open the page in a normal window.
        Call Module1.ShellExecute(MDIForm1.Handle.ToInt32, "open", "http://www.vendor.example/purchase.htm", "", "", 1)


    End Sub

    Private Sub ShahButton2_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ShahButton2.Click
        Close()
        MDIForm1.Show()
    End Sub


End Class
