' Main MDI window of Data Loader: its menu handlers open the other forms, launch web pages through
' ShellExecute, replace or back up the repository file, and end the program after a confirmation.
' Load builds the title from the global edition settings and the process bitness, then shows
' NavForm. Handlers share globals defined outside this class (LoadedForms, Editing, DLR,
' DLEdition, DLFolder). LoadedForms gates both starting a session and reopening the navigator.
' When DLR is set, Load closes the window and FormClosing ends the program without asking.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Friend Class MDIForm1
	Inherits System.Windows.Forms.Form
	' The edition as the title shows it; frmAbout shows it too.
	Friend verstr As String
	
	Sub mAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mAbout.Click
		frmAbout.Show()
	End Sub
	
	Sub mContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mContents.Click
        ShowDLHelp()
	End Sub
	
	Sub mCreateNewSes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mCreateNewSes.Click
		
		' A new session is refused while LoadedForms reports True; otherwise the global Editing
		' flag is cleared before Form1 appears, marking this as the create-new path.
		If LoadedForms = True Then
			MsgBox("Session is going on")
		Else
			Editing = False
			Form1.Show()
		End If
	End Sub
	
	Private Sub MDIForm1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The custom renderer is attached first so the menu is drawn by clsMenuRenderer even if
        ' the form closes right after.
        MainMenu1.Renderer = New clsMenuRenderer
        ' Me.Close() does not leave the method, so the title and NavForm code below still run when
        ' DLR is True.
        If DLR = True Then
            Me.Close()
        End If
        If IsIndEdition = True Then
            ' Ampersands are doubled so labels that treat & as a mnemonic marker, such as on
            ' frmAbout, show them literally; any DLEdition code other than E, P, S or T yields an
            ' empty edition string.
            verstr = Replace(Module1.ProductName, "&", "&&")
        Else
            If DLEdition = "E" Then
                verstr = "Enterprise Edition"
            ElseIf DLEdition = "P" Then
                verstr = "Professional Edition"
            ElseIf DLEdition = "S" Then
                verstr = "Standard Edition"
            ElseIf DLEdition = "T" Then
                verstr = "Trial Edition"
            Else
                verstr = ""
            End If
        End If

        Dim bitstr As String = ""

        ' IntPtr.Size is 8 only in a 64-bit process, so this reports the process bitness, not the
        ' operating system's.
        If 8 = IntPtr.Size Then
            bitstr = "64 Bit"
        Else
            bitstr = "32 Bit"
        End If
        ' For version 4.5 with DLEdition "P" in a 64-bit process the title becomes "Data Loader
        ' 4.5 (Professional Edition) 64 Bit".
        Me.Text = "Data Loader " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & " (" & verstr & ") " & bitstr

        NavForm.Show()
    End Sub
    Private Sub MDIForm1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With DLR set the program ends at once with no prompt; End stops the whole application,
        ' not just this form.
        If DLR = True Then
            End
        End If
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Yes ends the program; No sets Cancel, which is written back to eventArgs so the window
        ' stays open.
        If MsgBox("Are you Sure to Exit?", MsgBoxStyle.YesNo, "Exit?") = MsgBoxResult.Yes Then
            End
        Else
            Cancel = True
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Sub mDLWeb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mDLWeb.Click
        Dim lpOperation As String = "open"
        Dim lpFile As String = "http://www.vendor.example"
        Dim lpDirectory As String = ""
        Dim lpParameters As String = ""
        Dim nShowCmd As Integer = SW_SHOWNORMAL

        ' The "open" verb hands the URL to the default browser, and SW_SHOWNORMAL opens it in a
        ' normal window.
        ShellExecute(Me.Handle.ToInt32, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)
    End Sub

    Sub MenuDefLoadOption_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuDefLoadOption.Click
        SettingsFrm.Show()
    End Sub

    Sub mExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mExit.Click
        ' Same confirmation as FormClosing; answering No leaves everything as it was.
        If MsgBox("Are you Sure to Exit?", MsgBoxStyle.YesNo, "Exit?") = MsgBoxResult.Yes Then
            End
        Else
        End If
    End Sub

    Sub mIndex_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mIndex.Click
        ShowDLHelp()
    End Sub
	
	Sub mOpenSes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mOpenSes.Click
		Form15.Show()
	End Sub

    ''' <summary>
    ''' Same ShellExecute pattern as mDLWeb_Click with a different page.
    ''' </summary>
    Sub mOtherProd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mOtherProd.Click
        Dim lpOperation As String = "open"
        Dim lpFile As String = "http://www.vendor-products.example/our_products.htm"
        Dim lpDirectory As String = ""
        Dim lpParameters As String = ""
        Dim nShowCmd As Integer = SW_SHOWNORMAL

        ShellExecute(Me.Handle.ToInt32, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)
    End Sub

	Sub mRepNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		

		' Any failure in the existence check or the copy jumps to L0, which shows Err.Description.
		On Error GoTo L0
		If MsgBox("This will Overwrite the existing repository and all existing Sessions will be lost." & vbNewLine & "Are you sure?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.Yes Then
			
			If My.Computer.FileSystem.FileExists(DLFolder & "\DLRepoInit.sdf") = True Then
				' Overwrite is True, so the template replaces the current DLRepo.sdf and the
				' sessions stored in it.
				My.Computer.FileSystem.CopyFile(DLFolder & "\DLRepoInit.sdf", DLFolder & "\DLRepo.sdf", True)
				MsgBox("New Repository Created")
			Else
				MsgBox("Unable to Create a new Repository. Init Template not found.")
			End If
		Else
			
		End If
		' Exit Sub keeps the success and decline paths from falling into the error message at L0.
		Exit Sub
L0: 
		MsgBox("Error Creating New Repository" & vbNewLine & Err.Description)
	End Sub
	
	Sub mRepOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mRepOpen.Click
		BackupRepo.Show()
	End Sub

    Sub mRepStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mRepStatus.Click
        RestoreRepo.Show()
    End Sub

    Sub mShowNavigator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mShowNavigator.Click
        ' While LoadedForms is True the navigator request is ignored silently, unlike the
        ' create-session menu, which shows a message.
        If LoadedForms() = True Then
            Exit Sub
        Else
            NavForm.Show()
        End If
    End Sub

	Sub mStatSes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mStatSes.Click
        CheckSch.Show()
    End Sub
	
	Sub mTakeTour_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mTakeTour.Click
        Dim lpOperation As String = "open"
        Dim lpFile As String = "http://www.vendor.example/tour.htm"
        Dim lpDirectory As String = ""
        Dim lpParameters As String = ""
        Dim nShowCmd As Integer = SW_SHOWNORMAL

        ShellExecute(Me.Handle.ToInt32, lpOperation, lpFile, lpParameters, lpDirectory, nShowCmd)
    End Sub

        Private Sub MainMenu1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MainMenu1.ItemClicked

        End Sub
    End Class
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
