' Shows a splash screen that reads a stored serial key from the registry, derives the product
' edition from one character of it, and sets shared state (DLEdition, IsIndEdition, MaxRowsLimit,
' LimitMsg) and the labels. With no key, the timer is stopped and activation and exit buttons
' appear instead. Otherwise Timer1's tick closes the splash and shows MDIForm1.
Option Strict Off
Option Explicit On
Friend Class frmSplash
	Inherits System.Windows.Forms.Form

	Private Sub frmSplash_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub
	
	Private Sub frmSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Label4.Text = "Data Loader"

		Label3.Text = "Ver. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        Dim Sno As String = ""
        'Registry Key Where Data Loader Sno is stored
        Sno = GetSetting("LanroVex", "DL", "SKey", "")

        ' An empty key disables Timer1, so the splash never moves on to the main form; the user
        ' can only activate or exit.
        If Len(Sno) <= 0 Then
            Timer1.Enabled = False
            Label1.Visible = False
            Label2.Visible = True
            ActiButt.Visible = True
            ExitButt.Visible = True
            EditionLabel.Text = "Product Not Activated"
            EditionLabel.Top = 120
            Exit Sub
        End If
        DLEdition = GetDLEditionFromSno(Sno)
        ' Digits 1 to 4 count as Enterprise but also set IsIndEdition, which shows the product
        ' name instead of an edition label.
        If DLEdition = "1" Or DLEdition = "2" Or DLEdition = "3" Or DLEdition = "4" Then
            DLEdition = "E"
            IsIndEdition = True
        End If
        If IsIndEdition = True Then
            ' Doubling "&" keeps the label from treating it as a mnemonic prefix.
            EditionLabel.Text = (Replace(Me.ProductName, "&", "&&"))
            Exit Sub
        Else
            If DLEdition = "E" Then
                EditionLabel.Text = "Enterprise Edition"
            ElseIf DLEdition = "P" Then
                ' Only P, S and T set MaxRowsLimit; for E it keeps whatever value it already had.
                MaxRowsLimit = 1000000
                EditionLabel.Text = "Professional Edition"
                LimitMsg = "Reached Professional Edition limit of " & MaxRowsLimit & " Rows. Please purchase a Enterprise Edition of Data Loader to remove this limit"
            ElseIf DLEdition = "S" Then
                MaxRowsLimit = 100000
                EditionLabel.Text = "Standard Edition"
                LimitMsg = "Reached Standard Edition limit of " & MaxRowsLimit & " Rows. Please purchase a Professional or Enterprise Edition of Data Loader to remove this limit"
            ElseIf DLEdition = "T" Then
                MaxRowsLimit = 50
                EditionLabel.Text = "Trial Edition"
            Else
                EditionLabel.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' This only fires when a key was found, because the load handler disables the timer otherwise.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		'Unload the splash after 2 seconds
		Me.Close()
		MDIForm1.Show()
	End Sub

    Function GetDLEditionFromSno(Skey As String) As String
        Dim T1, T2 As String
        ' This picks character 14 of the key: Mid(Skey, 13, 5) takes characters 13 to 17, then
        ' Mid(T1, 2, 1) takes the second of those. A key shorter than 14 characters gives an empty
        ' T2, which falls through to "T", the trial edition.
        T1 = Mid(Skey, 13, 5)
        T2 = Mid(T1, 2, 1)
        GetDLEditionFromSno = ""
        If T2 = "F" Then
            GetDLEditionFromSno = "E"
        ElseIf T2 = "Q" Then
            GetDLEditionFromSno = "P"
        ElseIf T2 = "T" Then
            GetDLEditionFromSno = "S"
        Else
            If T2 = "1" Or T2 = "2" Or T2 = "3" Or T2 = "4" Then
                GetDLEditionFromSno = T2
            Else
                GetDLEditionFromSno = "T"
            End If
        End If


    End Function

    Private Sub ActiButt_Click(sender As Object, e As EventArgs) Handles ActiButt.Click
        Dim psi As ProcessStartInfo = New ProcessStartInfo
        Dim Proc As Process = New Process
        With psi
            .UseShellExecute = True
            .FileName = My.Application.Info.DirectoryPath & "\dlact.exe"
            .WindowStyle = ProcessWindowStyle.Normal
            .Arguments = "DL"
        End With

        Try
            ' If the helper cannot be started, the error is shown and the splash stays open.
            Proc = Process.Start(psi)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub ExitButt_Click(sender As Object, e As EventArgs) Handles ExitButt.Click
        Me.Close()
    End Sub

    Private Sub Image1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
