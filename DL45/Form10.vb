Option Strict Off
Option Explicit On
Friend Class Form10
    Inherits System.Windows.Forms.Form
    Dim IsInitializing As Boolean
''' <summary>
''' Hides this form rather than closing it, so the chosen source and table list are still there if
''' the user comes back from Form1.
''' </summary>
Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKBUTT.Click
        Me.Hide()
       Form1.Show()
    End Sub
''' <summary>
''' Only a non-empty folder path replaces the text box and triggers a load; an empty result leaves
''' the current folder and list unchanged.
''' </summary>
Private Sub brow1_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles brow1.Click
        Dim SelFolder As String
        Dim Result As String
        SelFolder = "Select Folder Where Foxpro DBF Files are located"
        Result = BrowseFolder(SelFolder)
        If Len(Result) > 0 Then
            FoxDir.Text = Result
            ' Calls the load handler directly so that browsing both picks the folder and lists its
            ' tables in one step; the handler does not read its arguments, so passing Nothing is
            ' harmless.
            DirLoadButt_Click(DirLoadButt, Nothing)
        End If
    End Sub
''' <summary>
''' Works the same way as the folder browse, but for a database container file, and only when the
''' dialog returns OK.
''' </summary>
Private Sub brow2_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles brow2.Click
        cdOpen.Title = "Select VFP Database"
        cdOpen.Filter = "VFP Databases (*.dbc)|*.dbc|All Files (*.*)|*.*"
        If cdOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            VFPFilename.Text = cdOpen.FileName
            DBCLoadButt_Click(DBCLoadButt, Nothing)
        End If
    End Sub
Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLBUTT.Click
        If MsgBox("Are you sure you want to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub
''' <summary>
''' Container mode reaches the tables through the .dbc file, so SrcDBFPath is cleared instead of
''' holding a folder path.
''' </summary>
Private Sub DBCLoadButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles DBCLoadButt.Click
        SConn = "Provider=vfpoledb.1;Data Source=" & VFPFilename.Text

        SrcVFPDirDBC = "DBC"
        SrcDBFPath = ""
        LoadFoxTables(SConn)
    End Sub
Private Sub DirLoadButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles DirLoadButt.Click
        SConn = "Provider=vfpoledb.1;Data Source=" & FoxDir.Text
        SrcVFPDirDBC = "DIR"
        ' Makes sure the stored path ends in a backslash, so "C:\Data" becomes "C:\Data\" and
        ' "C:\Data\" stays as it is. A file name can then be appended directly.
        If Strings.Right(FoxDir.Text, 1) = "\" Then
            SrcDBFPath = FoxDir.Text
        Else
            SrcDBFPath = FoxDir.Text & "\"
        End If
        LoadFoxTables(SConn)
    End Sub

''' <summary>
''' Opens an OLE DB connection, reads the schema's table list into List1 and reports the result in
''' Label6. Any runtime error jumps to ErrorHandler. dbConn is passed ByRef but is not changed here.
''' </summary>
Private Sub LoadFoxTables(ByRef dbConn As String)
        Dim sourceConnection As OleDb.OleDbConnection
        Dim tblTables As DataTable
        Dim tblRow As DataRow
        Dim Ret As Integer
        On Error GoTo ErrorHandler
        sourceConnection = New OleDb.OleDbConnection(dbConn)
        sourceConnection.Open()
        ' Passing Nothing as the restriction returns every table the provider exposes.
        tblTables = sourceConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
        frmWait.Show()
        frmWait.Refresh()

        ' The list is cleared before filling, so loading again replaces the old entries instead of
        ' appending to them.
        List1.Items.Clear()

        If tblTables.Rows.Count > 0 Then
            For Each tblRow In tblTables.Rows
                List1.Items.Add(tblRow("Table_Name").ToString)
            Next
        Else
            frmWait.Close()
            MsgBox("No tables found in the selected source", MsgBoxStyle.Information, "Not Found")
        End If
            ' This is also reached when no tables were found, because the connection itself opened
            ' without error.
            Label6.ForeColor = ColorTranslator.FromOle(RGB(50, 200, 40))
            Label6.Text = "Connect Success"
        frmWait.Close()
        sourceConnection.Dispose()
        Exit Sub
ErrorHandler:
        frmWait.Close()
        Label6.ForeColor = Color.Red
        Label6.Text = "Connection Error"
        ' The lower-cased error text is checked for either provider-missing message. Only in that
        ' case is the user offered the download page, opened through ShellExecute; every other
        ' error is shown as is.
        If InStr(1, LCase(Err.Description), "provider cannot be found.") > 0 Or InStr(1, LCase(Err.Description), "provider is not registered on the local machine") > 0 Then
            If MsgBox(Err.Description & vbCrLf & vbCrLf & "Visual Foxpro OLE DB Provider does not seem to be installed." & vbCrLf & "Please download and install VFP OLE DB Provider and restart Data Loader." & vbCrLf & vbCrLf & "Do you want to go to Microsoft download page now?", MsgBoxStyle.YesNo, "Stop") = MsgBoxResult.Yes Then
                Ret = ShellExecute(MDIForm1.Handle.ToInt32, "open", "http://www.microsoft.com/download/en/details.aspx?id=14839", "", "", SW_SHOWNORMAL)
            End If
        Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
        End If
        ' If the error happened in the constructor, sourceConnection is still Nothing, so this
        ' check skips the Dispose call.
        If Not sourceConnection Is Nothing Then sourceConnection.Dispose()
    End Sub
    Private Sub Form10_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' Only CloseReason.None asks for confirmation. For any other reason, the incoming Cancel value
    ''' is written back unchanged.
    ''' </summary>
    Private Sub Form10_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        If UnloadMode = System.Windows.Forms.CloseReason.None Then
            If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                CloseSession()
            Else
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub
''' <summary>
''' Switches to folder mode by enabling the folder controls and disabling the container controls.
''' The list is cleared because tables from the previous source no longer apply.
''' </summary>
Private Sub FoxIndFilesOpt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FoxIndFilesOpt.CheckedChanged
        If IsInitializing Then Exit Sub
        Dim Checked As Boolean = eventSender.Checked
        If Checked Then
            VFPFilename.Enabled = False
            brow2.Enabled = False
            Frame3.Enabled = False
            Frame2.Enabled = True
            FoxDir.Enabled = True
            brow1.Enabled = True
            DirLoadButt.Enabled = True
            DBCLoadButt.Enabled = False
            List1.Items.Clear()
        End If
    End Sub
Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPBUTT.Click
        ShowDLHelp()
    End Sub
''' <summary>
''' Collects the selected table names into STabs in list order. For example, if items 0 and 2 are
''' selected, STabs(0) gets item 0, the array then grows to two slots, and STabs(1) gets item 2.
''' </summary>
Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTBUTT.Click
        If List1.SelectedItems.Count > 0 Then
            ReDim STabs(0)
            Dim i As Integer, Ctr As Integer
            Ctr = 0
            For i = 0 To List1.Items.Count - 1
                If List1.GetSelected(i) Then
                    ' The first selection uses the single slot created by ReDim STabs(0). Each
                    ' later selection grows the array by one and keeps the names already stored.
                    If Ctr > 0 Then ReDim Preserve STabs(UBound(STabs) + 1)
                    STabs(Ctr).TableName = List1.Items(i).ToString
                    Ctr = Ctr + 1
                End If
            Next
            SConnType = "OLEDB"
            Me.Hide()
            GotoDestForm()
        Else
            MsgBox("Please Select Atleast one table", MsgBoxStyle.Critical, "Stop")
        End If
    End Sub
''' <summary>
''' Mirror of the folder option: this enables the container controls, disables the folder controls
''' and clears the list.
''' </summary>
Private Sub VFPFileOpt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VFPFileOpt.CheckedChanged
        If IsInitializing Then Exit Sub
        Dim Checked As Boolean = eventSender.Checked
        If Checked Then
            VFPFilename.Enabled = True
            brow2.Enabled = True
            Frame3.Enabled = True
            Frame2.Enabled = False
            FoxDir.Enabled = False
            brow1.Enabled = False
            DirLoadButt.Enabled = False
            DBCLoadButt.Enabled = True
            List1.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same confirmation prompt as the Cancel button.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        CnclButt_Click(sender, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
