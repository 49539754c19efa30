' Lets the user pair each source table with a target table and builds the column lists used by the
' next step. On load it reads defaults from My.Settings and names a default target for each source
' table (PopDestTables). It then reads each source table's columns into Scols (LoadColumns), marks
' which targets already exist (DestTabExist), builds Dcols from the target schema or from the
' source columns (CopySrcArrayToDestArray), and pairs both sides by position into SDCols (CCMap);
' in edit mode Scols and Dcols are rebuilt from the saved SDCols instead. InitializeDG then shows
' one row per table, and changing a row's target name reruns the _ForIndTable versions of those
' steps for that table only. STabs, DTabs, Scols, Dcols and SDCols are shared arrays linked by
' TabId, so these steps must run in this order.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form4

    ''' <summary>
    ''' Per-table slices that CMap refills from Scols and Dcols for one TabId at a time. CCMap and
    ''' CCMap_ForIndTable read them right after each CMap call, so they only describe the table
    ''' mapped last.
    ''' </summary>
    Private sc() As DLColumns
    Private dc() As DLColumns
    ''' <summary>
    ''' Whether the source column lists are usable: the result of LoadColumns in a new session, or
    ''' True once edit mode has rebuilt Scols and Dcols. Form4_Load builds the grid only when this
    ''' is True; otherwise it sends the user back to the source connection form.
    ''' </summary>
    Dim IsSrcValid As Boolean
    Dim GridInit As Boolean
    Dim EnterCell As Boolean
    ''' <summary>
    ''' Defaults read from My.Settings in Form4_Load. DestTabExist and DestTabExist_ForIndTable copy
    ''' them into every table entry they reset, so a table whose target is chosen again goes back to
    ''' these options instead of keeping its earlier choices.
    ''' </summary>
    Dim DefLoadOpt As String
    Dim DefConsOpt As String
    Dim DefIndOpt As String
    Dim DefImpDefVal As String
    ''' <summary>
    ''' Starts as True, so the grid handlers, which return early while it is set, ignore events
    ''' raised during InitializeComponent. The constructor clears it, and InitializeDG sets it again
    ''' while it fills the rows.
    ''' </summary>
    Dim Initializing As Boolean = True
    ''' <summary>
    ''' Carries the text typed into a target-table cell from DG_CellValidating to DG_CellValidated,
    ''' which writes it back into the cell.
    ''' </summary>
    Private newCellValue As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Cleared only after the designer code has run, so the DG handlers skip any events raised
        ' while the controls are set up.
        Initializing = False
        ' Makes this form an MDI child of MDIForm1 and makes sure that parent window is shown.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub
    ''' <summary>
    ''' Lets the user type a target table name that is not in the drop-down list. Index 2 is the
    ''' TgtTab combo column that InitializeDG adds. A combo cell accepts only values found in its
    ''' Items, so an unknown name is first added to this cell's own Items and then made the cell
    ''' value; the column's shared list and other rows are not changed.
    ''' </summary>
    Private Sub DG_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DG.CellValidating
        If e.ColumnIndex = DG.Columns(2).Index Then
            Dim cbo As DataGridViewComboBoxCell = DG.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ' a ComboBox is used for the cell display
            ' save the cell value for later update by the CellValidated event
            If Not cbo.Items.Contains(e.FormattedValue) Then
                cbo.Items.Add(e.FormattedValue)
                DG.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = cbo.Items(cbo.Items.Count - 1)
            End If
            ' Stored even when the name was already listed, because DG_CellValidated writes this
            ' value back for every validated target cell.
            newCellValue = e.FormattedValue
        End If
    End Sub

    ''' <summary>
    ''' The editing control of a combo cell normally allows picking from the list only. Switching it
    ''' to DropDown lets the user type a new name, which DG_CellValidating then adds to the cell's
    ''' items.
    ''' </summary>
    Private Sub DG_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DG.EditingControlShowing
        If DG.CurrentCellAddress.X = DG.Columns(2).Index Then
            Dim cbo As ComboBox = e.Control
            If Not cbo Is Nothing Then
                ' ensure the combobox will accept new values  
                cbo.DropDownStyle = ComboBoxStyle.DropDown
            End If
        End If
    End Sub

    ' when the validation succeeds,  
    ' update the cell with its new value  
    Private Sub DG_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DG.CellValidated
        ' Skipped while rows are being filled, so the values InitializeDG writes are not replaced
        ' by the empty starting newCellValue.
        If Initializing Then Exit Sub
        If e.ColumnIndex = DG.Columns(2).Index Then
            DG.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = newCellValue
        End If
    End Sub
    ''' <summary>
    ''' Runs when a target-table cell gets a new value. The name becomes DTabs(row).TableName; then
    ''' that table's source columns, target existence, target columns and SDCols pairing are
    ''' rebuilt, and its Description cell is updated. This depends on the grid row index equalling
    ''' the DTabs index. That holds because InitializeDG fills row i from DTabs(i), and
    ''' Button2_Click removes the matching entries from both.
    ''' </summary>
    Private Sub DG_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellValueChanged
        If Initializing Then Exit Sub
        If e.ColumnIndex = 2 Then
            DTabs(e.RowIndex).TableName = DG.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            ' Must run before the TableExists check below, because it calls
            ' DestTabExist_ForIndTable, which sets that flag for the new name.
            LoadColumns_ForIndTable(DTabs(e.RowIndex).TabId)
            ' Pairs the Scols and Dcols entries that were just reloaded. Run before the reload, it
            ' would pair the old columns.
            CCMap_ForIndTable(DTabs(e.RowIndex).TabId)
            If DTabs(e.RowIndex).TableExists = True Then
                ' Button2_Click compares these two Description texts literally, so any change to
                ' them must also be made there and in InitializeDG.
                DG.Rows(e.RowIndex).Cells("TabDesc").Value = "Target Table Exist"
            Else
                DG.Rows(e.RowIndex).Cells("TabDesc").Value = "Target Table Does Not Exist"
            End If
        End If
    End Sub

    Private Sub DG_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellClick
        If Initializing Then Exit Sub
        ' Column 1 is the ColMap button column. RowIndex is -1 for a header click, which is
        ' excluded here.
        If e.ColumnIndex = DG.Columns(1).Index And e.RowIndex >= 0 Then
            Dim tsc As New Form5
            tsc.TabIDLabel.Text = DTabs(e.RowIndex).TabId
            tsc.SourceTabName.Text = DG.Rows(e.RowIndex).Cells("SrcTab").Value
            tsc.DestTabName.Text = DG.Rows(e.RowIndex).Cells("TgtTab").Value
            ' Form5 is shown modally and gets the table's TabId and its current source and target
            ' names as label text.
            tsc.ShowDialog()
        End If
    End Sub
    Private Sub Form4_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As CloseReason = eventArgs.CloseReason
        ' Only a close whose CloseReason is None asks for confirmation: Yes ends the session
        ' through CloseSession, and No cancels the close. For any other reason, the Cancel value
        ' that arrived in eventArgs is passed back unchanged.
        If UnloadMode = System.Windows.Forms.CloseReason.None Then
            If MsgBox("Are you sure you want to close this session", MsgBoxStyle.YesNo, "Cancel Session") = MsgBoxResult.Yes Then
                Call CloseSession()
            Else
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub BckButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles BCKButt.Click
        ' Button2 is disabled once Button2_Click has dropped the tables whose targets already
        ' exist. Going back then calls Go_Back_To_Source_Form instead of reopening a target
        ' connection form.
        If Button2.Enabled = False Then
            Me.Close()
            Go_Back_To_Source_Form()
            Exit Sub
        End If

        Me.Close()
        ' Reopens the target connection form that matches DDB_Renamed. For any value not listed
        ' here, the form just closes and no other form is shown.
        If DDB_Renamed = "FOXPRO" Then
            Form3.Show()
        ElseIf DDB_Renamed = "ORACLE" Then
            Form9.Show()
        ElseIf DDB_Renamed = "ACCESS" Then
            Form8.Show()
        ElseIf DDB_Renamed = "MySQL" Then
            MySQLDest.Show()
        ElseIf DDB_Renamed = "MSSQL" Then
            MSSQLDest.Show()
        End If
    End Sub

    Private Sub CnclButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles CNCLButt.Click
        ' Outside edit mode, the whole session is closed after a confirmation. In edit mode the
        ' user is asked about unsaved changes, and Yes closes this form and Form1 and shows
        ' Form15.
        If Editing = False Then
            If MsgBox("Are you sure to cancel this Session?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                Call CloseSession()
            End If
        Else
            If MsgBox("Are you sure you want to exit without saving the changes?", MsgBoxStyle.YesNo, "Cancel") = MsgBoxResult.Yes Then
                Me.Close()
                Form1.Close()
                Form15.Show()
            End If
        End If
    End Sub

    Private Sub Form4_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        ' Centers the form every time it is activated, not only when it is first shown.
        CenterForm(Me)
    End Sub

    Private Sub Form4_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' DoEvents lets the wait form paint before the slow schema reads below block the UI
        ' thread.
        frmWait.Show()
        Application.DoEvents()
        IsSrcValid = False
        GridInit = True
        EnterCell = False

        ' These must be read before LoadColumns runs, because DestTabExist, which LoadColumns
        ' calls, copies them into each table entry.
        DefLoadOpt = My.Settings.LoadOpt
        DefConsOpt = My.Settings.ConsOpt
        DefIndOpt = My.Settings.IndOpt
        DefImpDefVal = My.Settings.ImpDefVal
        ' JustUpdate and DelRows are shared values that DestTabExist copies into both STabs and
        ' DTabs.
        JustUpdate = My.Settings.JustUpdate
        DelRows = My.Settings.DelRows
        ' Does nothing in edit mode, where DTabs is already filled.
        PopDestTables()

        ' In a new session, columns are read from the databases. In edit mode the target
        ' connection is checked first and existing targets are marked; then Scols and Dcols are
        ' rebuilt from the saved SDCols.
        If Editing = False Then
            IsSrcValid = LoadColumns()
            BCKButt.Visible = True
        Else
            BCKButt.Visible = False
            If DestTabExistForEditing() = False Then
                ' The close is posted with BeginInvoke so it runs after Load returns.
                ' DestTabExistForEditing has already shown the error.
                Me.BeginInvoke(New Windows.Forms.MethodInvoker(AddressOf Me.Close))
                Exit Sub
            End If
            ' Each SDCols row becomes one Scols entry and one Dcols entry at the same index, so
            ' placeholder rows named SkipColumn come back as columns too. Both arrays therefore
            ' end with exactly UBound(SDCols) + 1 entries.
            ReDim Scols(0)
            Dim I As Short
            For I = 0 To UBound(SDCols)
                If I > 0 Then ReDim Preserve Scols(UBound(Scols) + 1)
                Scols(I).TabId = SDCols(I).TabId
                Scols(I).TabName = SDCols(I).TName
                Scols(I).Name = SDCols(I).SCName
                Scols(I).Datatype = SDCols(I).SOrgDtype
                Scols(I).GenericDatatype = SDCols(I).GenericDatatype
                Scols(I).ColCount = SDCols(I).SCCount
                Scols(I).ColWidth = SDCols(I).SWidth
                Scols(I).Pos = SDCols(I).Pos
                Scols(I).ColNumPrec = SDCols(I).SScale
                ' On both sides, Selected is taken from the saved Ignore flag.
                Scols(I).Selected = SDCols(I).Ignore
            Next I

            ReDim Dcols(0)
            For I = 0 To UBound(SDCols)
                If I > 0 Then ReDim Preserve Dcols(UBound(Dcols) + 1)
                Dcols(I).TabId = SDCols(I).TabId
                Dcols(I).TabName = SDCols(I).TName
                Dcols(I).Name = SDCols(I).DCName
                Dcols(I).Datatype = SDCols(I).DDType
                Dcols(I).ColWidth = SDCols(I).DWidth
                Dcols(I).ColNumPrec = SDCols(I).DScale
                Dcols(I).Pos = SDCols(I).Pos
                Dcols(I).ColCount = SDCols(I).DCCount
                Dcols(I).Selected = SDCols(I).Ignore
            Next I
            ' Edit mode reads no schema that could fail, so the source counts as valid once the
            ' copy is done.
            IsSrcValid = True
            GridInit = False
        End If
        If IsSrcValid = True Then
            ' CCMap is skipped in edit mode because SDCols already holds the saved pairing that
            ' Scols and Dcols were just rebuilt from.
            If Editing = False Then CCMap()
        Else
            frmWait.Close()
            ' A failed column load posts a close for this form and reopens the source connection
            ' form that matches SDB. For an SDB value not listed here, no form is shown.
            Me.BeginInvoke(New Windows.Forms.MethodInvoker(AddressOf Me.Close))
            If SDB = "ORACLE" Then
                Form6.Show()  ' Load Source connection form
            ElseIf SDB = "ACCESS" Then
                Form2.Show() ' Load Source connection form
            ElseIf SDB = "FOXPRO" Then
                Form10.Show() ' Load Source connection form
            ElseIf SDB = "MySQL" Then
                MySQLSrc.Show() ' Load Source connection form
            ElseIf SDB = "MSSQL" Then
                MSSQLSrc.Show() ' Load Source connection form
            ElseIf SDB = "TEXT" Then
                Form11.Show() ' Load Source connection form
            ElseIf SDB = "TEXTPOLL" Then
                Form11Poll.Show() ' Load Source connection form
            ElseIf SDB = "EXCEL" Then
                ExcelSrc.Show() ' Load Source connection form
            End If
        End If
        If IsSrcValid = True Then
            ' The grid is built only after the columns have loaded and CCMap has run, so SDCols is
            ' ready before any row can be changed.
            InitializeDG()
        End If
        frmWait.Close()
    End Sub

    ''' <summary>
    ''' Gives each source table a default target entry at the same index in DTabs and sets TabId to
    ''' that index on both sides; this is how the two arrays are first linked. The target name
    ''' depends on which side, if either, is "TEXT" or "TEXTPOLL".
    ''' </summary>
    Private Sub PopDestTables()
        If Editing = True Then Exit Sub
        ReDim DTabs(UBound(STabs))
        Dim i As Int16
        For i = 0 To UBound(STabs)
            ' When neither side is text, the target keeps the source name and takes its owner from
            ' MSSQLDestSchema.
            If SDB <> "TEXT" And SDB <> "TEXTPOLL" And DDB_Renamed <> "TEXT" Then
                DTabs(i).TableName = STabs(i).TableName
                DTabs(i).OwnName = MSSQLDestSchema
            ElseIf (SDB = "TEXT" Or SDB = "TEXTPOLL") And DDB_Renamed <> "TEXT" Then
                ' For a text source, the target name is the file name up to its first dot, so
                ' "orders.csv" becomes "orders". The name must contain a dot.
                DTabs(i).TableName = Mid(STabs(i).TableName, 1, InStr(1, STabs(i).TableName, ".") - 1)
                DTabs(i).OwnName = MSSQLDestSchema
            ElseIf (SDB <> "TEXT" And SDB <> "TEXTPOLL") And DDB_Renamed = "TEXT" Then
                ' For a text target, the path is TextDirDest, a backslash if the directory lacks
                ' one, the table name and then FileExt; "C:\out" and "orders" give "C:\out\orders"
                ' followed by FileExt. ColHeader is 1 when DFirstColLine is True and 0 otherwise.
                DTabs(i).TableName = TextDirDest & IIf(Strings.Right(TextDirDest, 1) <> "\", "\", "") & STabs(i).TableName & FileExt
                DTabs(i).ColHeader = IIf(DFirstColLine = True, 1, 0)
                DTabs(i).DelimChar = DFormat
            ElseIf (SDB = "TEXT" Or SDB = "TEXTPOLL") And DDB_Renamed = "TEXT" Then
                ' Text to text applies both rules: the source name is cut at its first dot and
                ' then placed in TextDirDest.
                DTabs(i).TableName = TextDirDest & IIf(Strings.Right(TextDirDest, 1) <> "\", "\", "") & Mid(STabs(i).TableName, 1, InStr(1, STabs(i).TableName, ".") - 1) & FileExt
                DTabs(i).ColHeader = IIf(DFirstColLine = True, 1, 0)
                DTabs(i).DelimChar = DFormat
            End If
            STabs(i).TabId = i
            DTabs(i).TabId = i
        Next
    End Sub

    ''' <summary>
    ''' Builds the four grid columns and one row per table. The target column's drop-down lists the
    ''' existing target tables collected in DestTabList, plus every default target name not already
    ''' among them, so each row's starting value is a valid item.
    ''' </summary>
    Private Sub InitializeDG()
        Dim DestTabs(0) As String
        Dim DestTabsCount As Integer
        Dim i As Integer = Nothing
        Dim newTable As String

        ' DestTabs starts with one slot and grows only from the second item on, so n items fill
        ' indexes 0 to n-1.
        For i = 0 To DestTabList.Items.Count - 1
            If i > 0 Then ReDim Preserve DestTabs(UBound(DestTabs) + 1)
            DestTabs(i) = DestTabList.Items.Item(i).ToString
        Next
        DestTabsCount = UBound(DestTabs)
        For i = 0 To UBound(DTabs)
            newTable = DTabs(i).TableName
            If Array.IndexOf(DestTabs, DTabs(i).TableName) < 0 Then
                ' Grows the array unless it is still the single empty starting slot: when
                ' DestTabList is empty and no name has been added yet, the first new name goes
                ' into index 0. For example, no existing tables and DTabs names A and B give {A,
                ' B}; one existing table T gives {T, A, B}. Array.IndexOf compares exactly, so
                ' names that differ only in case are added again.
                If DestTabsCount > 0 Or DestTabList.Items.Count > 0 Then ReDim Preserve DestTabs(UBound(DestTabs) + 1)
                DestTabs(UBound(DestTabs)) = newTable
                DestTabsCount = DestTabsCount + 1
            End If
        Next
        ' Columns are added in the order SrcTab, ColMap, TgtTab, TabDesc. The event handlers and
        ' Button2_Click refer to them by index 0 to 3, so this order must not change.
        Dim SrcTxtCol As New DataGridViewTextBoxColumn
        Dim MapCol As New DataGridViewButtonColumn
        Dim DestTxtCol As New DataGridViewComboBoxColumn
        Dim TabDescTxtCol As New DataGridViewTextBoxColumn
        SrcTxtCol.HeaderText = "Source Table"
        SrcTxtCol.Name = "SrcTab"
        SrcTxtCol.ReadOnly = True
        SrcTxtCol.SortMode = DataGridViewColumnSortMode.Programmatic
        SrcTxtCol.Resizable = DataGridViewTriState.True
        Dim style As New DataGridViewCellStyle
        style.Alignment = DataGridViewContentAlignment.MiddleCenter
        style.NullValue = "Column Mapping"
        MapCol.DefaultCellStyle = style
        MapCol.HeaderText = "Column Mapping"
        MapCol.Name = "ColMap"
        MapCol.Text = "Col Mapping"
        ' Shows the column Text on every button instead of a cell value.
        MapCol.UseColumnTextForButtonValue = True
        MapCol.FlatStyle = FlatStyle.System
        DestTxtCol.HeaderText = "Target Table"
        DestTxtCol.Items.AddRange(DestTabs)
        DestTxtCol.Name = "TgtTab"
        DestTxtCol.SortMode = DataGridViewColumnSortMode.Programmatic
        DestTxtCol.DisplayStyle = DataGridViewComboBoxDisplayStyle.ComboBox
        DestTxtCol.Resizable = DataGridViewTriState.True
        TabDescTxtCol.HeaderText = "Description"
        TabDescTxtCol.Name = "TabDesc"
        TabDescTxtCol.ReadOnly = True
        TabDescTxtCol.SortMode = DataGridViewColumnSortMode.Programmatic
        TabDescTxtCol.Resizable = DataGridViewTriState.True
        DG.Columns.AddRange(SrcTxtCol, MapCol, DestTxtCol, TabDescTxtCol)

        ' Set around the fill so DG_CellValueChanged and DG_CellValidated ignore the values
        ' written here; without it, every row would trigger a schema reload.
        Initializing = True
        ' Adds one blank row per STabs entry; row i is then filled from STabs(i) and DTabs(i).
        DG.Rows.Add(UBound(STabs) + 1)
        For i = 0 To UBound(STabs)
            DG.Rows(i).Cells(0).Value = STabs(i).TableName
            DG.Rows(i).Cells(2).Value = DTabs(i).TableName
            If DTabs(i).TableExists = True Then
                DG.Rows(i).Cells(3).Value = "Target Table Exist"
            Else
                DG.Rows(i).Cells(3).Value = "Target Table Does Not Exist"
            End If
        Next i
        Initializing = False
        DG.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        DG.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Reads the column schema of every source table into Scols, builds target existence and Dcols,
    ''' and picks comparison columns. Returns True on success. On any error it shows a message,
    ''' closes the connection and returns False, and Form4_Load then sends the user back to the
    ''' source connection form.
    ''' </summary>
    Function LoadColumns() As Boolean
        On Error GoTo ErrHandler
        Dim retval As Boolean
        Dim Connected As Boolean
        Dim UserID As String
        Dim PWD As String
        Dim SrcOwn As String
        Dim SrcTab As String
        Dim SqlStr As String
        Dim X As Short
        Dim i, RecCnt As Short
        Dim ErrMsg As String
        Dim DLMethods As New DL45.DLClass
        Dim DLReader As IDataReader
        Dim DTable As New DataTable
        Dim IsConnected As Boolean
        Dim ColName As String
        Dim RowCount As Integer
        Dim NativeType As String

        ' The schema is read only when STabSql is 0. Otherwise Scols and Dcols are used as they
        ' stand, and only the comparison columns below are set.
        If STabSql = 0 Then
            ReDim Scols(0)
            X = 0
            ' One source connection serves all tables and is closed at the end or in the error
            ' handler.
            DLMethods.OpenConnection(SConn, SConnType, SDB)
            For i = 0 To UBound(STabs)
                If SDB = "ORACLE" Then
                    SrcOwn = STabs(i).OwnName
                    SrcTab = STabs(i).TableName
                    If Len(Trim(STabs(i).OwnName)) = 0 Then
                        ' The WHERE 1=2 filter returns no rows, so the reader supplies only the
                        ' column schema. Each SDB value gets its own quoting: a plain name with an
                        ' optional owner prefix, backticks, or square brackets.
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
                    ' Text sources are read without the filter.
                    SqlStr = "SELECT * FROM [" & STabs(i).TableName & "]"
                ElseIf SDB = "ODBC" Then
                    SqlStr = "SELECT * FROM " & STabs(i).TableName & " WHERE 1=2"
                Else
                    SqlStr = "SELECT * FROM [" & STabs(i).TableName & "] WHERE 1=2"
                End If
                ' GetDLSchema turns the reader into a DataTable with one row per column, read
                ' below through its FieldName, NativeDatatype, Datatype, Width and NumScale
                ' fields.
                DLReader = DLMethods.GetReader(SqlStr)
                DTable = DLMethods.GetDLSchema(DLReader)
                For RecCnt = 0 To DTable.Rows.Count - 1
                    ' X counts columns across all tables, so Scols is one flat list; each entry
                    ' carries its table's TabId, and ColCount repeats that table's column total on
                    ' every entry. The array starts with one slot and grows only from the second
                    ' column on.
                    If X > 0 Then ReDim Preserve Scols(UBound(Scols) + 1)
                    Scols(X).TabId = STabs(i).TabId
                    If SDB = "TEXT" Or SDB = "TEXTPOLL" Then
                        ' For text sources the table name is cut at the first dot, matching the
                        ' target name that PopDestTables built.
                        Scols(X).TabName = Mid(STabs(i).TableName, 1, InStr(1, STabs(i).TableName, ".") - 1)
                    Else
                        Scols(X).TabName = STabs(i).TableName
                    End If
                    Scols(X).ColCount = DTable.Rows.Count
                    Scols(X).Name = DTable.Rows(RecCnt).Item("FieldName").ToString
                    Scols(X).Datatype = DTable.Rows(RecCnt).Item("NativeDatatype").ToString
                    Scols(X).GenericDatatype = DTable.Rows(RecCnt).Item("Datatype").ToString
                    Scols(X).ColWidth = DTable.Rows(RecCnt).Item("Width")
                    Scols(X).ColNumPrec = DTable.Rows(RecCnt).Item("NumScale")
                    ' From a "MySQL" source to an "MSSQL" target, a character column wider than
                    ' 8000 becomes type "Text" with width 0: a VarChar of width 10000 is changed,
                    ' one of width 255 is kept. Other types jump straight to BPN. The type names
                    ' are compared case-sensitively, which is why both the VarChar and Varchar
                    ' spellings appear.
                    If SDB = "MySQL" And DDB_Renamed = "MSSQL" Then
                        NativeType = DTable.Rows(RecCnt).Item("NativeDataType").ToString
                        If NativeType <> "VarChar" And NativeType <> "VarWchar" And NativeType <> "Char" And NativeType <> "Wchar" And NativeType <> "Varchar" Then
                            GoTo BPN
                        Else
                            If DTable.Rows(RecCnt).Item("Width") > 8000 Then
                                Scols(X).Datatype = "Text"
                                Scols(X).ColWidth = 0
                            End If
                        End If
                    End If
BPN:
                    ' Every column starts selected, and Pos is its index in the flat Scols list.
                    Scols(X).Selected = 1
                    Scols(X).Pos = X
                    X = X + 1
                Next
                ' Each table's reader is closed before the next table is read on the same
                ' connection.
                DLReader.Close()


                SqlStr = ""
            Next
            ' Order matters: DestTabExist sets TableExists, which CopySrcArrayToDestArray uses to
            ' decide whether to read the target schema or derive the columns from Scols.
            Call DestTabExist()
            Call CopySrcArrayToDestArray()
        End If
        ' The default comparison columns are the first Scols and first Dcols entry of each table,
        ' found by TabId. The primary key lookup below overwrites them when a key is found.
        For X = 0 To UBound(STabs)
            For i = 0 To UBound(Scols)
                If Scols(i).TabId = STabs(X).TabId Then
                    STabs(X).SCName1 = Scols(i).Name
                    Exit For
                End If
            Next
        Next
        For X = 0 To UBound(STabs)
            For i = 0 To UBound(Dcols)
                If Dcols(i).TabId = STabs(X).TabId Then
                    STabs(X).DCName1 = Dcols(i).Name
                    Exit For
                End If
            Next
        Next
        ' GetPriKeyCols returns the key column names as a comma-separated list. Two to four names
        ' fill slots 1 to 4 in order, and a single name fills slot 1; with five or more, the
        ' first-column defaults stay. For example, "ID,CODE" gives SCName1 ID and SCName2 CODE.
        ' Each target slot gets the same name if the target table has that column (compared
        ' without case), and an empty string otherwise.
        Dim PKList, A() As String
        PKList = ""
        For X = 0 To UBound(STabs)
            PKList = GetPriKeyCols(STabs(X).TableName, STabs(X).OwnName)
            If PKList <> "" Then
                If InStr(PKList, ",") > 0 Then
                    A = Split(PKList, ",")
                    If UBound(A) = 1 Then
                        STabs(X).SCName1 = A(0)
                        STabs(X).SCName2 = A(1)
                        STabs(X).DCName1 = GetDestPKCols(A(0), STabs(X).TabId)
                        STabs(X).DCName2 = GetDestPKCols(A(1), STabs(X).TabId)
                    End If
                    If UBound(A) = 2 Then
                        STabs(X).SCName1 = A(0)
                        STabs(X).SCName2 = A(1)
                        STabs(X).SCName3 = A(2)
                        STabs(X).DCName1 = GetDestPKCols(A(0), STabs(X).TabId)
                        STabs(X).DCName2 = GetDestPKCols(A(1), STabs(X).TabId)
                        STabs(X).DCName3 = GetDestPKCols(A(2), STabs(X).TabId)
                    End If
                    If UBound(A) = 3 Then
                        STabs(X).SCName1 = A(0)
                        STabs(X).SCName2 = A(1)
                        STabs(X).SCName3 = A(2)
                        STabs(X).SCName4 = A(3)
                        STabs(X).DCName1 = GetDestPKCols(A(0), STabs(X).TabId)
                        STabs(X).DCName2 = GetDestPKCols(A(1), STabs(X).TabId)
                        STabs(X).DCName3 = GetDestPKCols(A(2), STabs(X).TabId)
                        STabs(X).DCName4 = GetDestPKCols(A(3), STabs(X).TabId)
                    End If
                Else
                    STabs(X).SCName1 = PKList
                    STabs(X).DCName1 = GetDestPKCols(PKList, STabs(X).TabId)
                End If
            End If
        Next
        DLMethods.CloseConnection()
        If Not (DLMethods Is Nothing) Then DLMethods = Nothing
        LoadColumns = True
        GridInit = False
        Exit Function
' Reached from any error above. When the source or target is "ORACLE", the message is more
' detailed, and the data-type text is compared literally with Err.Description.
ErrHandler:
        If SDB = "ORACLE" Or DDB_Renamed = "ORACLE" Then
            If Err.Description = "Data type is not supported." Then
                ErrMsg = "Data type is not supported" & vbCrLf
                ErrMsg = ErrMsg & vbCrLf & vbCrLf & "Possible Causes:" & vbCrLf
                ErrMsg = ErrMsg & "1.Either Table contains Datatypes, Which is not supported." & vbCrLf
                ErrMsg = ErrMsg & "2.You have choosen an Old OLE DB Provider or ODBC Driver, Which does not support Long Datatypes" & vbCrLf
                ErrMsg = ErrMsg & "Please choose a new OLE Provider or ODBC Driver"
                MsgBox(ErrMsg, MsgBoxStyle.Critical, "Stop")
            Else
                ErrMsg = "Calling Proc. LoadColumns"
                ErrMsg = "Calling Line : " & Erl()
                ' SrcOwn and SrcTab are set only in the "ORACLE" source branch of the loop, so
                ' they are blank here for other sources.
                ErrMsg = ErrMsg & vbCrLf & "SrcOwn : " & SrcOwn & "::SrcTab :" & SrcTab
                ErrMsg = ErrMsg & vbCrLf & "SqlStr :" & SqlStr
                ErrMsg = ErrMsg & vbCrLf & Err.Description
                MsgBox(ErrMsg, MsgBoxStyle.Critical, "Stop")
                ErrMsg = ""
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
        End If
        DLMethods.CloseConnection()
        If Not (DLMethods Is Nothing) Then DLMethods = Nothing
        ' False makes Form4_Load close this form and reopen the source connection form.
        LoadColumns = False
    End Function
    ''' <summary>
    ''' Returns ColName, spelled as the caller passed it, when table TabID in Dcols has a column of
    ''' that name (compared without case), and an empty string otherwise. The outer loop over STabs
    ''' only requires that some source table carries that TabId. Exit For leaves only the inner
    ''' loop, which does not change the result.
    ''' </summary>
    Private Function GetDestPKCols(ByVal ColName As String, ByVal TabID As Integer) As String
        Dim i, X As Integer
        GetDestPKCols = ""
        For i = 0 To UBound(STabs)
            For X = 0 To UBound(Dcols)
                If Dcols(X).TabId = STabs(i).TabId And UCase(ColName) = UCase(Dcols(X).Name) And Dcols(X).TabId = TabID Then
                    GetDestPKCols = ColName
                    Exit For
                End If
            Next
        Next

    End Function
    ''' <summary>
    ''' Rebuilds Dcols for all tables. If a target already exists, its columns are read from the
    ''' target database; if not, each of the table's Scols entries gives a column with the same name
    ''' and size and a type from GetTgtDatatype. X runs across all tables, as in LoadColumns, so
    ''' Dcols is one flat list tagged by TabId.
    ''' </summary>
    Private Sub CopySrcArrayToDestArray()
        Dim SqlStr As String
        Dim X As Short
        Dim i, J, RecCnt As Short
        Dim DLMethods As New DL45.DLClass
        Dim DLReader As System.Data.IDataReader
        Dim DTable As New DataTable
        Dim DestTable As String

        X = 0
        ReDim Dcols(0)
        ' No connection is opened for a "TEXT" target. DestTabExist marks every text target as not
        ' existing, so only the branch that derives columns from Scols runs, and that branch needs
        ' no connection.
        If DDB_Renamed <> "TEXT" Then
            DLMethods.OpenConnection(DConn, DConnType, DDB_Renamed)
        End If
        For i = 0 To UBound(STabs)
            If DTabs(i).TableExists = True Then
                If DDB_Renamed = "ORACLE" Then
                    ' ToOracle converts the name before the query is built; DestTabExist uses the
                    ' same conversion when it matches names.
                    DestTable = ToOracle(DTabs(i).TableName)
                    SqlStr = "select * from " & DestTable & " where 1=2"
                ElseIf DDB_Renamed = "MySQL" Then
                    DestTable = DTabs(i).TableName
                    SqlStr = "select * from `" & DestTable & "` where 1=2"
                ElseIf DDB_Renamed = "MSSQL" Then
                    DestTable = DTabs(i).TableName
                    ' When MSSQLDestSchema is set, it prefixes the bracketed table name.
                    If Len(MSSQLDestSchema) = 0 Then
                        SqlStr = "select * from [" & DestTable & "] where 1=2"
                    Else
                        SqlStr = "select * from [" & MSSQLDestSchema & "].[" & DestTable & "] where 1=2"
                    End If
                Else
                    DestTable = DTabs(i).TableName
                    SqlStr = "select * from [" & DestTable & "] where 1=2"
                End If

                DLReader = DLMethods.GetReader(SqlStr)
                DTable = DLMethods.GetDLSchema(DLReader)
                For RecCnt = 0 To DTable.Rows.Count - 1
                    If X > 0 Then ReDim Preserve Dcols(UBound(Dcols) + 1)
                    Dcols(X).TabId = DTabs(i).TabId
                    Dcols(X).TabName = DTabs(i).TableName
                    Dcols(X).ColCount = DTable.Rows.Count
                    Dcols(X).Name = DTable.Rows(RecCnt).Item("FieldName").ToString
                    Dcols(X).Datatype = DTable.Rows(RecCnt).Item("NativeDatatype").ToString
                    Dcols(X).GenericDatatype = DTable.Rows(RecCnt).Item("Datatype").ToString
                    Dcols(X).ColWidth = DTable.Rows(RecCnt).Item("Width")
                    Dcols(X).ColNumPrec = DTable.Rows(RecCnt).Item("NumScale")
                    Dcols(X).Pos = X
                    X = X + 1
                Next
                If DLReader.IsClosed = False Then DLReader.Close()
            Else
                    ' Derived columns keep the source width, numeric width and scale; only the
                    ' type is mapped.
                    For J = 0 To UBound(Scols)
                        If Scols(J).TabId = DTabs(i).TabId Then
                            If X > 0 Then ReDim Preserve Dcols(UBound(Dcols) + 1)
                            Dcols(X).TabId = DTabs(i).TabId
                            Dcols(X).TabName = Scols(J).TabName
                            Dcols(X).ColCount = Scols(J).ColCount
                            Dcols(X).Name = Scols(J).Name
                            Dcols(X).Datatype = GetTgtDatatype(Scols(J).Datatype, Scols(J).GenericDatatype)
                            Dcols(X).GenericDatatype = Scols(J).GenericDatatype
                            Dcols(X).ColWidth = Scols(J).ColWidth
                            Dcols(X).ColNumwidth = Scols(J).ColNumwidth
                            Dcols(X).ColNumPrec = Scols(J).ColNumPrec
                            Dcols(X).Pos = X
                            If SDB = "MSSQL" And DDB_Renamed <> "MSSQL" Then
                                ' A "UNIQUEIDENTIFIER" source column going to any other target
                                ' gets width 36, the length of a GUID written as text with
                                ' hyphens.
                                If UCase(Scols(J).Datatype) = "UNIQUEIDENTIFIER" Then Dcols(X).ColWidth = 36
                            End If
                            X = X + 1
                        End If
                    Next J
                End If

        Next
        DLMethods.CloseConnection()
        If Not (DLMethods Is Nothing) Then DLMethods = Nothing
    End Sub
    ''' <summary>
    ''' Marks which default target tables already exist and resets every table's load options to the
    ''' My.Settings defaults. It also refills DestTabList with every table name the target reports;
    ''' InitializeDG later offers these as drop-down items.
    ''' </summary>
    Private Sub DestTabExist()
        Dim i As Short
        DestTabList.Items.Clear()
        Dim DLMethods As New DL45.DLClass
        If DDB_Renamed <> "TEXT" Then
            DLMethods.OpenConnection(DConn, DConnType, DDB_Renamed)
        End If
        ' A "TEXT" target never counts as existing. FirstTimeLoadOpt stays empty, and the
        ' constraint, index and default-value options are not set.
        If DDB_Renamed = "TEXT" Then
            For i = 0 To UBound(STabs)
                DTabs(i).TableExists = False
                STabs(i).TableExists = False
                STabs(i).LoadOpt = DefLoadOpt
                DTabs(i).LoadOpt = DefLoadOpt
                DTabs(i).FirstTimeLoadOpt = ""
                STabs(i).FirstTimeLoadOpt = ""
                STabs(i).ErrAllowed = G_ErrAllowed
            Next
            DLMethods.CloseConnection()
            Exit Sub
        End If
        Dim DestTable As New DataTable
        ' The table list is filtered by MSSQLDestSchema for "MSSQL" and by MySQLDestDB for
        ' "MySQL"; other targets pass an empty filter.
        If DDB_Renamed = "MSSQL" Then
            DestTable = DLMethods.DLTableList(MSSQLDestSchema)
        ElseIf DDB_Renamed = "MySQL" Then
            DestTable = DLMethods.DLTableList(MySQLDestDB)
        Else
            DestTable = DLMethods.DLTableList("")
        End If
        ' Every table is first assumed missing, with FirstTimeLoadOpt set to "CREATE"; the
        ' matching pass below clears that for tables found in the list.
        For i = 0 To UBound(STabs)
            DTabs(i).TableExists = False
            STabs(i).TableExists = False
            STabs(i).LoadOpt = DefLoadOpt
            DTabs(i).LoadOpt = DefLoadOpt
            STabs(i).ImpCons = DefConsOpt
            STabs(i).ImpInd = DefIndOpt
            STabs(i).ImpDefVal = DefImpDefVal
            STabs(i).ErrAllowed = G_ErrAllowed
            DTabs(i).FirstTimeLoadOpt = "CREATE"
            STabs(i).FirstTimeLoadOpt = "CREATE"
            STabs(i).JustUpdate = JustUpdate
            DTabs(i).JustUpdate = JustUpdate
            STabs(i).DelRows = DelRows
            DTabs(i).DelRows = DelRows
        Next

        Dim J As Short
        ' Each listed table is compared, without case and with spaces trimmed, against every
        ' default target name; "ORACLE" names go through ToOracle first. A match sets TableExists
        ' on both STabs and DTabs at that index.
        For J = 0 To DestTable.Rows.Count - 1
            For i = 0 To UBound(STabs)
                If DDB_Renamed = "ORACLE" Then
                    If UCase(DestTable.Rows(J).Item("Table_Name").ToString) = UCase(Trim(ToOracle(DTabs(i).TableName))) Then
                        STabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).FirstTimeLoadOpt = ""
                        STabs(i).FirstTimeLoadOpt = ""
                        DTabs(i).TableExists = True
                        STabs(i).TableExists = True
                    End If
                Else
                    If UCase(DestTable.Rows(J).Item("Table_Name").ToString) = UCase(Trim(DTabs(i).TableName)) Then
                        STabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).FirstTimeLoadOpt = ""
                        STabs(i).FirstTimeLoadOpt = ""
                        DTabs(i).TableExists = True
                        STabs(i).TableExists = True
                    End If
                End If
            Next
            ' Every listed name is added, whether it matched or not.
            DestTabList.Items.Add(DestTable.Rows(J).Item("Table_Name").ToString)
        Next
        DestTable.Dispose()
        DLMethods.CloseConnection()
    End Sub

    ''' <summary>
    ''' Copies the Scols and Dcols entries whose TabId equals TabID into sc and dc, numbering Pos
    ''' from 0 within the table. Both arrays are first reset to a single blank element, so a side
    ''' with no entries still has UBound 0.
    ''' </summary>
    Private Sub CMap(ByRef TabID As Double)
        ReDim sc(0)
        ReDim dc(0)
        Dim i As Integer
        Dim X As Integer
        X = 0
        For i = 0 To UBound(Scols)
            If Scols(i).TabId = TabID Then
                ' The first match overwrites the blank slot; later matches grow the array.
                If X > 0 Then ReDim Preserve sc(UBound(sc) + 1)
                sc(X).TabId = Scols(i).TabId
                sc(X).TabName = Scols(i).TabName
                sc(X).ColCount = Scols(i).ColCount
                sc(X).Name = Scols(i).Name
                sc(X).Datatype = Scols(i).Datatype
                sc(X).GenericDatatype = Scols(i).GenericDatatype
                sc(X).ColWidth = Scols(i).ColWidth
                sc(X).ColNumPrec = Scols(i).ColNumPrec
                sc(X).Selected = Scols(i).Selected
                sc(X).Pos = X
                X = X + 1
            End If
        Next

        X = 0
        ReDim dc(0)
        For i = 0 To UBound(Dcols)
            If Dcols(i).TabId = TabID Then
                If X > 0 Then ReDim Preserve dc(UBound(dc) + 1)
                dc(X).TabId = Dcols(i).TabId
                dc(X).TabName = Dcols(i).TabName
                dc(X).ColCount = Dcols(i).ColCount
                dc(X).Name = Dcols(i).Name
                dc(X).Datatype = Dcols(i).Datatype
                dc(X).GenericDatatype = Dcols(i).GenericDatatype
                dc(X).ColWidth = Dcols(i).ColWidth
                dc(X).ColNumPrec = Dcols(i).ColNumPrec
                dc(X).Selected = Dcols(i).Selected
                dc(X).Pos = X
                X = X + 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Builds SDCols, which pairs source and target columns row by row, for all tables in STabs
    ''' order. Columns are paired by position within their table, and each table gives as many rows
    ''' as its longer side. The shorter side is filled with SkipColumn and the row is unselected.
    ''' For example, 3 source and 2 target columns give cnt = 2, and row k = 2 holds the third
    ''' source column with DCName = SkipColumn and SSelected = 0.
    ''' </summary>
    Private Sub CCMap()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim cnt As Integer
        ReDim SDCols(0)
        i = 0

        For j = 0 To UBound(STabs)
            CMap(STabs(j).TabId)
            If UBound(sc) < UBound(dc) Then
                cnt = UBound(dc)
            Else
                cnt = UBound(sc)
            End If
            For k = 0 To cnt
                ' i counts rows across all tables, so Pos is the row's index in SDCols, while CPos
                ' is its position within the table.
                If i > 0 Then ReDim Preserve SDCols(UBound(SDCols) + 1)
                If k <= UBound(sc) Then
                    SDCols(i).TabId = sc(k).TabId
                    SDCols(i).TName = sc(k).TabName
                    SDCols(i).SCCount = sc(k).ColCount
                    SDCols(i).SCName = sc(k).Name
                    SDCols(i).SDtype = sc(k).Datatype
                    SDCols(i).SOrgDtype = sc(k).Datatype    'this Dtype is used to maintain orig data Type
                    SDCols(i).GenericDatatype = sc(k).GenericDatatype
                    SDCols(i).SWidth = sc(k).ColWidth
                    SDCols(i).SScale = sc(k).ColNumPrec
                    SDCols(i).Pos = i
                    SDCols(i).CPos = k
                    SDCols(i).SSelected = 1
                Else
                    SDCols(i).SCName = SkipColumn
                    SDCols(i).SSelected = 0
                End If
                If k <= UBound(dc) Then
                    ' The table identity is written again from the target side, so a row with only
                    ' a target column still gets TabId and TName.
                    SDCols(i).TabId = dc(k).TabId
                    SDCols(i).TName = dc(k).TabName
                    SDCols(i).DCCount = dc(k).ColCount
                    SDCols(i).DCName = dc(k).Name
                    SDCols(i).DDType = dc(k).Datatype
                    SDCols(i).DWidth = dc(k).ColWidth
                    SDCols(i).DScale = dc(k).ColNumPrec
                    SDCols(i).Pos = i
                    SDCols(i).CPos = k
                Else
                    SDCols(i).DCName = SkipColumn
                    SDCols(i).SSelected = 0
                End If
                i = i + 1

            Next
        Next
    End Sub
    Private Sub HLPBUTT_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles HLPButt.Click
        Call ShowDLHelp()
    End Sub
    ''' <summary>
    ''' Checks the setup before moving on. For every UPSERT or INSERT table, each comparison slot
    ''' must be filled on both sides or on neither, and then every column mapping must pass
    ''' ChkAllTabColMapping. Only then are unmatched rows unselected and Form13 shown.
    ''' </summary>
    Private Sub NXTButt_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles NXTButt.Click
        Dim i As Integer
        Dim ColMapStatus As Boolean
        ' DG can be empty after Button2_Click has removed every row.
        If DG.RowCount = 0 Then
            MsgBox("No tables to load")
            Exit Sub
        End If
        For i = 0 To UBound(STabs)
            If STabs(i).LoadOpt = "UPSERT" Or STabs(i).LoadOpt = "INSERT" Then
                ' The first slot where only one side is blank stops the check with a message that
                ' names the table.
                If CheckCompareColsNull(STabs(i).SCName1, STabs(i).DCName1) = False Then
                    MsgBox("Please Choose Comparison Columns for table: " & STabs(i).TableName & " for UPSERT or INSERT loading option")
                    Exit Sub
                ElseIf CheckCompareColsNull(STabs(i).SCName2, STabs(i).DCName2) = False Then
                    MsgBox("Please Choose Comparison Columns for table: " & STabs(i).TableName & " for UPSERT or INSERT loading option")
                    Exit Sub
                ElseIf CheckCompareColsNull(STabs(i).SCName3, STabs(i).DCName3) = False Then
                    MsgBox("Please Choose Comparison Columns for table: " & STabs(i).TableName & " for UPSERT or INSERT loading option")
                    Exit Sub
                ElseIf CheckCompareColsNull(STabs(i).SCName4, STabs(i).DCName4) = False Then
                    MsgBox("Please Choose Comparison Columns for table: " & STabs(i).TableName & " for UPSERT or INSERT loading option")
                    Exit Sub
                End If
            End If
        Next
        ColMapStatus = ChkAllTabColMapping()
        If ColMapStatus = False Then Exit Sub
        ' Unselects rows where either side is SkipColumn, including rows the user set to
        ' SkipColumn after CCMap.
        For i = 0 To UBound(SDCols)
            If SDCols(i).SCName = SkipColumn Or SDCols(i).DCName = SkipColumn Then SDCols(i).SSelected = 0
        Next
        ' The form is hidden rather than closed, so its instance and grid are kept.
        Me.Hide()
        Form13.Show()

    End Sub
    ''' <summary>
    ''' Returns False only when exactly one of the two names is non-blank after trimming; Len used
    ''' as a condition is True for any non-zero length. For example, ("ID", "") gives False, while
    ''' ("", "") and ("ID", "KEY") give True.
    ''' </summary>
    Private Function CheckCompareColsNull(ByVal SCName As String, ByVal DCName As String) As Boolean
        CheckCompareColsNull = True
        If Len(Trim(SCName)) Then
            If Len(Trim(DCName)) = 0 Then
                CheckCompareColsNull = False
            End If
        Else
            If Len(Trim(DCName)) Then
                CheckCompareColsNull = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Runs ValidateMapping on every selected SDCols row of each table, except tables whose
    ''' FirstTimeLoadOpt is not "CREATE" and whose LoadOpt is "DROP". Each non-empty result is added
    ''' to one error text under a table banner. If any row failed, MapErrForm shows that text, and
    ''' the result becomes True only if IgnoreColMapErr is True after the dialog and the user then
    ''' confirms.
    ''' </summary>
    Function ChkAllTabColMapping() As Boolean
        Dim i As Integer
        Dim TableBanner As String
        Dim ValResult, ErrMsg As String
        Dim x As Integer
        ChkAllTabColMapping = True
        For i = 0 To UBound(STabs)
            If STabs(i).FirstTimeLoadOpt = "CREATE" Then
                TableBanner = "TABLE NAME :" & STabs(i).TableName & vbCrLf
                For x = 0 To UBound(SDCols)
                    If SDCols(x).TabId = STabs(i).TabId Then
                        With SDCols(x)
                            ' The GoTo only moves on to the next row; unselected rows are not
                            ' validated.
                            If .SSelected <> 1 Then
                                GoTo EpN
                            End If
                            ValResult = ValidateMapping(.SCName, .DCName, .SDtype, .DDType, .SWidth, .DWidth, .SScale, .DScale)
                            If Len(ValResult) Then
                                ErrMsg = ErrMsg & TableBanner & ValResult & vbCrLf
                                ChkAllTabColMapping = False
                                GoTo EpN
                            End If
                        End With
                    End If
EpN:
                Next
            ElseIf STabs(i).FirstTimeLoadOpt <> "CREATE" Then
                If STabs(i).LoadOpt <> "DROP" Then
                    TableBanner = "TABLE NAME :" & STabs(i).TableName & vbCrLf
                    For x = 0 To UBound(SDCols)
                        If SDCols(x).TabId = STabs(i).TabId Then
                            With SDCols(x)
                                If .SSelected <> 1 Then
                                    GoTo EpN1
                                End If
                                ValResult = ValidateMapping(.SCName, .DCName, .SDtype, .DDType, .SWidth, .DWidth, .SScale, .DScale)
                                If Len(ValResult) Then
                                    ErrMsg = ErrMsg & TableBanner & ValResult & vbCrLf
                                    ChkAllTabColMapping = False
                                    GoTo EpN1
                                End If
                            End With
                        End If
EpN1:
                    Next
                End If
            End If
        Next
        If ChkAllTabColMapping = False Then
            MapErrForm.t1.Text = ErrMsg
            IgnoreColMapErr = False
            ' IgnoreColMapErr is cleared before the modal dialog, so the user can continue only if
            ' it was set to True while the dialog was open.
            MapErrForm.ShowDialog()
            If IgnoreColMapErr = True Then
                If MsgBox("Some Columns Datatypes are not matching." & vbCrLf & "There is a possibility of conversion errors." & vbCrLf & "Do you wish to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ChkAllTabColMapping = True
                Else
                    ChkAllTabColMapping = False
                End If
            Else
                ChkAllTabColMapping = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Reloads the source columns of one table after its target has changed. Scols entries of other
    ''' tables are kept in order, and the table's fresh columns are appended after them.
    ''' DestTabExist_ForIndTable and CopySrcArrayToDestArray_ForIndTable then redo the target side
    ''' for the same TabID. An error only shows a message and closes the connection;
    ''' DG_CellValueChanged continues with CCMap_ForIndTable either way.
    ''' </summary>
    Private Sub LoadColumns_ForIndTable(ByVal TabID As Short)
        On Error GoTo ErrHandler
        Dim SrcTab As String
        Dim SqlStr As String
        Dim X, K, RecCnt As Short
        Dim i As Short
        Dim Cnt As Short
        Dim ErrMsg As String
        Dim DLMethods As New DL45.DLClass
        Dim DLReader As IDataReader
        Dim DTable As New DataTable
        Dim ScolBkp() As DLColumns

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Copies every other table's entries aside, with K counting them. ScolBkp starts with one
        ' slot and grows only from the second kept entry.
        ReDim ScolBkp(0)
        For X = 0 To UBound(Scols)
            If Scols(X).TabId <> TabID Then
                If K > 0 Then ReDim Preserve ScolBkp(UBound(ScolBkp) + 1)
                ScolBkp(K).ColCount = Scols(X).ColCount
                ScolBkp(K).ColNumPrec = Scols(X).ColNumPrec
                ScolBkp(K).ColNumwidth = Scols(X).ColNumwidth
                ScolBkp(K).ColWidth = Scols(X).ColWidth
                ScolBkp(K).Datatype = Scols(X).Datatype
                ScolBkp(K).GenericDatatype = Scols(X).GenericDatatype
                ScolBkp(K).Name = Scols(X).Name
                ScolBkp(K).Pos = Scols(X).Pos
                ScolBkp(K).Selected = Scols(X).Selected
                ScolBkp(K).TabId = Scols(X).TabId
                ScolBkp(K).TabName = Scols(X).TabName
                K = K + 1
            End If
        Next

        ' Scols is rebuilt from the kept entries only, so the changed table's old columns are
        ' dropped.
        ReDim Scols(UBound(ScolBkp))
        For X = 0 To UBound(Scols)
            Scols(X).ColCount = ScolBkp(X).ColCount
            Scols(X).ColNumPrec = ScolBkp(X).ColNumPrec
            Scols(X).ColNumwidth = ScolBkp(X).ColNumwidth
            Scols(X).ColWidth = ScolBkp(X).ColWidth
            Scols(X).Datatype = ScolBkp(X).Datatype
            Scols(X).GenericDatatype = ScolBkp(X).GenericDatatype
            Scols(X).Name = ScolBkp(X).Name
            Scols(X).Pos = ScolBkp(X).Pos
            Scols(X).Selected = ScolBkp(X).Selected
            Scols(X).TabId = ScolBkp(X).TabId
            Scols(X).TabName = ScolBkp(X).TabName
        Next

        ' Cnt is where appending starts: index 0 when no other table kept a column, otherwise one
        ' past its end.
        If K = 0 Then
            Cnt = UBound(Scols)
        Else
            Cnt = UBound(Scols) + 1
        End If
        ' The queries and the wide-character rule work as in LoadColumns, but only for the entry
        ' whose TabId equals TabID.
        DLMethods.OpenConnection(SConn, SConnType, SDB)
        For i = 0 To UBound(STabs)
            If STabs(i).TabId = TabID Then

                If SDB = "ORACLE" Then
                    SrcTab = STabs(i).TableName
                    If Len(Trim(STabs(i).OwnName)) = 0 Then
                        SqlStr = "SELECT * FROM " & STabs(i).TableName & " WHERE 1=2"
                    Else
                        SqlStr = "SELECT * FROM " & STabs(i).OwnName & "." & STabs(i).TableName & " WHERE 1=2"
                    End If
                ElseIf SDB = "MySQL" Then
                    SrcTab = STabs(i).TableName
                    SqlStr = "SELECT * FROM `" & STabs(i).TableName & "` WHERE 1=2"
                ElseIf SDB = "MSSQL" Then
                    SrcTab = STabs(i).TableName
                    If Len(STabs(i).OwnName) = 0 Then
                        SqlStr = "SELECT * FROM [" & STabs(i).TableName & "] WHERE 1=2"
                    Else
                        SqlStr = "SELECT * FROM [" & STabs(i).OwnName & "].[" & STabs(i).TableName & "] WHERE 1=2"
                    End If
                ElseIf SDB = "TEXT" Or SDB = "TEXTPOLL" Then
                    SqlStr = "SELECT * FROM [" & STabs(i).TableName & "]"
                Else
                    SqlStr = "SELECT * FROM [" & STabs(i).TableName & "] WHERE 1=2"
                End If
                DLReader = DLMethods.GetReader(SqlStr)
                DTable = DLMethods.GetDLSchema(DLReader)
                Dim NativeType As String
                For RecCnt = 0 To DTable.Rows.Count - 1
                    If Cnt > 0 Then ReDim Preserve Scols(UBound(Scols) + 1)
                    Scols(Cnt).TabId = STabs(i).TabId
                    If SDB = "TEXT" Or SDB = "TEXTPOLL" Then
                        Scols(Cnt).TabName = Mid(STabs(i).TableName, 1, InStr(1, STabs(i).TableName, ".") - 1)
                    Else
                        Scols(Cnt).TabName = STabs(i).TableName
                    End If
                    Scols(Cnt).ColCount = DTable.Rows.Count
                    Scols(Cnt).Name = DTable.Rows(RecCnt).Item("FieldName").ToString
                    Scols(Cnt).Datatype = DTable.Rows(RecCnt).Item("NativeDatatype").ToString
                    Scols(Cnt).GenericDatatype = DTable.Rows(RecCnt).Item("Datatype").ToString
                    Scols(Cnt).ColWidth = DTable.Rows(RecCnt).Item("Width")
                    Scols(Cnt).ColNumPrec = DTable.Rows(RecCnt).Item("NumScale")
                    If SDB = "MySQL" And DDB_Renamed = "MSSQL" Then
                        NativeType = DTable.Rows(RecCnt).Item("NativeDataType").ToString
                        If NativeType <> "Varchar" And NativeType <> "VarWchar" And NativeType <> "Char" And NativeType <> "Wchar" And NativeType <> "VarChar" Then
                            GoTo BPN
                        Else
                            If DTable.Rows(RecCnt).Item("Width") > 8000 Then
                                Scols(Cnt).Datatype = "Text"
                                Scols(Cnt).ColWidth = 0
                            End If
                        End If
                    End If
BPN:
                    Scols(Cnt).Selected = 1
                    ' Pos is the entry's index in the whole Scols list, as in LoadColumns.
                    Scols(Cnt).Pos = Cnt
                    Cnt = Cnt + 1
                Next
                DLReader.Close()

                SqlStr = ""
            End If
        Next
        ' Target existence must be refreshed before the target columns are rebuilt, because
        ' CopySrcArrayToDestArray_ForIndTable branches on TableExists.
        Call DestTabExist_ForIndTable(TabID)
        Call CopySrcArrayToDestArray_ForIndTable(TabID)

        ' Unlike LoadColumns, no primary key lookup is done here. The keys become the first column
        ' on each side, and the other key slots are cleared.
        For X = 0 To UBound(STabs)
            ' Only the changed table is updated; the GoTo skips to the next entry.
            If STabs(X).TabId <> TabID Then GoTo BPN1
            For i = 0 To UBound(Scols)
                If Scols(i).TabId = STabs(X).TabId Then
                    STabs(X).SCName1 = Scols(i).Name
                    STabs(X).SCName2 = ""
                    STabs(X).SCName3 = ""
                    STabs(X).SCName4 = ""
                    Exit For
                End If
            Next
BPN1:
        Next
        For X = 0 To UBound(STabs)
            If STabs(X).TabId <> TabID Then GoTo BPN2
            For i = 0 To UBound(Dcols)
                If Dcols(i).TabId = STabs(X).TabId Then
                    STabs(X).DCName1 = Dcols(i).Name
                    STabs(X).DCName2 = ""
                    STabs(X).DCName3 = ""
                    STabs(X).DCName4 = ""
                    Exit For
                End If
            Next
BPN2:
        Next

        DLMethods.CloseConnection()
        If Not (DLMethods Is Nothing) Then DLMethods = Nothing
        GridInit = False
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
' The cursor is reset first so the message appears with a normal pointer.
ErrHandler:
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If SDB = "ORACLE" Then
            If Err.Description = "Data type is not supported." Then
                ErrMsg = "Data type is not supported" & vbCrLf
                ErrMsg = ErrMsg & vbCrLf & vbCrLf & "Possible Causes:" & vbCrLf
                ErrMsg = ErrMsg & "1.Either Table contains Datatypes, Which is not supported." & vbCrLf
                ErrMsg = ErrMsg & "2.You have choosen an Old OLE DB Provider or ODBC Driver, Which does not support Long Datatypes" & vbCrLf
                ErrMsg = ErrMsg & "Please choose a new OLE Provider or ODBC Driver"
                MsgBox(ErrMsg, MsgBoxStyle.Critical, "Stop")
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Stop")
        End If
        DLMethods.CloseConnection()
        Exit Sub
    End Sub
    Private Sub DestTabExist_ForIndTable_Old(ByVal TabID As Short)


    End Sub
    ''' <summary>
    ''' Works like DestTabExist but resets and matches only the entry with this TabID. DestTabList
    ''' is still cleared and refilled with every target table the list reports. Unlike DestTabExist,
    ''' it leaves JustUpdate and DelRows unchanged, and only the "MSSQL" case passes a filter to
    ''' DLTableList.
    ''' </summary>
    Private Sub DestTabExist_ForIndTable(ByVal TabID As Integer)
        Dim i As Int32
        DestTabList.Items.Clear()
        Dim DLMethods As New DL45.DLClass
        If DDB_Renamed <> "TEXT" Then
            DLMethods.OpenConnection(DConn, DConnType, DDB_Renamed)
        End If
        If DDB_Renamed = "TEXT" Then
            For i = 0 To UBound(STabs)
                ' Entries of other tables are skipped.
                If STabs(i).TabId <> TabID Then GoTo BPN
                DTabs(i).TableExists = False
                STabs(i).TableExists = False
                STabs(i).LoadOpt = DefLoadOpt
                DTabs(i).LoadOpt = DefLoadOpt
                DTabs(i).FirstTimeLoadOpt = ""
                STabs(i).FirstTimeLoadOpt = ""
                STabs(i).ErrAllowed = G_ErrAllowed
BPN:
            Next
            DLMethods.CloseConnection()
            Exit Sub
        End If

        Dim DestTable As New DataTable
        If DDB_Renamed = "MSSQL" Then
            DestTable = DLMethods.DLTableList(MSSQLDestSchema)
        Else
            DestTable = DLMethods.DLTableList("")
        End If
        For i = 0 To UBound(STabs)
            If STabs(i).TabId <> TabID Then GoTo BPN1
            DTabs(i).TableExists = False
            STabs(i).TableExists = False
            STabs(i).LoadOpt = DefLoadOpt
            DTabs(i).LoadOpt = DefLoadOpt
            STabs(i).ImpCons = DefConsOpt
            STabs(i).ImpInd = DefIndOpt
            STabs(i).ImpDefVal = DefImpDefVal
            STabs(i).ErrAllowed = G_ErrAllowed
            DTabs(i).FirstTimeLoadOpt = "CREATE"
            STabs(i).FirstTimeLoadOpt = "CREATE"
BPN1:
        Next

        Dim J As Short
        For J = 0 To DestTable.Rows.Count - 1
            For i = 0 To UBound(STabs)
                If DDB_Renamed = "ORACLE" Then
                    ' The extra TabId test limits matches to the changed table, so other tables
                    ' keep their TableExists and options.
                    If UCase(DestTable.Rows(J).Item("Table_Name").ToString) = UCase(Trim(ToOracle(DTabs(i).TableName))) And STabs(i).TabId = TabID Then
                        STabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).FirstTimeLoadOpt = ""
                        STabs(i).FirstTimeLoadOpt = ""
                        DTabs(i).TableExists = True
                        STabs(i).TableExists = True
                    End If
                Else
                    If UCase(DestTable.Rows(J).Item("Table_Name").ToString) = UCase(Trim(DTabs(i).TableName)) And STabs(i).TabId = TabID Then
                        STabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).LoadOpt = DefLoadOpt
                        DTabs(i).FirstTimeLoadOpt = ""
                        STabs(i).FirstTimeLoadOpt = ""
                        DTabs(i).TableExists = True
                        STabs(i).TableExists = True
                    End If
                End If

            Next
            DestTabList.Items.Add(DestTable.Rows(J).Item("Table_Name").ToString)
        Next
        DestTable.Dispose()
        DLMethods.CloseConnection()
    End Sub

    ''' <summary>
    ''' Rebuilds Dcols for one table. Entries of other tables are kept in order, and the table's
    ''' target columns are appended after them: read from the target if it exists, or otherwise
    ''' derived from its Scols entries as in CopySrcArrayToDestArray.
    ''' </summary>
    Private Sub CopySrcArrayToDestArray_ForIndTable(ByVal TabID As Integer)
        Dim SqlStr As String
        Dim X As Short
        Dim i, J, RecCnt As Short
        Dim DLMethods As DL45.DLClass
        Dim DLReader As IDataReader
        Dim DTable As DataTable
        Dim DestTable As String
        Dim DColsBkp(0) As DLColumns
        X = 0
        ' X counts the kept entries; DColsBkp grows only from the second one.
        For i = 0 To UBound(Dcols)
            If Dcols(i).TabId <> TabID Then
                If X > 0 Then ReDim Preserve DColsBkp(UBound(DColsBkp) + 1)
                DColsBkp(X).ColCount = Dcols(i).ColCount
                DColsBkp(X).ColNumPrec = Dcols(i).ColNumPrec
                DColsBkp(X).ColNumwidth = Dcols(i).ColNumwidth
                DColsBkp(X).ColWidth = Dcols(i).ColWidth
                DColsBkp(X).Datatype = Dcols(i).Datatype
                DColsBkp(X).GenericDatatype = Dcols(i).GenericDatatype
                DColsBkp(X).Name = Dcols(i).Name
                DColsBkp(X).Pos = Dcols(i).Pos
                DColsBkp(X).Selected = Dcols(i).Selected
                DColsBkp(X).TabId = Dcols(i).TabId
                DColsBkp(X).TabName = Dcols(i).TabName
                X = X + 1
            End If
        Next
        ' Dcols is cut down to the kept entries, so the changed table's old target columns are
        ' dropped.
        ReDim Dcols(UBound(DColsBkp))
        For i = 0 To UBound(Dcols)
            Dcols(i).ColCount = DColsBkp(i).ColCount
            Dcols(i).ColNumPrec = DColsBkp(i).ColNumPrec
            Dcols(i).ColNumwidth = DColsBkp(i).ColNumwidth
            Dcols(i).ColWidth = DColsBkp(i).ColWidth
            Dcols(i).Datatype = DColsBkp(i).Datatype
            Dcols(i).GenericDatatype = DColsBkp(i).GenericDatatype
            Dcols(i).Name = DColsBkp(i).Name
            Dcols(i).Pos = DColsBkp(i).Pos
            Dcols(i).Selected = DColsBkp(i).Selected
            Dcols(i).TabId = DColsBkp(i).TabId
            Dcols(i).TabName = DColsBkp(i).TabName
        Next
        ' X is where appending starts: index 0 when no other table kept a column, otherwise one
        ' past its end.
        If X = 0 Then
            X = UBound(Dcols)
        Else
            X = UBound(Dcols) + 1
        End If
        DLMethods = New DL45.DLClass
        DTable = New DataTable
        If DDB_Renamed <> "TEXT" Then
            DLMethods.OpenConnection(DConn, DConnType, DDB_Renamed)
        End If
        For i = 0 To UBound(STabs)
            If STabs(i).TabId <> TabID Then GoTo BPN
            ' DestTabExist_ForIndTable has just set TableExists for the new target name.
            If DTabs(i).TableExists = True Then
                If DDB_Renamed = "ORACLE" Then
                    DestTable = ToOracle(DTabs(i).TableName)
                    SqlStr = "select * from " & DestTable & " where 1=2"
                ElseIf DDB_Renamed = "MySQL" Then
                    DestTable = DTabs(i).TableName
                    SqlStr = "select * from `" & DestTable & "` where 1=2"
                ElseIf DDB_Renamed = "MSSQL" Then
                    DestTable = DTabs(i).TableName
                    If Len(MSSQLDestSchema) = 0 Then
                        SqlStr = "select * from [" & DestTable & "] where 1=2"
                    Else
                        SqlStr = "select * from [" & MSSQLDestSchema & "].[" & DestTable & "] where 1=2"
                    End If
                Else
                    DestTable = DTabs(i).TableName
                    SqlStr = "select * from [" & DestTable & "] where 1=2"
                End If

                DLReader = DLMethods.GetReader(SqlStr)
                DTable = DLMethods.GetDLSchema(DLReader)
                For RecCnt = 0 To DTable.Rows.Count - 1
                    If X > 0 Then ReDim Preserve Dcols(UBound(Dcols) + 1)
                    Dcols(X).TabId = DTabs(i).TabId
                    Dcols(X).TabName = DTabs(i).TableName
                    Dcols(X).ColCount = DTable.Rows.Count
                    Dcols(X).Name = DTable.Rows(RecCnt).Item("FieldName").ToString
                    Dcols(X).Datatype = DTable.Rows(RecCnt).Item("NativeDatatype").ToString
                    Dcols(X).GenericDatatype = DTable.Rows(RecCnt).Item("Datatype").ToString
                    Dcols(X).ColWidth = DTable.Rows(RecCnt).Item("Width")
                    Dcols(X).ColNumPrec = DTable.Rows(RecCnt).Item("NumScale")
                    ' Pos is the index within the whole Dcols list.
                    Dcols(X).Pos = X
                    X = X + 1
                Next
                If DLReader.IsClosed = False Then DLReader.Close()
            Else
                For J = 0 To UBound(Scols)
                    If Scols(J).TabId = DTabs(i).TabId Then
                        If X > 0 Then ReDim Preserve Dcols(UBound(Dcols) + 1)
                        Dcols(X).TabId = DTabs(i).TabId
                        Dcols(X).TabName = Scols(J).TabName
                        Dcols(X).ColCount = Scols(J).ColCount
                        Dcols(X).Name = Scols(J).Name
                        Dcols(X).Datatype = GetTgtDatatype(Scols(J).Datatype, Scols(J).GenericDatatype)
                        Dcols(X).GenericDatatype = Scols(J).GenericDatatype
                        Dcols(X).ColWidth = Scols(J).ColWidth
                        Dcols(X).ColNumwidth = Scols(J).ColNumwidth
                        Dcols(X).ColNumPrec = Scols(J).ColNumPrec
                        Dcols(X).Pos = X
                        If SDB = "MSSQL" And DDB_Renamed <> "MSSQL" Then
                            If UCase(Scols(J).Datatype) = "UNIQUEIDENTIFIER" Then Dcols(X).ColWidth = 36
                        End If
                        X = X + 1
                    End If
                Next J

            End If
BPN:
        Next
        DLMethods.CloseConnection()
    End Sub
    ''' <summary>
    ''' Rebuilds the SDCols rows of one table. Rows of other tables are kept in order, and the
    ''' table's newly paired rows, built as in CCMap, are added at the end. The table's rows
    ''' therefore move to the end of SDCols instead of staying in STabs order.
    ''' </summary>
    Private Sub CCMap_ForIndTable(ByVal TabID As Short)
        Dim i As Short
        Dim k As Short
        Dim cnt As Short
        Dim X As Short
        Dim SDColsBkp(0) As SrcDCols
        X = 0
        For i = 0 To UBound(SDCols)
            If SDCols(i).TabId <> TabID Then
                If X > 0 Then ReDim Preserve SDColsBkp(UBound(SDColsBkp) + 1)
                SDColsBkp(X).TabId = SDCols(i).TabId
                SDColsBkp(X).CPos = SDCols(i).CPos
                SDColsBkp(X).DCCount = SDCols(i).DCCount
                SDColsBkp(X).DCName = SDCols(i).DCName
                SDColsBkp(X).DDType = SDCols(i).DDType
                SDColsBkp(X).DScale = SDCols(i).DScale
                SDColsBkp(X).DWidth = SDCols(i).DWidth
                SDColsBkp(X).Ignore = SDCols(i).Ignore
                SDColsBkp(X).Pos = SDCols(i).Pos
                SDColsBkp(X).SCCount = SDCols(i).SCCount
                SDColsBkp(X).SCName = SDCols(i).SCName
                SDColsBkp(X).SDtype = SDCols(i).SDtype
                SDColsBkp(X).SOrgDtype = SDCols(i).SOrgDtype
                SDColsBkp(X).GenericDatatype = SDCols(i).GenericDatatype
                SDColsBkp(X).SScale = SDCols(i).SScale
                SDColsBkp(X).SSelected = SDCols(i).SSelected
                SDColsBkp(X).SWidth = SDCols(i).SWidth
                SDColsBkp(X).TName = SDCols(i).TName
                X = X + 1
            End If
        Next
        ' SDCols is cut down to the kept rows before the new ones are appended.
        ReDim SDCols(UBound(SDColsBkp))
        For i = 0 To UBound(SDCols)
            SDCols(i).TabId = SDColsBkp(i).TabId
            SDCols(i).CPos = SDColsBkp(i).CPos
            SDCols(i).DCCount = SDColsBkp(i).DCCount
            SDCols(i).DCName = SDColsBkp(i).DCName
            SDCols(i).DDType = SDColsBkp(i).DDType
            SDCols(i).DScale = SDColsBkp(i).DScale
            SDCols(i).DWidth = SDColsBkp(i).DWidth
            SDCols(i).Ignore = SDColsBkp(i).Ignore
            SDCols(i).Pos = SDColsBkp(i).Pos
            SDCols(i).SCCount = SDColsBkp(i).SCCount
            SDCols(i).SCName = SDColsBkp(i).SCName
            SDCols(i).SDtype = SDColsBkp(i).SDtype
            SDCols(i).SOrgDtype = SDColsBkp(i).SOrgDtype
            SDCols(i).GenericDatatype = SDColsBkp(i).GenericDatatype
            SDCols(i).SScale = SDColsBkp(i).SScale
            SDCols(i).SSelected = SDColsBkp(i).SSelected
            SDCols(i).SWidth = SDColsBkp(i).SWidth
            SDCols(i).TName = SDColsBkp(i).TName
        Next
        ' X is where appending starts: index 0 when no other table kept a column, otherwise one
        ' past its end.
        If X = 0 Then
            X = UBound(SDCols)
        Else
            X = UBound(SDCols) + 1
        End If
        For i = 0 To UBound(STabs)
            If STabs(i).TabId <> TabID Then GoTo BPN

            ' CMap refills sc and dc from the Scols and Dcols entries just rebuilt for this table.
            CMap(STabs(i).TabId)
            If UBound(sc) < UBound(dc) Then
                cnt = UBound(dc)
            Else
                cnt = UBound(sc)
            End If
            For k = 0 To cnt
                ' Grows the array unless X still points at the single blank slot that is left when
                ' no other table kept a row.
                If X > 0 Then ReDim Preserve SDCols(UBound(SDCols) + 1)
                If k <= UBound(sc) Then
                    SDCols(X).TabId = sc(k).TabId
                    SDCols(X).TName = sc(k).TabName
                    SDCols(X).SCCount = sc(k).ColCount
                    SDCols(X).SCName = sc(k).Name
                    SDCols(X).SDtype = sc(k).Datatype
                    SDCols(X).SOrgDtype = sc(k).Datatype    'this Dtype is used to maintain orig data Type
                    SDCols(X).GenericDatatype = sc(k).GenericDatatype
                    SDCols(X).SWidth = sc(k).ColWidth
                    SDCols(X).SScale = sc(k).ColNumPrec
                    SDCols(X).Pos = X
                    SDCols(X).CPos = k
                    SDCols(X).SSelected = 1
                Else
                    SDCols(X).SCName = SkipColumn
                    SDCols(X).SSelected = 0
                End If
                If k <= UBound(dc) Then
                    SDCols(X).TabId = dc(k).TabId
                    SDCols(X).TName = dc(k).TabName
                    SDCols(X).DCCount = dc(k).ColCount
                    SDCols(X).DCName = dc(k).Name
                    SDCols(X).DDType = dc(k).Datatype
                    SDCols(X).DWidth = dc(k).ColWidth
                    SDCols(X).DScale = dc(k).ColNumPrec
                    SDCols(X).Pos = X
                    SDCols(X).CPos = k
                Else
                    SDCols(X).DCName = SkipColumn
                    SDCols(X).SSelected = 0
                End If
                X = X + 1

            Next
BPN:
        Next
        ' Kept rows still carry their old Pos values, so this pass sets each Pos back to its
        ' index. For example, with tables 0, 1 and 2 having 3, 2 and 2 rows and table 1 changed,
        ' table 2's rows keep Pos 5 and 6 at indexes 3 and 4, while the new table 1 rows are
        ' written at 5 and 6; the pass resets table 2 to Pos 3 and 4.
        For i = 0 To UBound(SDCols)
            SDCols(i).Pos = i
        Next

    End Sub

    ''' <summary>
    ''' Edit-mode version of DestTabExist: it only marks which targets exist and refills
    ''' DestTabList, leaving every saved load option as it is. After any error it closes Form1 and
    ''' the wait form, shows the message and returns False, and Form4_Load then closes this form.
    ''' </summary>
    Private Function DestTabExistForEditing() As Boolean
        On Error GoTo ErrHandler
        Dim i, J As Short
        DestTabList.Items.Clear()
        Dim DLMethods As New DL45.DLClass
        ' A "TEXT" target needs no connection and never counts as existing.
        If DDB_Renamed = "TEXT" Then
            For i = 0 To UBound(STabs)
                DTabs(i).TableExists = False
                STabs(i).TableExists = False
            Next

        Else
            DLMethods.OpenConnection(DConn, DConnType, DDB_Renamed)
            Dim DestTable As New DataTable
            If DDB_Renamed = "MSSQL" Then
                DestTable = DLMethods.DLTableList(MSSQLDestSchema)
            ElseIf DDB_Renamed = "MySQL" Then
                DestTable = DLMethods.DLTableList(MySQLDestDB)
            Else
                DestTable = DLMethods.DLTableList("")
            End If
            For i = 0 To UBound(STabs)
                ' Every table starts as missing; the pass below sets TableExists for each name
                ' found, matched as in DestTabExist.
                DTabs(i).TableExists = False
                STabs(i).TableExists = False
            Next

            For J = 0 To DestTable.Rows.Count - 1
                For i = 0 To UBound(STabs)
                    If DDB_Renamed = "ORACLE" Then
                        If UCase(DestTable.Rows(J).Item("Table_Name").ToString) = UCase(Trim(ToOracle(DTabs(i).TableName))) Then
                            DTabs(i).TableExists = True
                            STabs(i).TableExists = True
                        End If
                    Else
                        If UCase(DestTable.Rows(J).Item("Table_Name").ToString) = UCase(Trim(DTabs(i).TableName)) Then
                            DTabs(i).TableExists = True
                            STabs(i).TableExists = True
                        End If
                    End If
                Next
                DestTabList.Items.Add(DestTable.Rows(J).Item("Table_Name").ToString)
            Next
            DestTable.Dispose()
            DLMethods.CloseConnection()
        End If
        ' Returning here keeps a successful run from falling into the error handler.
        Return True
ErrHandler:
        Form1.Close()
        frmWait.Close()
        If Not (DLMethods Is Nothing) Then
            DLMethods.CloseConnection()
        End If
        MsgBox("Error Occurred while connecting to the Target Database" & vbCrLf & Err.Description)
        Return False
    End Function
    ''' <summary>
    ''' Removes one table by name from STabs, and the entries with its TabId from DTabs and
    ''' SDCols. TabId values are not renumbered, so afterwards TabId no longer equals the array
    ''' index; match on TabId, not position. If every table is removed, each array keeps one blank
    ''' entry instead of becoming empty.
    ''' </summary>
    Private Sub DeleteTableFromArray(ByVal TableNameToRemove As String)
        Dim DLTabsBkp1(0), DLTabsBkp2(0) As DLTabs
        Dim i, X As Integer
        ' RemovedIds is a comma-wrapped list such as ",3,7,". Searching for "," & id & "," matches
        ' whole ids only, so id 1 is not found in ",12,".
        Dim RemovedIds As String = ","
        X = 0
        For i = 0 To UBound(STabs)
            ' Removes every STabs entry with this exact name and collects its TabId. Kept entries
            ' are copied aside in order, starting in the one slot DLTabsBkp2 begins with.
            If STabs(i).TableName <> TableNameToRemove Then
                If X > 0 Then ReDim Preserve DLTabsBkp2(UBound(DLTabsBkp2) + 1)
                DLTabsBkp2(X).ColHeader = STabs(i).ColHeader
                DLTabsBkp2(X).DCName1 = STabs(i).DCName1
                DLTabsBkp2(X).DCName2 = STabs(i).DCName2
                DLTabsBkp2(X).DCName3 = STabs(i).DCName3
                DLTabsBkp2(X).DCName4 = STabs(i).DCName4
                DLTabsBkp2(X).DelimChar = STabs(i).DelimChar
                DLTabsBkp2(X).DTextQ = STabs(i).DTextQ
                DLTabsBkp2(X).ErrAllowed = STabs(i).ErrAllowed
                DLTabsBkp2(X).FirstTimeLoadOpt = STabs(i).FirstTimeLoadOpt
                DLTabsBkp2(X).ImpCons = STabs(i).ImpCons
                DLTabsBkp2(X).ImpDefVal = STabs(i).ImpDefVal
                DLTabsBkp2(X).ImpInd = STabs(i).ImpInd
                DLTabsBkp2(X).LoadOpt = STabs(i).LoadOpt
                DLTabsBkp2(X).OnlyTabName = STabs(i).OnlyTabName
                DLTabsBkp2(X).OwnName = STabs(i).OwnName
                DLTabsBkp2(X).SCName1 = STabs(i).SCName1
                DLTabsBkp2(X).SCName2 = STabs(i).SCName2
                DLTabsBkp2(X).SCName3 = STabs(i).SCName3
                DLTabsBkp2(X).SCName4 = STabs(i).SCName4
                DLTabsBkp2(X).SourceTextDir = STabs(i).SourceTextDir
                DLTabsBkp2(X).TabCreated = STabs(i).TabCreated
                DLTabsBkp2(X).TabId = STabs(i).TabId
                DLTabsBkp2(X).TableExists = STabs(i).TableExists
                DLTabsBkp2(X).TableName = STabs(i).TableName
                DLTabsBkp2(X).TextQualifier = STabs(i).TextQualifier
                DLTabsBkp2(X).WhereCond = STabs(i).WhereCond
                X = X + 1
            Else
                RemovedIds = RemovedIds & STabs(i).TabId & ","
            End If
        Next
        X = 0
        For i = 0 To UBound(DTabs)
            ' DTabs entries are removed by TabId, not by name, because a target name can differ
            ' from its source name.
            If InStr(RemovedIds, "," & DTabs(i).TabId & ",") = 0 Then
                If X > 0 Then ReDim Preserve DLTabsBkp1(UBound(DLTabsBkp1) + 1)
                DLTabsBkp1(X).ColHeader = DTabs(i).ColHeader
                DLTabsBkp1(X).DCName1 = DTabs(i).DCName1
                DLTabsBkp1(X).DCName2 = DTabs(i).DCName2
                DLTabsBkp1(X).DCName3 = DTabs(i).DCName3
                DLTabsBkp1(X).DCName4 = DTabs(i).DCName4
                DLTabsBkp1(X).DelimChar = DTabs(i).DelimChar
                DLTabsBkp1(X).DTextQ = DTabs(i).DTextQ
                DLTabsBkp1(X).ErrAllowed = DTabs(i).ErrAllowed
                DLTabsBkp1(X).FirstTimeLoadOpt = DTabs(i).FirstTimeLoadOpt
                DLTabsBkp1(X).ImpCons = DTabs(i).ImpCons
                DLTabsBkp1(X).ImpDefVal = DTabs(i).ImpDefVal
                DLTabsBkp1(X).ImpInd = DTabs(i).ImpInd
                DLTabsBkp1(X).LoadOpt = DTabs(i).LoadOpt
                DLTabsBkp1(X).OnlyTabName = DTabs(i).OnlyTabName
                DLTabsBkp1(X).OwnName = DTabs(i).OwnName
                DLTabsBkp1(X).SCName1 = DTabs(i).SCName1
                DLTabsBkp1(X).SCName2 = DTabs(i).SCName2
                DLTabsBkp1(X).SCName3 = DTabs(i).SCName3
                DLTabsBkp1(X).SCName4 = DTabs(i).SCName4
                DLTabsBkp1(X).SourceTextDir = DTabs(i).SourceTextDir
                DLTabsBkp1(X).TabCreated = DTabs(i).TabCreated
                DLTabsBkp1(X).TabId = DTabs(i).TabId
                DLTabsBkp1(X).TableExists = DTabs(i).TableExists
                DLTabsBkp1(X).TableName = DTabs(i).TableName
                DLTabsBkp1(X).TextQualifier = DTabs(i).TextQualifier
                DLTabsBkp1(X).WhereCond = DTabs(i).WhereCond
                X = X + 1
            End If
        Next

        ' Both arrays are resized to the kept counts and refilled field by field. Their order is
        ' kept, so DG row i still matches index i once Button2_Click removes the same rows.
        ReDim STabs(UBound(DLTabsBkp2))
        ReDim DTabs(UBound(DLTabsBkp1))
        For i = 0 To UBound(DLTabsBkp2)
            STabs(i).ColHeader = DLTabsBkp2(i).ColHeader
            STabs(i).DCName1 = DLTabsBkp2(i).DCName1
            STabs(i).DCName2 = DLTabsBkp2(i).DCName2
            STabs(i).DCName3 = DLTabsBkp2(i).DCName3
            STabs(i).DCName4 = DLTabsBkp2(i).DCName4
            STabs(i).DelimChar = DLTabsBkp2(i).DelimChar
            STabs(i).DTextQ = DLTabsBkp2(i).DTextQ
            STabs(i).ErrAllowed = DLTabsBkp2(i).ErrAllowed
            STabs(i).FirstTimeLoadOpt = DLTabsBkp2(i).FirstTimeLoadOpt
            STabs(i).ImpCons = DLTabsBkp2(i).ImpCons
            STabs(i).ImpDefVal = DLTabsBkp2(i).ImpDefVal
            STabs(i).ImpInd = DLTabsBkp2(i).ImpInd
            STabs(i).LoadOpt = DLTabsBkp2(i).LoadOpt
            STabs(i).OnlyTabName = DLTabsBkp2(i).OnlyTabName
            STabs(i).OwnName = DLTabsBkp2(i).OwnName
            STabs(i).SCName1 = DLTabsBkp2(i).SCName1
            STabs(i).SCName2 = DLTabsBkp2(i).SCName2
            STabs(i).SCName3 = DLTabsBkp2(i).SCName3
            STabs(i).SCName4 = DLTabsBkp2(i).SCName4
            STabs(i).SourceTextDir = DLTabsBkp2(i).SourceTextDir
            STabs(i).TabCreated = DLTabsBkp2(i).TabCreated
            STabs(i).TabId = DLTabsBkp2(i).TabId
            STabs(i).TableExists = DLTabsBkp2(i).TableExists
            STabs(i).TableName = DLTabsBkp2(i).TableName
            STabs(i).TextQualifier = DLTabsBkp2(i).TextQualifier
            STabs(i).WhereCond = DLTabsBkp2(i).WhereCond
        Next
        For i = 0 To UBound(DLTabsBkp1)
            DTabs(i).ColHeader = DLTabsBkp1(i).ColHeader
            DTabs(i).DCName1 = DLTabsBkp1(i).DCName1
            DTabs(i).DCName2 = DLTabsBkp1(i).DCName2
            DTabs(i).DCName3 = DLTabsBkp1(i).DCName3
            DTabs(i).DCName4 = DLTabsBkp1(i).DCName4
            DTabs(i).DelimChar = DLTabsBkp1(i).DelimChar
            DTabs(i).DTextQ = DLTabsBkp1(i).DTextQ
            DTabs(i).ErrAllowed = DLTabsBkp1(i).ErrAllowed
            DTabs(i).FirstTimeLoadOpt = DLTabsBkp1(i).FirstTimeLoadOpt
            DTabs(i).ImpCons = DLTabsBkp1(i).ImpCons
            DTabs(i).ImpDefVal = DLTabsBkp1(i).ImpDefVal
            DTabs(i).ImpInd = DLTabsBkp1(i).ImpInd
            DTabs(i).LoadOpt = DLTabsBkp1(i).LoadOpt
            DTabs(i).OnlyTabName = DLTabsBkp1(i).OnlyTabName
            DTabs(i).OwnName = DLTabsBkp1(i).OwnName
            DTabs(i).SCName1 = DLTabsBkp1(i).SCName1
            DTabs(i).SCName2 = DLTabsBkp1(i).SCName2
            DTabs(i).SCName3 = DLTabsBkp1(i).SCName3
            DTabs(i).SCName4 = DLTabsBkp1(i).SCName4
            DTabs(i).SourceTextDir = DLTabsBkp1(i).SourceTextDir
            DTabs(i).TabCreated = DLTabsBkp1(i).TabCreated
            DTabs(i).TabId = DLTabsBkp1(i).TabId
            DTabs(i).TableExists = DLTabsBkp1(i).TableExists
            DTabs(i).TableName = DLTabsBkp1(i).TableName
            DTabs(i).TextQualifier = DLTabsBkp1(i).TextQualifier
            DTabs(i).WhereCond = DLTabsBkp1(i).WhereCond
        Next

        Dim SDColsBkp(0) As SrcDCols
        X = 0
        For i = 0 To UBound(SDCols)
            ' SDCols rows are dropped by TabId in the same way.
            If InStr(RemovedIds, "," & SDCols(i).TabId & ",") = 0 Then
                If X > 0 Then ReDim Preserve SDColsBkp(UBound(SDColsBkp) + 1)
                SDColsBkp(X).CPos = SDCols(i).CPos
                SDColsBkp(X).DCCount = SDCols(i).DCCount
                SDColsBkp(X).DCName = SDCols(i).DCName
                SDColsBkp(X).DDType = SDCols(i).DDType
                SDColsBkp(X).DefAttr = SDCols(i).DefAttr
                SDColsBkp(X).DScale = SDCols(i).DScale
                SDColsBkp(X).DWidth = SDCols(i).DWidth
                SDColsBkp(X).GenericDatatype = SDCols(i).GenericDatatype
                SDColsBkp(X).Ignore = SDCols(i).Ignore
                SDColsBkp(X).NullAttr = SDCols(i).NullAttr
                SDColsBkp(X).Pos = SDCols(i).Pos
                SDColsBkp(X).SCCount = SDCols(i).SCCount
                SDColsBkp(X).SCName = SDCols(i).SCName
                SDColsBkp(X).SDtype = SDCols(i).SDtype
                SDColsBkp(X).SOrgDtype = SDCols(i).SOrgDtype
                SDColsBkp(X).SScale = SDCols(i).SScale
                SDColsBkp(X).SSelected = SDCols(i).SSelected
                SDColsBkp(X).SWidth = SDCols(i).SWidth
                SDColsBkp(X).TabId = SDCols(i).TabId
                SDColsBkp(X).TName = SDCols(i).TName
                X = X + 1
            End If
        Next
        ReDim SDCols(UBound(SDColsBkp))
        ' Array.Copy moves the kept rows into the resized SDCols in one step.
        System.Array.Copy(SDColsBkp, SDCols, SDColsBkp.Length)

    End Sub
    Private Sub HLPButt_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HLPButt.Click

    End Sub

    Private Sub DestTabList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DestTabList.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' No Handles clause wires this to an event; it opens Form7 with a query over the first STabs
    ''' table.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = 0

        Form7.SStr = "select * from " & STabs(i).TableName
        Form7.Show()
    End Sub

    ''' <summary>
    ''' Having a handler stops the grid from showing its default error dialog, so data errors raised
    ''' by DG cells are ignored here.
    ''' </summary>
    Private Sub DG_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DG.DataError

    End Sub

    ''' <summary>
    ''' Opens an OleDb connection on SConn and shows its table list in a new Form7.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim conn As System.Data.Common.DbConnection = New System.Data.OleDb.OleDbConnection
        conn.ConnectionString = SConn
        conn.Open()
        Dim table As System.Data.DataTable
        ' The restriction array holds catalog, schema and table name, in that order. Only the
        ' schema is set, to the first table's owner, so GetSchema returns every table of that
        ' owner.
        Dim criterio(2) As String
        criterio(1) = STabs(0).OwnName
        table = conn.GetSchema("Tables", criterio)
        conn.Close()
        Dim tsc As New Form7
        tsc.DataGridView1.DataSource = table
        tsc.Show()
    End Sub

    ''' <summary>
    ''' Removes from the session every table whose target already exists. Rows are found by the
    ''' Description text written by InitializeDG and DG_CellValueChanged, then removed from STabs,
    ''' DTabs and SDCols by source name and from DG. Disabling Button2 at the end also changes what
    ''' the Back button does.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i, x As Integer
        x = 0
        If MsgBox("Are you sure you want to skip loading data into existing tables?", MsgBoxStyle.YesNo, "Data Loader") = MsgBoxResult.No Then Exit Sub
        For i = 0 To DG.RowCount - 1
            If DG.Rows(i).Cells(3).Value = "Target Table Exist" Then
                x = x + 1
            End If
        Next
        ' If every row would be removed, the user is asked again, since no table would be left to
        ' load.
        If x = DG.RowCount Then
            If MsgBox("All selected tables are existing in the target database and no table will be left for loading. " & vbCrLf & vbCrLf & "Are you sure you want to proceed?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' Rows are only marked as selected in this loop and removed afterwards, so row indexes do
        ' not shift while cells are still being read by index.
        For i = 0 To DG.RowCount - 1
            If DG.Rows(i).Cells(3).Value = "Target Table Exist" Then
                Call DeleteTableFromArray(DG.Rows(i).Cells(0).Value)
                DG.Rows(i).Selected = True
            End If
        Next

        For Each row As DataGridViewRow In DG.SelectedRows
            DG.Rows.Remove(row)
        Next
        Button2.Enabled = False
    End Sub

End Class
