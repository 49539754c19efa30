' This form is the table-mapping step of a session whose target is an SQL dump. On load it fills
' the destination table list from the source tables. It then either reads each source table's
' column schema or, when editing, rebuilds the source and destination column arrays from the saved
' mapping. Module-level arrays STabs, DTabs, Scols, Dcols and SDCols carry this state between
' forms: LoadColumns fills Scols and then SDCols, which NXTButt_Click later edits. A grid lists
' one row per source table, with a button that opens Form5SQL for that table. If columns cannot be
' loaded, the form reopens the source form for SDB and queues its own close.
Option Strict Off
Option Explicit On
Imports System.Data
Friend Class Form4SQL
	Inherits System.Windows.Forms.Form
    Dim sc(), dc() As DLColumns
    ''' <summary>
    ''' True once source columns are available; Load uses it to choose between building the grid and
    ''' falling back to the source form.
    ''' </summary>
    Dim IsSrcValid As Boolean
    Dim GridInit As Boolean
    Dim EnterCell As Boolean
    Dim DefConsOpt As String
    Dim DefIndOpt As String
    Dim DefImpDefVal As String
    ''' <summary>
    ''' Set while InitializeDG fills the grid, so DG_CellClick ignores events raised during that
    ''' fill.
    ''' </summary>
    Dim Initializing As Boolean

    Private Sub Form4SQL_FormClosing(eventSender As Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Works on a copy of the cancel flag and writes it back at the end.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' Only a close whose reason is None is confirmed here; any other reason goes through with
        ' Cancel left as it came in.
        If UnloadMode = CloseReason.None Then 'ask in all cases.
            If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                CloseSession()
            Else
                Cancel = True
            End If : End If
        ' Writing the flag back is what keeps the form open after a "No".
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKButt.Click
        Me.Close()
        SQLTargetFrm.Show()
    End Sub

    Private Sub Command1_Click()
        Form6.Show()
    End Sub


    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        If MsgBox("Are you sure to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
            CloseSession()
        End If
    End Sub


    Private Sub Form4SQL_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Call CenterForm(Me)
    End Sub


    Private Sub Form4SQL_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim i As Integer
        frmWait.Show()
        System.Windows.Forms.Application.DoEvents()
        IsSrcValid = False
        GridInit = True
        EnterCell = False
        ' Defaults are read once here and copied onto every table in LoadColumns.
        DefConsOpt = GetDefConsOpt()
        DefIndOpt = GetDefIndOpt()
        DefImpDefVal = GetDefImpDefVal()
        ' DTabs is sized to match STabs, so index i refers to the same table in both arrays.
        ReDim DTabs(UBound(STabs))
        For i = 0 To UBound(STabs)
            DTabs(i).TableName = STabs(i).TableName
            DTabs(i).TabId = STabs(i).TabId
            DTabs(i).OwnName = STabs(i).OwnName
        Next
        If Editing = False Then
            IsSrcValid = LoadColumns()
            BCKButt.Visible = True
        Else
            BCKButt.Visible = False
            ' Scols starts with one slot and grows by one for each later entry, so it ends with
            ' the same length and order as SDCols.
            ReDim Scols(0)
            For i = 0 To UBound(SDCols)
                If i > 0 Then
                    ReDim Preserve Scols(UBound(Scols) + 1)
                End If
                Scols(i).TabId = SDCols(i).TabId
                Scols(i).TabName = SDCols(i).TName
                Scols(i).Name = SDCols(i).SCName
                Scols(i).Datatype = SDCols(i).SOrgDtype
                Scols(i).GenericDatatype = SDCols(i).GenericDatatype
                Scols(i).ColCount = SDCols(i).SCCount
                Scols(i).ColWidth = SDCols(i).SWidth
                Scols(i).Pos = SDCols(i).Pos
                Scols(i).ColNumPrec = SDCols(i).SScale
                ' The saved Ignore flag becomes the Selected value on both the source side and the
                ' destination side.
                Scols(i).Selected = SDCols(i).Ignore
            Next
            ReDim Dcols(0)
            For i = 0 To UBound(SDCols)
                If i > 0 Then
                    ReDim Preserve Dcols(UBound(Dcols) + 1)
                End If
                Dcols(i).TabId = SDCols(i).TabId
                Dcols(i).TabName = SDCols(i).TName
                Dcols(i).Name = SDCols(i).DCName
                Dcols(i).Datatype = SDCols(i).DDType
                Dcols(i).ColWidth = SDCols(i).DWidth
                Dcols(i).ColNumPrec = SDCols(i).DScale
                Dcols(i).Pos = SDCols(i).Pos
                Dcols(i).ColCount = SDCols(i).DCCount
                Dcols(i).Selected = SDCols(i).Ignore
            Next
            ' When editing, the saved mapping counts as valid without querying the source again.
            IsSrcValid = True
            GridInit = False
        End If
        If IsSrcValid = True Then
            InitializeDG()
        Else
            frmWait.Close()
            ' The source form reopened depends on SDB; a value not listed here reopens no form.
            If SDB = "ORACLE" Then
                Form6.Show()
            ElseIf SDB = "ACCESS" Then
                MsgBox("Please ensure you have entered the correct username,password and System Database File if the DB is using one", MsgBoxStyle.OkOnly)
                Form2.Show()
            ElseIf SDB = "FOXPRO" Then
                Form10.Show()
            ElseIf SDB = "MySQL" Then
                MySQLSrc.Show()
            ElseIf SDB = "MSSQL" Then
                MSSQLSrc.Show()
            ElseIf SDB = "TEXT" Then
                Form11.Show()
            ElseIf SDB = "TEXTPOLL" Then
                Form11Poll.Show()
            ElseIf SDB = "EXCEL" Then
                ExcelSrc.Show()
            End If
            ' Close is queued instead of called, so it runs only after Load has returned.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If
        ' Runs on both paths, so on failure the wait form is closed a second time.
        frmWait.Close()

    End Sub


    ''' <summary>
    ''' Reads each source table's columns by running a query that returns no rows and passing the
    ''' reader to GetDLSchema. It appends one Scols entry per column and then copies Scols into
    ''' SDCols. It returns True on success, or False after showing the error and releasing the
    ''' reader, table and connection.
    ''' </summary>
    Public Function LoadColumns() As Boolean
        On Error GoTo L0
        Dim i As Short
        Dim SqlStr As String
        Dim j As Short
        Dim t As DLClass
        Dim DR As System.Data.IDataReader
        Dim DT As DataTable
        Dim cnt As Integer
        Dim MSG As String
        Dim TypeVal As String
        t = New DLClass
        DT = New DataTable
        ' Scols is rebuilt only when STabSql is 0; otherwise the existing Scols is copied straight
        ' into SDCols.
        If STabSql = 0 Then
            ' cnt is a running index across all tables, not within one table.
            ReDim Scols(0)
            cnt = 0
            t.OpenConnection(SConn, SConnType, SDB)
            For i = 0 To UBound(STabs)
                ' TabId is the table's index, which links its columns and its grid row back to
                ' STabs.
                STabs(i).TabId = i
                STabs(i).LoadOpt = "CREATE"
                ' WHERE 1=2 matches no rows, so only the column schema comes back. Quoting differs
                ' by database: Oracle uses an optional unquoted owner prefix, MySQL uses
                ' backticks, and MSSQL brackets both owner and table.
                If SDB = "ORACLE" Then
                    If Len(Trim(STabs(i).OwnName)) = 0 Then
                        SqlStr = "SELECT * FROM " & STabs(i).TableName & " WHERE 1=2"
                    Else
                        SqlStr = "SELECT * FROM " & STabs(i).OwnName & "." & STabs(i).TableName & " WHERE 1=2"
                    End If
                ElseIf SDB = "MySQL" Then
                    SqlStr = "SELECT * FROM `" & STabs(i).TableName & "` WHERE 1=2"
                ElseIf SDB = "MSSQL" Then
                    If Len(STabs(i).OwnName) = 0 Then
                        SqlStr = "SELECT * FROM [" & STabs(i).TableName & "] WHERE 1=2"
                    Else
                        SqlStr = "SELECT * FROM [" & STabs(i).OwnName & "].[" & STabs(i).TableName & "] WHERE 1=2"
                    End If
                ElseIf SDB = "TEXT" Or SDB = "TEXTPOLL" Then
                    ' Text sources get no WHERE clause.
                    SqlStr = "SELECT * FROM [" & STabs(i).TableName & "]"
                ElseIf SDB = "ODBC" Then
                    SqlStr = "SELECT * FROM " & STabs(i).TableName & " WHERE 1=2"
                Else
                    SqlStr = "SELECT * FROM [" & STabs(i).TableName & "] WHERE 1=2"
                End If
                DR = t.GetReader(SqlStr)
                DT = t.GetDLSchema(DR)
                ' For tables with 3 and 2 columns, Scols ends with indices 0 to 4 and Pos values 0
                ' to 4.
                For j = 0 To (DT.Rows.Count - 1)
                    If cnt > 0 Then
                        ReDim Preserve Scols(UBound(Scols) + 1)
                    End If
                    Scols(cnt).TabId = STabs(i).TabId
                    If SDB = "TEXT" Or SDB = "TEXTPOLL" Then
                        ' For text sources the name keeps only the part before the first dot, so
                        ' "orders.csv" becomes "orders".
                        Scols(cnt).TabName = Mid(STabs(i).TableName, 1, InStr(1, STabs(i).TableName, ".") - 1)
                    Else
                        Scols(cnt).TabName = STabs(i).TableName
                    End If
                    ' Each column stores its own table's total column count.
                    Scols(cnt).ColCount = CShort(DT.Rows.Count)
                    Scols(cnt).Name = DT.Rows(j)("FieldName").ToString
                    Scols(cnt).Datatype = DT.Rows(j)("NativeDatatype").ToString
                    Scols(cnt).GenericDatatype = DT.Rows(j)("Datatype").ToString
                    Scols(cnt).ColWidth = DT.Rows(j)("Width")
                    Scols(cnt).ColNumPrec = DT.Rows(j)("NumScale")
                    ' From MySQL to MSSQL, character columns wider than 8000 become Text with
                    ' width 0. A Varchar of width 10000 is changed; one of width 255 is kept.
                    ' Non-character types are left unchanged by the empty branch.
                    If SDB = "MySQL" And DDB_Renamed = "MSSQL" Then
                        TypeVal = DT.Rows(j)("NativeDataType").ToString
                        If TypeVal <> "Varchar" And TypeVal <> "VarChar" And TypeVal <> "VarWchar" And TypeVal <> "Char" And TypeVal <> "Wchar" Then

                        Else
                            If DT.Rows(j)("Width") > 8000 Then
                                Scols(cnt).Datatype = "Text"
                                Scols(cnt).ColWidth = 0
                            End If
                        End If
                    End If

                    Scols(cnt).Selected = 1
                    Scols(cnt).Pos = cnt
                    cnt = cnt + 1
                Next
                ' The reader is closed before the next table's query runs on the same connection.
                If DR.IsClosed = False Then
                    DR.Close()
                End If
                DT.Clear()
                ' Each table receives the default constraint, index and default-value options.
                STabs(i).ImpCons = DefConsOpt
                STabs(i).ImpInd = DefIndOpt
                STabs(i).ImpDefVal = DefImpDefVal
                SqlStr = ""
            Next
            t.CloseConnection()
        End If
        ' SDCols mirrors Scols one to one. SDtype and SOrgDtype both start as the source type, Pos
        ' and CPos equal the index, and every column starts selected.
        ReDim SDCols(UBound(Scols))
        For i = 0 To UBound(Scols)
            SDCols(i).TabId = Scols(i).TabId
            SDCols(i).TName = Scols(i).TabName
            SDCols(i).SCCount = Scols(i).ColCount
            SDCols(i).SCName = Scols(i).Name
            SDCols(i).SDtype = Scols(i).Datatype
            SDCols(i).SOrgDtype = Scols(i).Datatype
            SDCols(i).GenericDatatype = Scols(i).GenericDatatype
            SDCols(i).SWidth = Scols(i).ColWidth
            SDCols(i).SScale = Scols(i).ColNumPrec
            SDCols(i).Pos = i
            SDCols(i).CPos = i
            SDCols(i).SSelected = 1
        Next
        LoadColumns = True
        GridInit = False
        Exit Function
L0:
        ' An Oracle "Data type is not supported." error gets a longer explanation; every other
        ' error shows its description as it is.
        If SDB = "ORACLE" Then
            If Err.Description = "Data type is not supported." Then
                MSG = "Data type is not supported" & vbCrLf
                MSG = MSG & vbCrLf & vbCrLf & "Possible Causes:" & vbCrLf
                MSG = MSG & "1.Either Table contains Datatypes, Which is not supported." & vbCrLf
                MSG = MSG & "2.You have choosen an Old OLE DB Provider or ODBC Driver, Which does not support Long Datatypes" & vbCrLf
                MSG = MSG & "Please choose a new OLE Provider or ODBC Driver"
                Call MsgBox(MSG, MsgBoxStyle.Critical, "Stop")
            Else
                Call MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
            End If
        Else
            Call MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
        End If
        ' DR is still Nothing if the error happened before a reader was obtained, hence the check.
        If DR IsNot Nothing AndAlso DR.IsClosed = False Then
            DR.Close()
        End If
        If IsNothing(DT) = False Then
            DT.Dispose()
        End If
        If IsNothing(t) = False Then
            t.CloseConnection()
            t = Nothing
        End If
        LoadColumns = False
    End Function


    Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPButt.Click
        Call ShowDLHelp()
    End Sub


    ''' <summary>
    ''' Any column whose source or destination name equals SkipColumn is deselected before moving
    ''' on. The form is hidden rather than closed, so its state stays in place.
    ''' </summary>
    Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTButt.Click
        Dim i As Integer
        For i = 0 To UBound(SDCols)
            If SDCols(i).SCName = SkipColumn Or SDCols(i).DCName = SkipColumn Then
                SDCols(i).SSelected = False
            End If
        Next
        Me.Hide()
        Form13.Show()
    End Sub

    Private Sub DG_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellClick
        If Initializing Then
            Exit Sub
        End If
        ' Column 1 is the mapping button column, and row -1 is the header. Rows were added in
        ' STabs order, so the row index picks the matching table.
        If e.ColumnIndex = DG.Columns(1).Index And e.RowIndex >= 0 Then
            Dim FRM As New Form5SQL
            ' Form5SQL receives the table id through its label text and is shown modally.
            FRM.TabIDLabel.Text = CInt(STabs(e.RowIndex).TabId)
            FRM.SrcNam.Text = "Source:" & DG.Rows(e.RowIndex).Cells("SrcTab").Value
            FRM.ShowDialog()
        End If
    End Sub
    Private Sub InitializeDG()
        Dim TabCol As New DataGridViewTextBoxColumn
        Dim Colmap As New DataGridViewButtonColumn
        Dim TgTab As New DataGridViewTextBoxColumn
        TabCol.HeaderText = "Source Table"
        TabCol.Name = "SrcTab"
        TabCol.ReadOnly = True
        TabCol.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim ds As New DataGridViewCellStyle
        ds.Alignment = DataGridViewContentAlignment.MiddleCenter
        ds.NullValue = "Column Mapping"
        Colmap.DefaultCellStyle = ds
        Colmap.HeaderText = "Column Mapping"
        Colmap.Name = "ColMap"
        Colmap.Text = "Col Mapping"
        ' Because column text is used, every button shows "Col Mapping" and no per-row values are
        ' needed.
        Colmap.UseColumnTextForButtonValue = True
        Colmap.FlatStyle = Windows.Forms.FlatStyle.System

        TgTab.HeaderText = "Target Table"
        TgTab.Name = "TgtTab"
        TgTab.SortMode = DataGridViewColumnSortMode.Programmatic
        TgTab.ReadOnly = True
        DG.Columns.AddRange(New DataGridViewColumn() {TabCol, Colmap, TgTab})
        Initializing = True
        ' All rows are added in one call, one per STabs entry; the target column always reads "SQL
        ' Dump".
        DG.Rows.Add(UBound(STabs) + 1)
        For i = 0 To UBound(STabs)
            DG.Rows(i).Cells(0).Value = STabs(i).TableName
            DG.Rows(i).Cells(2).Value = "SQL Dump"
        Next
        Initializing = False

        DG.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DG.RowHeadersVisible = False

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        ' Checking the box sets every table's WhereCond to "1=2", which matches no rows, the same
        ' condition the schema queries use. Unchecking clears the condition on every table.
        If CheckBox1.CheckState = CheckState.Checked Then
            For i = 0 To UBound(STabs)
                STabs(i).WhereCond = "1=2"
            Next
        Else
            For i = 0 To UBound(STabs)
                STabs(i).WhereCond = ""
            Next
        End If
    End Sub
End Class
