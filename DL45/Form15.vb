' Lists the saved sessions of a SQL Compact repository database in a grid and lets the user run,
' edit, inspect or delete them. LoadSessionsInGrid opens a DLClass connection on RepConnection,
' writes the session count into Label4 and binds the session rows to SesDBGrid; it runs on load
' and after each delete. The row-action handlers refuse to act when Label4 holds zero or less,
' then read values by fixed column index from the row of the grid's current cell. The grid's
' column order (ID 0, name 1, source DB 2, target DB 3, log file 7) is therefore shared by every
' handler. Errors are trapped with On Error GoTo and reported in a message box instead of being
' raised.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.Common

Friend Class Form15
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set by Form15_Load: True only when the first grid load finished without an error.
	''' </summary>
	Dim LoadSuccess As Boolean
    Private Sub Closebutt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CloseButt.Click
        Me.Close()
        NavForm.Show()
    End Sub
    ''' <summary>
    ''' Wipes every session: the rows of SrcDcols, dltabs and SQLDumpSessions are removed before the
    ''' Sessions rows, and then all .log files in DLLogFolder are removed.
    ''' </summary>
    Private Sub DelAll_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles DelAllButt.Click
        On Error GoTo Err_
        Dim ans As Short
        Dim RepCon As DLClass
        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist to Delete", MsgBoxStyle.OkOnly, "Delete Session")
            Exit Sub
        End If
        ans = MsgBox("Are you sure you want to Delete All Sessions", MsgBoxStyle.YesNo, "Delete All Sessions?")
        If ans = vbYes Then
            Dim Cmd As DbCommand
            RepCon = New DLClass
            RepCon.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
            Cmd = RepCon.GetCommand2()
            Cmd.CommandText = "delete from SrcDcols"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "delete from dltabs"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "delete from SQLDumpSessions"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "delete from sessions"
            Cmd.ExecuteNonQuery()
            RepCon.CloseConnection()
            RepCon = Nothing
            ' Dir$ returns an empty string when no .log file matches, so Kill runs only when there
            ' is something to remove and cannot jump to Err_ after the database rows are already
            ' gone.
            If Dir$(DLLogFolder & "\" & "*.log") <> "" Then
                Kill(DLLogFolder & "\" & "*.log")
            End If
            MsgBox("All Sessions Deleted", MsgBoxStyle.Information, "Deleted")
            ' LoadSessionsInGrid re-reads the count from the database, so this value is
            ' overwritten right away.
            Label4.Text = "0"
            LoadSessionsInGrid()
        Else
            Exit Sub
        End If
        Exit Sub
Err_:
        ' RepCon is Nothing if the error came before the connection was created or after it was
        ' closed and released, which keeps the close from running twice.
        If Not RepCon Is Nothing Then RepCon.CloseConnection()
        MsgBox("Sessions Cannot be deleted" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error")
    End Sub

    Private Sub Form15_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    End Sub

	Private Sub Form15_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        On Error GoTo Err_
        LoadSessionsInGrid()
        LoadSuccess = True
        ToolTip1.SetToolTip(EditConnButt, "Click to Change Connection Settings Such as Server,Host Name," & vbCrLf & "Username, Password of Source or Target Database")
        Exit Sub
Err_:
        MsgBox("Error Opening Sessions" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error")
        LoadSuccess = False
    End Sub

    ''' <summary>
    ''' No error trap of its own, so a failure here lands in the handler of whichever caller is
    ''' running (Load, DelAll or DelButt).
    ''' </summary>
    Private Sub LoadSessionsInGrid()
        Dim Reader As DbDataReader
        Dim RepCon As DLClass
        Dim SesTabl As DataTable
        RepCon = New DLClass
        RepCon.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        ' The count reader is closed before the second query is issued, because both readers run
        ' on the same connection.
        Reader = RepCon.GetReader("select count(*) from Sessions")
        Reader.Read()
        Label4.Text = Reader.Item(0)
        Reader.Close()
        ' The column order of this select fixes the indexes the handlers read; style 108 renders
        ' LastRunTime as hh:mm:ss, and rows come newest ID first.
        Reader = RepCon.GetReader("select SessionID,SessionName,SourceDBName,TargetDBName,[DateCreated],[LastRunDate],Convert(NVarchar(10),[LastRunTime],108) as LastRunTime," & _
                                      "[LogFileName] from [Sessions] order by SessionID desc")
        SesTabl = New DataTable
        ' DataTable.Load consumes the reader, and it may close it, hence the IsClosed check before
        ' closing.
        SesTabl.Load(Reader)
        SesDBGrid.DataSource = SesTabl
        SesDBGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        If Reader.IsClosed = False Then Reader.Close()
        RepCon.CloseConnection()
    End Sub

    Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPButt.Click
        ShowDLHelp()
    End Sub

    Private Sub RunButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles RunButt.Click
        Dim Mode As Integer = SW_SHOWNORMAL
        Dim Ret As Integer
        Dim SesId As Integer
        Dim SessionName As String
        On Error GoTo Err_
        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist to Run", MsgBoxStyle.OkOnly, "Run Session")
            Exit Sub
        End If

        ' Uses the row of the current cell, not the selected rows; with no current cell this
        ' raises an error and goes to Err_.
        SesId = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
        SessionName = SesDBGrid.Item(1, SesDBGrid.CurrentCell.RowIndex).Value
        If Len(SesId) <= 0 Then
            MsgBox("Invalid Session ID.", MsgBoxStyle.Critical, "Stop")
            Exit Sub
        End If
        Ret = MsgBox("Run Session ID:" & SesId & " Name :" & SessionName, MsgBoxStyle.YesNo, "Run Session")
        If Ret = MsgBoxResult.No Then
            Exit Sub
        End If
        ' SW_SHOWNORMAL opens the window normally. DLRun.exe is looked up in the application folder and
        ' receives the ID plus ShowOutput as arguments.
        Ret = ShellExecute(Me.Handle.ToInt32(), "", "DLRun.exe", SesId & " ShowOutput", My.Application.Info.DirectoryPath, Mode)
        Exit Sub
Err_:
        MsgBox("Unable to Run Session", MsgBoxStyle.OkOnly, "Run")
    End Sub

    Private Sub EditButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles EditButt.Click
        Dim SesID As Integer
        On Error GoTo Err_
        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist to Edit", MsgBoxStyle.OkOnly, "Edit")
            Exit Sub
        End If
        ' EditSession does the loading of the session's data; an error inside it is reported here.
        SesID = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
        EditSession(SesID)
        Exit Sub
Err_:
        MsgBox("Error Occurred During Loading of Session Data." & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error")
    End Sub

    ''' <summary>
    ''' Deletes every row selected by its row header; for each session the child rows go first, then
    ''' its Sessions row, then its log file.
    ''' </summary>
    Private Sub DelButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles DelButt.Click
        Dim ans As Short
        Dim SesText As String
        Dim SesId As Integer
        Dim LogFile As String
        Dim RepCon As DLClass
        On Error GoTo Err_
        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist to Delete", MsgBoxStyle.OkOnly, "Delete Session")
            Exit Sub
        End If
        ' Only whole-row selection counts here; a selected cell without its row header leaves
        ' SelectedRows empty.
        If SesDBGrid.SelectedRows.Count = 0 Then
            MsgBox("Please select a Row/Rows by clicking on Row Header to Delete the Sessions", MsgBoxStyle.OkOnly, "Delete Session")
            Exit Sub
        End If
        ' These reads only feed the single-row confirmation text; the loop below takes its values
        ' from each selected row instead.
        SesId = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
        SesText = SesDBGrid.Item(1, SesDBGrid.CurrentCell.RowIndex).Value
        LogFile = SesDBGrid.Item(7, SesDBGrid.CurrentCell.RowIndex).Value
        'if only one row is selected
        If SesDBGrid.SelectedRows.Count = 1 Then
            SesId = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
            SesText = SesDBGrid.Item(1, SesDBGrid.CurrentCell.RowIndex).Value
            LogFile = SesDBGrid.Item(7, SesDBGrid.CurrentCell.RowIndex).Value
            ans = MsgBox("Are you sure you want to Delete Session ID: " & SesId & " Name :" & SesText, MsgBoxStyle.YesNo, "Delete Session?")
        Else
            If SesDBGrid.SelectedRows.Count > 1 Then
                ans = MsgBox("Are you sure you want to Delete selected sessions", MsgBoxStyle.YesNo, "Delete Selected Sessions?")
            End If
        End If
        ' ans stays zero if neither branch above asked, so nothing is deleted in that case.
        If ans = vbYes Then
            Dim Cmd As DbCommand
            Dim aRow As DataGridViewRow
            RepCon = New DLClass
            RepCon.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
            Cmd = RepCon.GetCommand2()
            ' DumpCmd is built once with one parameter, and only the parameter's Value changes for
            ' each row in the loop.
            Dim DumpCmd As DbCommand = RepCon.GetCommand2()
            DumpCmd.CommandText = "delete from SQLDumpSessions where SessionID=@SesId"
            DumpCmd.Parameters.Add(DumpCmd.CreateParameter())
            DumpCmd.Parameters(0).ParameterName = "@SesId"
            For Each aRow In SesDBGrid.SelectedRows
                SesId = aRow.Cells(0).Value
                SesText = aRow.Cells(1).Value
                LogFile = aRow.Cells(7).Value
                ' SesId is an Integer, so the concatenated SQL can only ever contain a number.
                Cmd.CommandText = "delete from SrcDcols where sessionid=" & SesId
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "delete from dltabs where sessionid=" & SesId
                Cmd.ExecuteNonQuery()
                DumpCmd.Parameters(0).Value = SesId
                DumpCmd.ExecuteNonQuery()
                Cmd.CommandText = "delete from sessions where sessionid=" & SesId
                Cmd.ExecuteNonQuery()
                ' Kill raises an error on a missing file or an empty name (for which Dir$ gives a file
                ' of the current folder), which would stop the loop and leave later rows undeleted.
                If Len(LogFile) > 0 AndAlso Dir$(LogFile) <> "" Then
                    Kill(LogFile)
                End If
            Next
            RepCon.CloseConnection()
            RepCon = Nothing
            ' The grid has not been reloaded yet, so SelectedRows still counts the rows just
            ' deleted.
            If SesDBGrid.SelectedRows.Count = 1 Then
                MsgBox("Session ID :" & SesId & " deleted.", MsgBoxStyle.Information, "Session Deleted")
            Else
                MsgBox("Selected Sessions Deleted", MsgBoxStyle.Information, "Sessions Deleted")
            End If
            ' Example: Label4 "5" with 2 rows selected gives "3"; the reload that follows replaces
            ' it with the database count.
            Label4.Text = CInt(Label4.Text) - SesDBGrid.SelectedRows.Count
            LoadSessionsInGrid()
        Else
            Exit Sub
        End If
        Exit Sub
Err_:
        ' If the error came mid-loop, the sessions handled before it remain deleted.
        If Not RepCon Is Nothing Then RepCon.CloseConnection()
        MsgBox("Session Cannot be deleted" & vbCrLf & Err.Description, MsgBoxStyle.Critical, "Error")
    End Sub

    ''' <summary>
    ''' Copies ID, name, source DB and target DB (columns 0 to 3) into the labels of a ViewTables
    ''' form and shows it modally.
    ''' </summary>
    Private Sub ViewTabButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles ViewTablesButt.Click
        Dim SesId As Integer
        On Error GoTo Err_
        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist", MsgBoxStyle.OkOnly, "View Log")
            Exit Sub
        End If
        SesId = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
        Dim ViewLogForm As ViewTables = New ViewTables
        ViewLogForm.SesIDLable.Text = SesId
        ViewLogForm.SesNameLabel.Text = SesDBGrid.Item(1, SesDBGrid.CurrentCell.RowIndex).Value
        ViewLogForm.SDBLabel.Text = SesDBGrid.Item(2, SesDBGrid.CurrentCell.RowIndex).Value
        ViewLogForm.DDBLabel.Text = SesDBGrid.Item(3, SesDBGrid.CurrentCell.RowIndex).Value
        ViewLogForm.ShowDialog()
        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Opens the log named in column 7 in a ShowLog form; Show is modeless, so several logs can
    ''' stay open next to this form.
    ''' </summary>
    Private Sub VLogButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles VLogButt.Click
        Dim SesId As Integer
        Dim SesName As String
        Dim LogFile As String
        On Error GoTo Err_
        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist", MsgBoxStyle.OkOnly, "View Log")
            Exit Sub
        End If
        SesId = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
        SesName = SesDBGrid.Item(1, SesDBGrid.CurrentCell.RowIndex).Value
        LogFile = SesDBGrid.Item(7, SesDBGrid.CurrentCell.RowIndex).Value
        ' An empty log file name is refused before any ShowLog form is created.
        If Len(LogFile) <= 0 Then
            MsgBox("Invalid Log File Name or No logfile Specified.", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If
        Dim ViewLogForm As ShowLog = New ShowLog
        ViewLogForm.Text = "Session Log for Session ID:" & SesId & " Name :" & SesName
        ViewLogForm.FileNam = LogFile
        ViewLogForm.Show()
        Exit Sub
Err_:
        MsgBox("Error Opening Log" & vbCrLf & Err.Description, MsgBoxStyle.OkOnly, "View Log")
    End Sub

    Private Sub EditConnButt_Click(sender As Object, e As System.EventArgs) Handles EditConnButt.Click
        Dim SesId As Integer
        On Error GoTo Err_
        ' The "T" edition value blocks this feature before any grid access takes place.
        If DLEdition = "T" Then
            MsgBox("Feature not available in Trial Edition")
            Exit Sub
        End If

        If Val(Label4.Text) <= 0 Then
            MsgBox("No Session Exist", MsgBoxStyle.OkOnly, "View Log")
            Exit Sub
        End If
        SesId = SesDBGrid.Item(0, SesDBGrid.CurrentCell.RowIndex).Value
        Dim EditConnForm As EditConnSettings = New EditConnSettings
        ' The session ID and name reach EditConnSettings only through its labels, which must
        ' therefore be set before ShowDialog.
        EditConnForm.SesIDLable.Text = SesId
        EditConnForm.SesNameLabel.Text = SesDBGrid.Item(1, SesDBGrid.CurrentCell.RowIndex).Value
        EditConnForm.ShowDialog()
        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

End Class
