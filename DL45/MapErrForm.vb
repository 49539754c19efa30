''' <summary>
''' Dialog closed by either button; only the Ignore button first sets the shared flag
''' Module1.IgnoreColMapErr to True before closing.
''' </summary>
Friend Class MapErrForm

    Private Sub MapErrForm_Resize(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub OKButt_Click(Sender As Object, e As EventArgs) Handles OKButt.Click
        Close()
    End Sub

	Private Sub ignorebutt_Click(Sender As Object, e As EventArgs) Handles IgnoreButt.Click
        Module1.IgnoreColMapErr = True
		Close()
	End Sub

End Class
