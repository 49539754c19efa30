' Lists the tables recorded in DLTabs for the session whose ID is shown in SesIDLable, and lets
' the user remove the selected ones. ShowTables fills List1 with numbered source table names and
' stores each TabID as the item's data. The form's Load event and a successful removal both call
' ShowTables. Removal deletes the srcdcols and dltabs rows for each selected tab ID, then
' renumbers the remaining srcdcols pos values from zero. Each phase opens its own DLClass
' connection on RepConnection and closes it before the next phase starts.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class ViewTables
    Inherits System.Windows.Forms.Form
    Private Sub RemoveTablesButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles RemoveTablesButt.Click
        On Error GoTo err_Renamed

        If MsgBox("Are you sure you want to Remove selected tables from this session?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim cnt As Integer
        cnt = 0
        Dim i As Integer

        For i = 0 To List1.Items.Count - 1

            If List1.GetSelected(i) = True Then
                cnt = cnt + 1
            End If
        Next

        ' The selection count guards both ends, so the session always keeps at least one table.
        ' For example, with 3 tables listed and 3 selected, the removal is refused.
        If cnt = 0 Then
            MsgBox("Please select the tables you want to remove")
            Exit Sub
        End If

        If cnt = List1.Items.Count Then
            MsgBox("Cannot delete all the tables from Session. Please leave atleast one table in the Session or delete the Session instead")
            Exit Sub
        End If
        If cnt < 1 Then Exit Sub

        Dim dbcommand As DbCommand
        Dim DL As New DLClass
        DL.OpenConnection(RepConnection, "SQLCE", "SQLCompact")

        Dim s, cn As Integer

        'First delete all entries from srcdcols for this table
        For s = 0 To List1.Items.Count - 1
            ' Column rows go first, then the table row. Both use the tab ID that ShowTables stored
            ' as the item's data.
            If List1.GetSelected(s) = True Then
                ' The session ID text is joined into the SQL unquoted, so it must be numeric text
                ' for the statement to parse.
                dbcommand = DL.GetCommand("delete from srcdcols where sessionid=" & SesIDLable.Text & " and tabid=" & CStr(VB6.GetItemData(List1, s)))
                dbcommand.ExecuteNonQuery()

                dbcommand.Dispose()

                dbcommand = DL.GetCommand("delete from dltabs where sessionid=" & SesIDLable.Text & " and tabid=" & CStr(VB6.GetItemData(List1, s)))
                dbcommand.ExecuteNonQuery()

                dbcommand.Dispose()

            End If
        Next

        DL.CloseConnection()
        ' Clearing DL keeps the error handler from closing this connection a second time.
        DL = Nothing

        'Make entries in Srcdcols continuous

        Dim Selstr As String
        ' Ordering by pos keeps the columns' relative order while the gaps left by deleted tables
        ' are closed.
        Selstr = "select sessionid,tabid,pos from srcdcols where sessionid=" & Me.SesIDLable.Text & " order by pos"
        Dim UpdateStr As String : UpdateStr = ""
        Dim DV As New DLClass
        Dim Reader As DbDataReader
        Dim UpdateCommand As DbCommand

        DV.OpenConnection(RepConnection, "SQLCE", "SQLCompact")

        Reader = DV.GetReader(Selstr)
        cn = 0
        While Reader.Read = True

            ' Each row is matched by session, tab and old pos and gets the next counter value. For
            ' example, remaining positions 0, 2 and 5 become 0, 1 and 2.
            UpdateStr = "UPDATE srcdcols set pos=" & cn & " where sessionid="
            UpdateStr = UpdateStr & Reader("Sessionid")
            UpdateStr = UpdateStr & " AND tabid=" & Reader("TabID")
            UpdateStr = UpdateStr & "   and pos=" & Reader("pos")

            UpdateCommand = DV.GetCommand(UpdateStr)
            UpdateCommand.ExecuteNonQuery()
            UpdateCommand.Dispose()
            cn = cn + 1

        End While

        Reader.Close()
        DV.CloseConnection()

        'Show the new Data
        ShowTables()
        Exit Sub

' Reader, DV and dbcommand are procedure-scoped, so they are still Nothing if the error came
' before their phase.
err_Renamed:
        If Not Reader Is Nothing Then Reader.Close()
        If Not DV Is Nothing Then DV.CloseConnection()
        If Not dbcommand Is Nothing Then dbcommand.Dispose()
        If Not DL Is Nothing Then DL.CloseConnection()
        MsgBox("Error in deleting tables from Session" & vbCrLf & Err.Description)
    End Sub

    Private Sub CloseButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CloseButt.Click
        Me.Close()

    End Sub

    Private Sub ShowTables()
        On Error GoTo err_Handler

        Dim Count As Int16 = 0
        Dim dv2 As New DLClass
        dv2.OpenConnection(RepConnection, "SQLCE", "SQLCompact")
        Dim Reader2 As DbDataReader
        ' The session ID is concatenated unquoted, the same way as in the removal queries.
        Reader2 = dv2.GetReader("select tabid,SourceTableName,DestTableName from DLTabs WHERE SessionID=" & Me.SesIDLable.Text & " order by SourceTableName")
        Count = 0
        List1.Items.Clear()

        While Reader2.Read
            ' The label is 1-based. Count is the zero-based index that SetItemData needs, and it
            ' matches the item just added because the list was cleared.
            List1.Items.Add((Count + 1) & " ---- " & Reader2.Item("sourcetablename"))
            VB6.SetItemData(List1, Count, Reader2.Item("TabID"))
            Count = Count + 1
        End While

        If Reader2.IsClosed = False Then Reader2.Close()
        dv2.CloseConnection()
        ' A lone table cannot be removed, because the removal check refuses to leave a session
        ' without tables.
        If Count = 1 Then
            'Cannot delete last (single table from the session)
            RemoveTablesButt.Enabled = False
        End If
        Exit Sub

err_Handler:
        If Not Reader2 Is Nothing Then Reader2.Close()
        If Not dv2 Is Nothing Then dv2.CloseConnection()

        MsgBox("Error getting tables in the selected Session" & vbCrLf & Err().Description, MsgBoxStyle.Critical, "Error")
    End Sub

    Private Sub ViewTables_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowTables()
    End Sub
End Class
