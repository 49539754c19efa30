' Runs the loading dialog, which shows the source and target database names and lets the user
' finish or cancel the session through shared module state. Cancel asks for confirmation, then
' raises the CancelSession and CancelTable flags, closes the form and calls CloseSession. Finish
' calls CloseSession directly.
Option Strict Off
Option Explicit On
Friend Class Form14SQL

    Private Sub CancelButt_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles CancelButt.Click
        If MsgBox("Are you sure to cancel Loading",
                  MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2,
                  "Cancel Loading") = MsgBoxResult.Yes Then
            ' Both flags are raised before the form closes and before CloseSession runs.
            CancelSession = True
            CancelTable = True
            Me.Close()
            CloseSession()
        End If
    End Sub
    Private Sub FinishButton_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles FinishButton.Click
        CloseSession()
    End Sub
    Private Sub Form14SQL_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        ' This runs on every activation, so the form is re-centred and the Finish text turns grey
        ' each time it regains focus. Because Activated follows Load, this grey replaces the white
        ' that Load sets.
        CenterForm(Me)
        FinishButton.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(125, 125, 125))
    End Sub

    Private Sub Form14SQL_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        SrcDestLabel.Text = "Source DB:" & SDB & " Target DB:" & DDB_Renamed
        FinishButton.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(125, 125, 125))
        ' After the steps below, Finish is enabled with white text and Cancel is disabled.
        FinishButton.Enabled = False
        CancelButt.Enabled = True
        FinishButton.Enabled = True
        FinishButton.ForeColor = System.Drawing.Color.White
        CancelButt.Enabled = False

    End Sub

    Private Sub BelvanorButton1_Click()
        Dim MyAns As Int16

        MyAns = MsgBox("Are you sure to cancel loading?", MsgBoxStyle.YesNo, "Cancel?")
        ' End stops the whole application right after Form14 closes.
        If MyAns = MsgBoxResult.Yes Then Form14.Close() : End
    End Sub

    Private Sub HLPBUTT_Click(ByVal Sender As Object, ByVal e As EventArgs)
        ShowDLHelp()
    End Sub
    Private Sub StartButt_Click(ByVal Sender As Object, ByVal e As EventArgs)


    End Sub

    Private Sub UpgButt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UpgButt.Click
        ' Asks the Windows shell to open a web page in its default handler, with the main MDI
        ' window as the owner.
        ShellExecute(MDIForm1.Handle.ToInt32, "open", "http://www.vendor.example/purchase.htm", "", "", SW_NORMAL)
    End Sub

End Class
