' Lets the user choose an Excel workbook, list its sheets and ranges, and pick which ones to pass
' on. JallemexButton2 opens a file dialog, and JallemexButton1 builds the OLE DB connection string
' in SConn: Jet for .xls or ACE for .xlsx, with the HDR setting held in HDRValue. LOADBUTT_Click
' then reads the provider's table schema into XLTables. NXT copies the selected names into STabs,
' sets the source markers, hides the form and calls GotoDestForm. Changing the header checkbox or
' the provider option reloads the list.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Friend Class ExcelSrc
	Inherits System.Windows.Forms.Form

	Dim IsLoading As Boolean
	Dim HDRValue As String
	''' <summary>
	''' Stays True until InitializeComponent returns, so change events raised while the designer
	''' sets initial control states do nothing.
	''' </summary>
	Private IsInitializing As Boolean = True

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		IsInitializing = False
		' The form opens as a child of MDIForm1, and the parent is shown with it.
		Me.MdiParent = MDIForm1
		MDIForm1.Show()
	End Sub

    Private Sub BCK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BCK.Click
		Me.Hide()
		Form1.Show()
    End Sub

    Private Sub CNCL_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CNCL.Click
		Dim result As Short
		result = MsgBox("Are you sure to cancel this session?", MsgBoxStyle.YesNo, "Confirm Cancel")
		
		If result = MsgBoxResult.Yes Then
			CloseSession()
		End If
	End Sub
	
	Private Sub ExcelSrc_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub ExcelSrc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Until the header checkbox is changed, the first row is read as column names.
        HDRValue = "Yes"
		
	End Sub
	
	Private Sub HDR_Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HDR_Check1.CheckStateChanged
		If IsInitializing Then Exit Sub
		If HDR_Check1.CheckState = CheckState.Checked Then
			HDRValue = "Yes"
		Else 
			HDRValue = "No"
		End If
		' Reloads so the list reflects the new HDR setting. If no file is named yet, the load only
		' shows its prompt.
		JallemexButton1_Click(JallemexButton1, Nothing)
	End Sub
	
	
    Private Sub NXT_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles NXT.Click
        Dim v As Short
        If XLTables.SelectedItems.Count = 0 Then
            MsgBox("Please select atleast one table", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        ' STabs restarts with one slot and grows only from the second selection on. With three
        ' items selected, v runs 0, 1, 2 and UBound(STabs) ends at 2.
        ReDim STabs(0)

        Dim i As Short
        v = 0
        STabSql = 0
        For i = 0 To XLTables.Items.Count - 1
            If XLTables.GetSelected(i) Then
                If v > 0 Then
                    ReDim Preserve STabs(UBound(STabs) + 1)
                End If
                STabs(v).TableName = XLTables.Items.Item(i).ToString
                v = v + 1
            End If
        Next i

        ' These markers record the source type for the code that runs after GotoDestForm.
        SDB = "EXCEL"
        SConnType = "OLEDB"

        Me.Hide()

        GotoDestForm()
	End Sub
	
	
	Private Sub LOADBUTT_Click()
		' Any failure while opening the connection or reading the schema jumps to GetInfoErr. The
		' list was already cleared, so it stays empty.
		On Error GoTo GetInfoErr
		Dim Row As DataRow
		
		XLTables.Items.Clear()

		Dim SrcCon As OleDbConnection    
		SrcCon = New OleDbConnection(SConn)
		SrcCon.Open()
		
		Dim dt As DataTable
        ' The Tables schema gives one row per worksheet or named range, and its TABLE_NAME column
        ' fills the list.
        dt = SrcCon.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)

        ' iterate through the ranges and add the name to the list box
        If dt.Rows.Count = 0 Then
            MsgBox("No Tables Found. Please define a Range")
        Else
            For Each Row In dt.Rows
                XLTables.Items.Add(Row("TABLE_NAME").ToString)
            Next
        End If
        ' Only the success path closes the connection. The error path below only disposes it.
        If SrcCon.State <> ConnectionState.Closed Then SrcCon.Close()
        SrcCon.Dispose()
        dt.Dispose()
        Exit Sub
GetInfoErr:
        ' A missing provider is detected by matching text in the lower-cased error description.
        ' The download offer is made only when the ACE option is selected; otherwise a generic
        ' error is shown.
        If (InStr(LCase(Err.Description), "provider cannot be found") > 0) Or (InStr(LCase(Err.Description), "provider is not registered") > 0) Then
            If Option4.Checked Then
                Dim Ans As Integer
                Dim DownloadMsg As String = Err.Description
                DownloadMsg += vbCrLf & vbCrLf & "Microsoft ACE OLE DB Provider is not installed. Please download and install Microsoft ACE 32 Bit OLEDB Provider and try again"
                DownloadMsg += vbCrLf & vbCrLf & "Do you want to download the Microsoft ACE OLE DB Provider Now?"
                Ans = MsgBox(DownloadMsg, MsgBoxStyle.YesNo)

                If Ans = MsgBoxResult.Yes Then
                    Dim Ret As Integer
                    Dim myFlag As String = "open"
                    Dim myFile As String = "https://www.microsoft.com/en-us/download/details.aspx?id=23734"
                    ' Opens the download page with the shell's default handler, using the MDI
                    ' parent's window handle.
                    Ret = ShellExecute(MDIForm1.Handle.ToInt32, myFlag, myFile, "", "", SW_SHOWNORMAL)
                End If
            Else
                MsgBox("Error in connecting to Excel" & vbCrLf & Err.Description)
            End If
        Else
            MsgBox("Error in connecting to Excel" & vbCrLf & Err.Description)
        End If
        If Not SrcCon Is Nothing Then SrcCon.Dispose()

    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If IsInitializing Then Exit Sub
        ' Checked is resolved late-bound on the Object sender, which Option Strict Off allows. A
        ' reload happens only when a list is already loaded or a file is named.
        If eventSender.Checked Then
            If XLTables.Items.Count <> 0 Or Len(XLFile.Text) > 0 Then
                JallemexButton1_Click(JallemexButton1, Nothing)
            End If
            XLFile.Enabled = True
            JallemexButton2.Enabled = True
            Exit Sub
        End If
        Exit Sub
	End Sub
	
	Private Sub Option4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option4.CheckedChanged
		If IsInitializing Then Exit Sub
		If eventSender.Checked Then
			If XLTables.Items.Count <> 0 Or Len(XLFile.Text) > 0 Then
				JallemexButton1_Click(JallemexButton1, Nothing)
			End If
			XLFile.Enabled = True
			JallemexButton2.Enabled = True
			Exit Sub
		End If
		Exit Sub
	End Sub
	
	Private Sub JallemexButton1_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JallemexButton1.Click
		If Len(XLFile.Text) = 0 Then
			MsgBox("Please enter or select an Excel File")
			If XLFile.Enabled Then XLFile.Focus()
			Exit Sub
		End If
		' A .xlsx file forces the ACE option. If that option was not already checked, its change
		' handler runs a nested call of this method first.
		If UCase(GetExt(XLFile.Text)) = "XLSX" Then
			Option4.Checked = True
		End If
		If Option1.Checked = True Then
			' IMEX=1 reads mixed-type columns as text. MAXSCANROWS limits how many rows Jet
			' samples to infer column types.
			SConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & XLFile.Text & " ;Extended Properties=""Excel 8.0;HDR=" & HDRValue & ";MAXSCANROWS=16;IMEX=1"""
			LOADBUTT_Click()
			Exit Sub
		End If
		If Option4.Checked = True Then
			SConn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & XLFile.Text & ";Extended Properties=""Excel 12.0 Xml;IMEX=1;HDR=" & HDRValue & """"
			LOADBUTT_Click()
			Exit Sub
		End If
	End Sub
	Private Sub JallemexButton2_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JallemexButton2.Click
		cdOpen.Title = "Open Excel File"
		cdOpen.Filter = "Excel Files (*.xls,*.xlsx)|*.xls;*.xlsx|Excel Worksheet (*.xls)|*.xls|Excel 2007 Worksheet (*.xlsx)|*.xlsx|All Files (*.*)|*.*"
		cdOpen.ShowDialog()
		
		' Len returns a number, and a nonzero length counts as True here.
		If Len(cdOpen.FileName) Then
			XLFile.Text = cdOpen.FileName
			' This comparison is case-sensitive. An upper-case .XLSX is still switched to ACE by
			' the UCase check in JallemexButton1_Click.
			If GetExt(XLFile.Text) = "xlsx" Then
				Option4.Checked = True
			ElseIf GetExt(XLFile.Text) = "xls" Then 
				Option1.Checked = True
			End If
			' Setting an option above may already have reloaded through its handler, so the
			' workbook can be read twice here.
			JallemexButton1_Click(JallemexButton1, Nothing)
		End If
	End Sub

    Private Sub HLP_Click(sender As Object, e As EventArgs) Handles HLP.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Gives the same cancel confirmation as CNCL.
        CNCL_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
