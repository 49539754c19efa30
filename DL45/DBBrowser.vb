' Shows a database's tables and their columns in a tree, and loads table rows or a typed query
' into a grid. The caller must set CnStr, ConnType, DBType and DBName before calling LoadDB,
' because every connection and every quoting choice reads them. Double-clicking a table node
' writes a select statement into SQLQueryTBox and passes the table name to PopulateGrid, which
' runs whatever text that box holds. Errors in LoadDB are collected in ErrStack and shown through
' ErrLabel2.
Imports System.Globalization
Imports System.Text

Public Class DBBrowser
    Public CnStr As String
    Public ConnType As String
    Public DBType As String = ""
    Public DBName As String = ""
    Private IsDraggingForm As Boolean = False
    Private MousePos As New Point(0, 0)
    ''' <summary>
    ''' Grows with one message per error that LoadDB traps, and is never cleared, so earlier loads
    ''' stay in it.
    ''' </summary>
    Private ErrStack As String = ""

    ''' <summary>
    ''' Reads the table list over one connection, then opens a further connection per table row to
    ''' read that table's columns.
    ''' </summary>
    Public Sub LoadDB()
        On Error GoTo ErrorHandler
        Dim obj As New DLClass
        obj.OpenConnection(CnStr, ConnType, "")
        Dim dt As DataTable
        ' For MSSQL the list is limited to the "dbo" schema; other types pass an empty filter.
        If DBType = "MSSQL" Then
            dt = obj.DLTableList("dbo")
        Else
            dt = obj.DLTableList("")
        End If

        obj.CloseConnection()

        Dim tvn, tvn2, tvn3 As TreeNode
        tvn = Nothing
        tvn2 = Nothing
        tvn3 = Nothing
        Dim lasttable As String = String.Empty
        Dim lastcolumn As String = String.Empty
        Dim le As String
        Dim rs As String

        ' Opening and closing quote characters for table names, so that an MSSQL table Order
        ' Details becomes [Order Details].
        If DBType = "MySQL" Then
            rs = "`"
            le = "`"
        ElseIf DBType = "MSSQL" Or DBType = "ACCESS" Or DBType = "EXCEL" Then
            rs = "["
            le = "]"
        ElseIf DBType = "ORACLE" Then
            rs = """"
            le = """"
        Else
            rs = ""
            le = ""
        End If

        Tv1.Nodes.Clear()

        tvn = Tv1.Nodes.Add("Root", "Database:" & DBName)

        ' For Access, rows of these two types are only marked as deleted here; AcceptChanges then
        ' removes them, so the loop below never sees them.
        If DBType = "ACCESS" Then
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("TABLE_TYPE").ToString = "ACCESS TABLE" Or dt.Rows(i).Item("TABLE_TYPE").ToString = "SYSTEM TABLE" Then
                    dt.Rows(i).Delete()
                End If
            Next
            dt.AcceptChanges()
        End If

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim f As String = dt.Rows(i).Item("TABLE_NAME").ToString
            ' Rows with the same TABLE_NAME in a row share one table node.
            If Not lasttable = f Then
                ' The key "Table" is what Tv1_DoubleClick checks before it loads data.
                tvn2 = tvn.Nodes.Add("Table", f, 0, 1)
                tvn2.ToolTipText = "Double Click on Table Name to View Data"
                lasttable = f
            End If

            Dim dtx As DataTable = Nothing
            Dim o As New DLClass
            o.OpenConnection(CnStr, ConnType, "")
            Dim dr As IDataReader = Nothing
            ' Runs select * only so that GetDLSchema can read the column layout from the reader.
            dr = o.GetReader("select * from " & rs & dt.Rows(i).Item("table_name").ToString & le)
            If dr IsNot Nothing Then dtx = o.GetDLSchema(dr)


            If dtx IsNot Nothing Then
                For ix As Integer = 0 To dtx.Rows.Count - 1
                    lastcolumn = dtx.Rows(ix).Item("FieldName").ToString

                    tvn3 = tvn2.Nodes.Add("Column", lastcolumn, 2, 2)
                Next
                dtx.Dispose()
            End If
            o.CloseConnection()
            o = Nothing
        Next


        Tv1.Nodes.Item("Root").Expand()

        obj.CloseConnection()

        Exit Sub
ErrorHandler:
        ' Resume Next goes on with the statement after the failing one, so a table that cannot be
        ' read leaves the rest of the tree loading.
        ErrStack = ErrStack & vbCrLf & "Error is Loading Tables and Columns" & vbCrLf & Err.Description

        If Not ErrLabel2.Visible Then ErrLabel2.Visible = True
        Resume Next
    End Sub

    ''' <summary>
    ''' Runs the text in SQLQueryTBox, not a query built from TableName; TableName only sets the
    ''' labels, and an empty name shows "Query".
    ''' </summary>
    Private Sub PopulateGrid(ByVal TableName As String)
        On Error GoTo ErrorHandler
        Cursor = Cursors.WaitCursor
        Dim obj As New DLClass
        obj.OpenConnection(CnStr, ConnType, "")
        Dim dr As IDataReader = obj.GetReader(SQLQueryTBox.Text)
        Dim dt As New DataTable
        dt.Load(dr)
        DGV1.AutoGenerateColumns = True
        DGV1.DataSource = dt
        DGV1.Refresh()
        TSLabel2.Text = "Table:" & TableName
        TSLabel3.Text = "Rows:" & dt.Rows.Count

        dr.Close()
        dr.Dispose()
        obj.CloseConnection()
        Cursor = Cursors.Default
        ' PopulateGrid sets TabNameLabel here itself, so the tree double-click sets it a second
        ' time to the same name.
        If TableName.Length = 0 Then
            TabNameLabel.Text = "Query"
        Else
            TabNameLabel.Text = TableName
        End If
        Exit Sub

ErrorHandler:
        Cursor = Cursors.Default
        MsgBox(Err.Description)
        If dr IsNot Nothing Then dr.Close()
        If obj IsNot Nothing Then obj.CloseConnection()
    End Sub

    Private Sub Tv1_DoubleClick(sender As Object, e As EventArgs) Handles Tv1.DoubleClick
        If Tv1.SelectedNode Is Nothing Then Exit Sub
        If Tv1.SelectedNode.Name = "Table" Then
            Dim str As String
            Dim tbl As String = Tv1.SelectedNode.Text
            ' Uses the same quoting as LoadDB, except that every type other than MySQL and ORACLE
            ' gets brackets.
            If DBType = "MySQL" Then
                str = "select * from `" & tbl & "`"
            ElseIf DBType = "ORACLE" Then
                str = "select * from """ & tbl & """"
            Else
                str = "select * from [" & tbl & "]"
            End If
            SQLQueryTBox.Text = str
            PopulateGrid(tbl)
            TabNameLabel.Text = tbl

        End If


    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If SQLQueryTBox.Text.Length = 0 Then
            MsgBox("Please Enter a Query first")
        Else
            PopulateGrid("")
        End If
    End Sub

    Private Sub DGV1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV1.DataError
        ' Cancelling stops the grid's own error dialog for cell values it cannot show.
        e.Cancel = True

    End Sub

    Private Sub DGV11_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)

        On Error Resume Next
        Using b As New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(CultureInfo.CurrentUICulture), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using

    End Sub

    Private Sub DGV1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGV1.RowPostPaint
        Using b As New SolidBrush(DGV1.RowHeadersDefaultCellStyle.ForeColor)
            ' Pads each row number with zeros to the digit count of RowCount: with 120 rows, row
            ' index 4 is drawn as "005".
            Dim RowCountString = DGV1.RowCount.ToString()
            Dim StringLength = RowCountString.Length
            Dim SB = New StringBuilder(StringLength)
            SB.Append(e.RowIndex + 1)
            While SB.Length < StringLength
                SB.Insert(0, "0")
            End While

            Dim Size = e.Graphics.MeasureString(SB.ToString(), Font)
            ' The header only grows, to the text width plus 20, and never shrinks again.
            If DGV1.RowHeadersWidth < CInt(Size.Width + 20) Then
                DGV1.RowHeadersWidth = CInt(Size.Width + 20)
            End If

            ' The vertical offset centres the text within the row's height.
            e.Graphics.DrawString(SB.ToString(), DGV1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 15, e.RowBounds.Location.Y + ((e.RowBounds.Height - Size.Height) / 2))

        End Using
    End Sub

    ''' <summary>
    ''' Shows every error message that LoadDB has collected so far.
    ''' </summary>
    Private Sub ErrLabel2_DoubleClick(sender As Object, e As EventArgs) Handles ErrLabel2.DoubleClick
        MsgBox(ErrStack)
    End Sub

End Class
