' Builds a connection string for a FoxPro destination, stores it in the shared DConn, and moves on
' to Form4 only after that string opens successfully. On load, the driver and DSN lists are filled
' from the shared ODBCList and DSNList arrays, keeping only names that contain "Foxpro".
' FoxIndFilesOpt and VFPFileOpt choose between a folder of DBF files and a database container
' file. Option1 to Option3 choose an ODBC driver, the OLE DB provider or a DSN, and the
' CheckedChanged handlers enable the matching inputs. NXTButt_Click then sets DConnType, VFPDirDBC
' and DBFPath for the forms that follow.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Friend Class Form3
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' True only while InitializeComponent runs, so the CheckedChanged handlers ignore events
	''' raised when the designer sets the starting Checked values.
	''' </summary>
	Private IsInitializing As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
		' The form is an MDI child, so the parent is shown to give it a visible container.
		Me.MdiParent = MDIForm1
		'Show Parent form.
		MDIForm1.Show()
	End Sub

	Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKButt.Click
		' Hide keeps this instance and its entered values, so the form can be shown again with its
		' inputs intact.
		Me.Hide()
		Go_Back_To_Source_Form()
	End Sub
	
	Private Sub brow1_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles brow1.Click
		Dim DirName As String
		Dim MsgString As String
        MsgString = "Select Folder Where Foxpro DBF Files are located"
        DirName = SelectFolder.BrowseFolder(MsgString) 'MsgString is passed as reference
		' An empty result, such as from a cancelled dialog, leaves the current folder text
		' unchanged.
		If Len(DirName) > 0 Then
			FoxDir.Text = DirName
		End If
	End Sub
	
	Private Sub brow2_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles brow2.Click
		cdOpen.Title = "Select Visual Foxpro Database"
        cdOpen.Filter = "VFP Databases (*.dbc)|*.dbc|All Files (*.*)|*.*"
		If cdOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then VFPFilename.Text = cdOpen.FileName
	End Sub
	
	Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
		Dim Ans As Short
		
		Ans = MsgBox("Are you sure to cancel this session?", MsgBoxStyle.YesNo, "Confirm Cancel")
		If Ans = MsgBoxResult.Yes Then
			CloseSession()
		End If
	End Sub
	
	Private Sub Form3_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        CenterForm(Me)
	End Sub
	
	Private Sub Form3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim iCount As Short
		
		' The >= 0 check skips the loop when the list is empty. InStr returns a position, and any
		' nonzero value counts as True, so "xfoxproy" matches at 2. Uppercasing both sides makes
		' the match ignore case.
		If UBound(ODBCList) >= 0 Then
			For iCount = 0 To UBound(ODBCList)
				If InStr(UCase(ODBCList(iCount)), UCase("Foxpro")) Then
					VFPODBCDrvList.Items.Add((ODBCList(iCount)))
				End If
			Next iCount
		End If
		
		If VFPODBCDrvList.Items.Count > 0 Then
			VFPODBCDrvList.SelectedIndex = 0
		End If
		' The list stays disabled until Option1 is checked after initialization.
		VFPODBCDrvList.Enabled = False
		
		'Add Foxpro DSN List to Combo Box
		
		If UBound(DSNList) >= 0 Then
			For iCount = 0 To UBound(DSNList)
				If InStr(UCase(DSNList(iCount).DRVName), UCase("Foxpro")) Then
					VFPDSNList.Items.Add((DSNList(iCount).DSNName))
				End If
			Next iCount
		End If
		
		If VFPDSNList.Items.Count > 0 Then
			VFPDSNList.SelectedIndex = 0
		End If
		' Only Option3_CheckedChanged enables this list.
		VFPDSNList.Enabled = False
	End Sub
	
	Private Sub Form3_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		' Only a close with reason None asks for confirmation. Other closes, such as by the user
		' or by the MDI parent, go ahead with Cancel left as it came in.
		If UnloadMode = System.Windows.Forms.CloseReason.None Then
			If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
				CloseSession()
			Else
				Cancel = True
			End If
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub FoxIndFilesOpt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FoxIndFilesOpt.CheckedChanged
		If Me.IsInitializing Then Exit Sub
		' eventSender is typed Object, so with Option Strict Off, Checked is resolved at run time.
		' Both option handlers fire on a change, and only the newly checked one acts.
		If eventSender.Checked Then
			VFPFilename.Enabled = False
			brow2.Enabled = False
			Frame3.Enabled = False
			Frame2.Enabled = True
			FoxDir.Enabled = True
			brow1.Enabled = True
		End If
	End Sub
	
	Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPButt.Click
        ShowDLHelp()
	End Sub
	
	Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTButt.Click
        ' Any run-time error in this handler, including from Form4.Show, jumps to
        ' Check_Provider_Error. IsVFPDestOK catches its own connection errors.
        On Error GoTo Check_Provider_Error

        DConnType = "OLEDB"

		' If neither destination option is checked, the click does nothing.
		If FoxIndFilesOpt.Checked = True Then
			If Len(FoxDir.Text) = 0 Then
				MsgBox("Either choose Directory where the files should be created or Enter VFP database filename", MsgBoxStyle.Critical, "Stop")
			Else
				If Option1.Checked Then
					' Driver text X and folder C:\Data give
					' "Driver={X};SourceType=DBF;SourceDb=C:\Data;...". Folder mode uses
					' SourceType=DBF, while the file branch below uses DBC.
					DConn = "Driver={" & VFPODBCDrvList.Text & "};SourceType=DBF;SourceDb=" & FoxDir.Text & ";Exclusive=YES;Persist Security Info=False"
				Else
					If Option2.Checked Then
						DConn = "Provider=vfpoledb.1;Data Source=" & FoxDir.Text & ";Exclusive=YES;Collating Sequence=general;"
					Else
						If Option3.Checked Then
							If Len(VFPDSNList.Text) <= 0 Then
								MsgBox("No DSN is specified please select a Proper DSN or choose another connection method")
								Exit Sub
							Else
								DConn = "Provider=vfpoledb.1;DSN=" & VFPDSNList.Text
							End If
						End If
					End If
				End If
				' On failure, IsVFPDestOK has already shown a message, so the form simply stays
				' open for correction.
				If IsVFPDestOK(DConn) Then
					VFPDirDBC = "DIR"
					' A trailing backslash is added only when missing: "C:\Data" becomes
					' "C:\Data\", and "C:\Data\" is kept as is.
					If Microsoft.VisualBasic.Strings.Right(FoxDir.Text, 1) = "\" Then
						DBFPath = FoxDir.Text
					Else
						DBFPath = FoxDir.Text & "\"
					End If
					Me.Hide()
					Form4.Show()
				End If
			End If
		ElseIf VFPFileOpt.Checked = True Then 
			If Len(VFPFilename.Text) = 0 Then
				MsgBox("Either choose Directory where the files should be created or Enter VFP database filename", MsgBoxStyle.Critical, "Stop")
			Else
				If Option1.Checked Then
					DConn = "Driver={" & VFPODBCDrvList.Text & "};SourceType=DBC;SourceDb=" & VFPFilename.Text & ";Exclusive=YES;Persist Security Info=False"
				Else
					If Option2.Checked = True Then
						DConn = "PROVIDER=VFPOLEDB.1;DATA SOURCE=" & VFPFilename.Text
					Else
						If Option3.Checked Then
							If Len(VFPDSNList.Text) <= 0 Then
								MsgBox("No DSN is specified please select a Proper DSN or choose another connection method")
								Exit Sub
							Else
								DConn = "Provider=vfpoledb.1;DSN=" & VFPDSNList.Text
							End If
						End If
					End If
				End If
				If IsVFPDestOK(DConn) Then
					VFPDirDBC = "DBC"
					' In DBC mode, DBFPath is cleared because tables are reached through the
					' container file, not a folder path.
					DBFPath = ""
					Me.Hide()
					Form4.Show()
				End If
			End If
		End If
		
		Exit Sub

Check_Provider_Error: 
		' Both phrasings of a missing provider are matched against the lowercased message. Any
		' other error is shown unchanged.
		If InStr(1, LCase(Err.Description), "provider cannot be found.") > 0 Or InStr(1, LCase(Err.Description), "provider is not registered on the local machine") > 0 Then
			If MsgBox(Err.Description & vbCrLf & vbCrLf & "Visual Foxpro OLE DB Provider does not seem to be installed." & vbCrLf & "Please download and install VFP OLE DB Provider and restart Data Loader." & vbCrLf & vbCrLf & "Do you want to go to Microsoft download page now?", MsgBoxStyle.YesNo, "Stop") = MsgBoxResult.Yes Then
                Dim lRet As Integer
                Const sOp As String = "open"
                ' The ShellExecute return value is stored but never checked.
                lRet = ShellExecute(MDIForm1.Handle.ToInt32, sOp, "http://www.microsoft.com/download/en/details.aspx?id=14839", "", "", SW_SHOWNORMAL)
            End If
		Else
			MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
		End If
	End Sub
	
	Private Sub VFPFileOpt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VFPFileOpt.CheckedChanged
		If Me.IsInitializing Then Exit Sub
		If eventSender.Checked Then
			VFPFilename.Enabled = True
			brow2.Enabled = True
			Frame3.Enabled = True
			Frame2.Enabled = False
			FoxDir.Enabled = False
			brow1.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Returns True when a connection using dbConn opens. On any exception, it shows a message and
	''' returns False. The connection is closed and disposed on both paths, and since dbCon is
	''' assigned before Try, the Nothing check always passes.
	''' </summary>
	Function IsVFPDestOK(ByRef dbConn As String) As Boolean
		Dim dbCon As OleDbConnection
		IsVFPDestOK = True
		dbCon = New System.Data.OleDb.OleDbConnection
		
		Try
			dbCon.ConnectionString = dbConn
			dbCon.Open()
		Catch ex As Exception
			' Unlike NXTButt_Click, only the "provider cannot be found." phrasing is matched here.
			If InStr(1, LCase(ex.Message), "provider cannot be found.") > 0 Then
				If MsgBox(Err.Description & vbCrLf & vbCrLf & "Visual Foxpro OLE DB Provider does not seem to be installed." & vbCrLf & "Please download and install VFP OLE DB Provider and restart Data Loader." & vbCrLf & vbCrLf & "Do you want to go to Microsoft download page now?", MsgBoxStyle.YesNo, "Stop") = MsgBoxResult.Yes Then
					Dim lRet As Integer
					Const sOp As String = "open"
                    lRet = ShellExecute(MDIForm1.Handle.ToInt32, sOp, "http://www.microsoft.com/download/en/details.aspx?id=14839", "", "", SW_SHOWNORMAL)
                End If
			Else
				MsgBox(ex.Message, MsgBoxStyle.Critical)
			End If
			IsVFPDestOK = False
		End Try
		
		If Not dbCon Is Nothing Then
			dbCon.Close()
			dbCon.Dispose()
		End If
		IsVFPDestOK = IsVFPDestOK
	End Function
	Private Sub Option1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged
		If Me.IsInitializing Then Exit Sub
		' ODBC needs only the driver list, Option3 needs only the DSN list, and Option2 needs
		' neither because its provider string uses just the path.
		If sender.checked Then
			VFPODBCDrvList.Enabled = True
			VFPDSNList.Enabled = False
		End If
	End Sub
	
	Private Sub Option3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged
		If Me.IsInitializing Then Exit Sub
		If sender.checked Then
			VFPODBCDrvList.Enabled = False
			VFPDSNList.Enabled = True
		End If
	End Sub
	
	Private Sub Option2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged
		If Me.IsInitializing Then Exit Sub
		If sender.checked Then
			VFPODBCDrvList.Enabled = False
			VFPDSNList.Enabled = False
		End If
	End Sub
	
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		' Button3 reuses the cancel confirmation, so both buttons behave the same.
		CnclButt_Click(sender, e)
	End Sub
	
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		' Minimizes only this child window inside the MDI parent.
		Me.WindowState = FormWindowState.Minimized
    End Sub
	
End Class
