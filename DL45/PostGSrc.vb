''' <summary>
''' Lets the user pick a PostgreSQL source: connect with host, port and credentials, choose a
''' database from the server's list, then choose schema-qualified tables or views. ConnButt_Click
''' builds a connection string without a database into SConn and fills the database combo. Choosing
''' a database adds that database to the string in TempSConn and lists its tables. Checkbox and SSL
''' changes rerun those steps. The label text "Connected Successfully" serves as the shared
''' connected flag. NXT_Click requires it and at least one selection, splits each entry into STabs,
''' and publishes TempSConn as SConn before moving on.
''' </summary>
Public Class PostGSrc
    Inherits Form
    ''' <summary>
    ''' True only while InitializeComponent runs, so change events raised by the designer's property
    ''' setup return early instead of connecting.
    ''' </summary>
    Dim Isinitializing As Boolean
    ''' <summary>
    ''' Base connection string plus ";Database=&lt;chosen database&gt;". It is set only when a
    ''' database is chosen, and NXT_Click copies it into SConn.
    ''' </summary>
    Private TempSConn As String = ""
    ''' <summary>
    ''' Mouse screen position from the previous Panel2 MouseMove, used to drag the form.
    ''' </summary>
    Private pos As Point

    ''' <summary>
    ''' Wraps the value in double quotes and doubles any embedded quote, so ab"c becomes "ab""c". A
    ''' semicolon or equals sign typed in a user name or password then stays part of that value.
    ''' </summary>
    Friend Shared Function QuoteConnValue(ByVal value As String) As String
        Return """" & value.Replace("""", """""") & """"
    End Function
    Public Sub New()
        Isinitializing = True
        InitializeComponent()
        Isinitializing = False
        ' The MDI parent is assigned after InitializeComponent, and MDIForm1 is shown so the child
        ' has a visible container.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub

    Private Sub NXT_Click(sender As Object, e As EventArgs) Handles NXT.Click
        ' The exact label text is the connected flag. Any error text or an empty label blocks
        ' moving on.
        If Label2.Text <> "Connected Successfully" Then
            MsgBox("Please connect to the database", vbCritical, "Stop")
            Exit Sub
        End If
        If PostGSrcTables.SelectedItems.Count = 0 Then
            MsgBox("Please select atleast one table", vbCritical, "Stop")
            Exit Sub
        End If
        Dim A As Short
        Dim B As Short
        ' Resets STabs to one element and grows it only from the second selection on, so its
        ' length matches the number of selected items. With items 0 and 2 of three selected, item
        ' 0 fills STabs(0), then item 2 grows the array and fills STabs(1).
        ReDim STabs(0)
        B = 0
        STabSql = 0
        For A = 0 To PostGSrcTables.Items.Count - 1
            If PostGSrcTables.GetSelected(A) = True Then
                If B > 0 Then
                    ReDim Preserve STabs(UBound(STabs) + 1)
                End If
                ' Splits at the first dot. For "public.orders", InStr gives 7, so TableName is
                ' "orders" and OwnName is "public". For "sales.q1.data", the owner is "sales" and
                ' the table is "q1.data".
                STabs(B).TableName = Mid$(PostGSrcTables.Items(A).ToString, InStr(1, PostGSrcTables.Items(A).ToString, ".") + 1, Len(PostGSrcTables.Items(A).ToString))
                STabs(B).OwnName = Mid$(PostGSrcTables.Items(A).ToString, 1, InStr(1, PostGSrcTables.Items(A).ToString, ".") - 1)
                B = B + 1
            End If
        Next
        SConnType = "NPGSQL"
        ' Replaces the base string with the database-specific one built when the database was
        ' chosen.
        SConn = TempSConn
        PostgSrcDB = Me.PostGDBCombo.Text
        Me.Hide()
        GotoDestForm()
    End Sub

    Private Sub ConnButt_Click(sender As Object, e As EventArgs) Handles ConnButt.Click
        Try
            Dim PGconn As New Npgsql.NpgsqlConnection
            Dim connTimeout As Integer
            ' The same value is used for both Timeout and CommandTimeout. Zero or negative falls
            ' back to 3.
            connTimeout = GetCmdTimeout()
            If connTimeout <= 0 Then connTimeout = 3
            Dim SslStr As String = ""
            ' Only Disable, Prefer and Require add an SSLMode setting. Any other combo text leaves
            ' the driver's default.
            If SSLCombo.Text = "Disable" Then
                SslStr = ";SSLMode=" & SSLCombo.Text
            ElseIf SSLCombo.Text = "Prefer" Or SSLCombo.Text = "Require" Then
                SslStr = ";SSLMode=" & SSLCombo.Text

            End If

            ' Option1 omits the password and asks for integrated security. If neither option is
            ' checked, SConn keeps its previous value.
            If Option1.Checked = True Then
                SConn = "Host=" & SrvTBox.Text & ";Port=" & PortTBox.Text & ";User Id=" & QuoteConnValue(UserTBox.Text) & ";Integrated Security=true;" & ";Timeout=" & connTimeout & ";CommandTimeout=" & connTimeout & SslStr
            ElseIf Option2.Checked = True Then
                SConn = "Host=" & SrvTBox.Text & ";Port=" & PortTBox.Text & ";User Id=" & QuoteConnValue(UserTBox.Text) & ";Password=" & QuoteConnValue(PassTbox.Text) & ";" & ";Timeout=" & connTimeout & ";CommandTimeout=" & connTimeout & SslStr
            End If
            Try
                ' The database list is read through the postgres database. The Database part is
                ' added only here, so SConn stays database-free.
                PGconn.ConnectionString = SConn & ";Database=postgres;"
                PGconn.Open()
                Dim cmd As New Npgsql.NpgsqlCommand("SELECT datname FROM pg_database;", PGconn)
                Dim RS As Npgsql.NpgsqlDataReader
                RS = cmd.ExecuteReader()
                PostGDBCombo.Items.Clear()
                Do While (RS.Read())
                    ' Each datname becomes one combo item.
                    PostGDBCombo.Items.Add(RS(0))
                Loop
                PGconn.Close()
                Label2.Text = "Connected Successfully"
                Label2.ForeColor = Color.ForestGreen
            Catch ex As Exception
                PGconn.Close()
                Label2.Text = "Error in connecting"
                Label2.ForeColor = Color.Red
                PostGDBCombo.Items.Clear()
                PostGDBCombo.Text = ""
                MsgBox("Error in connecting to PostgreSQL" & vbNewLine & vbNewLine & ex.Message)
            End Try

        Catch ex As Exception
            Label2.Text = "Connection Error"
            Label2.ForeColor = Color.Red
            PostGDBCombo.Items.Clear()
            PostGDBCombo.Text = ""
            MsgBox("Error occurred during connection" & vbNewLine & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub PostGDBCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PostGDBCombo.SelectedIndexChanged
        If Isinitializing Then Exit Sub
        PostGSrcTables.Items.Clear()
        ' Built before the connection opens, so it holds the chosen database even if listing
        ' fails.
        TempSConn = SConn & ";Database=" & PostGDBCombo.Text
        Dim PGconn As New Npgsql.NpgsqlConnection
        Try
            PGconn.ConnectionString = TempSConn
            PGconn.Open()
            Dim PGCMD As String = ""
            ' Both boxes checked lists all types, tables only filters to BASE TABLE, and views
            ' only filters to VIEW. With neither checked the list stays empty, since it was
            ' cleared above.
            If ShowTablesChkBox.Checked = True And ShowViewsChkBox.Checked = True Then
                PGCMD = "SELECT table_schema,table_name FROM INFORMATION_SCHEMA.TABLES WHERE table_schema<>'information_schema' AND table_schema<>'pg_catalog' and table_catalog=@catalog"
            ElseIf ShowTablesChkBox.Checked = True And ShowViewsChkBox.Checked = False Then
                PGCMD = "SELECT table_schema,table_name FROM INFORMATION_SCHEMA.TABLES WHERE table_type='BASE TABLE' AND table_schema<>'information_schema' AND table_schema<>'pg_catalog' AND table_catalog=@catalog"
            ElseIf ShowTablesChkBox.Checked = False And ShowViewsChkBox.Checked = True Then
                PGCMD = "SELECT table_schema,table_name FROM INFORMATION_SCHEMA.TABLES WHERE table_type='VIEW' AND table_schema<>'information_schema' AND table_schema<>'pg_catalog' AND table_catalog=@catalog"
            Else
                MsgBox("Please select either Show Tables or Show Views or both")
                PGconn.Dispose()
                Exit Sub
            End If
            Dim GetPGTables As New Npgsql.NpgsqlCommand(PGCMD, PGconn)
            ' The catalog name is bound as a parameter rather than pasted into the SQL.
            GetPGTables.Parameters.AddWithValue("catalog", PostGDBCombo.Text)
            Dim GetPGTablesRs As Npgsql.NpgsqlDataReader
            GetPGTablesRs = GetPGTables.ExecuteReader()
            PostGSrcTables.Items.Clear()
            ' With no rows, the list stays empty and the label keeps its previous text.
            If GetPGTablesRs.HasRows = False Then
                MsgBox("No Tables / Views found in the selected database")
                GetPGTablesRs.Close()
                GetPGTables.Dispose()
                PGconn.Dispose()
                Exit Sub
            End If
            Do While GetPGTablesRs.Read = True
                ' Entries take the form "schema.table", which NXT_Click splits at the first dot.
                PostGSrcTables.Items.Add(GetPGTablesRs(0).ToString & "." & GetPGTablesRs(1).ToString)
            Loop
            If GetPGTablesRs.IsClosed = False Then
                GetPGTablesRs.Close()
            End If
            GetPGTables.Dispose()
            If PGconn.State <> ConnectionState.Closed Then PGconn.Close()
            PGconn.Dispose()
            ' Marks success again, since an earlier listing failure may have set the error text.
            Label2.ForeColor = Color.ForestGreen
            Label2.Text = "Connected Successfully"
        Catch ex As Exception
            PGconn.Dispose()
            MsgBox("Error in listing tables" & vbNewLine & vbNewLine & ex.Message)
            ' The error text blocks NXT_Click until a later connect or listing succeeds.
            Label2.ForeColor = Color.Red
            Label2.Text = "Connection Error"
        End Try
    End Sub

    Private Sub ShowTablesChkBox_CheckedChanged(sender As Object, e As EventArgs) Handles ShowTablesChkBox.CheckedChanged
        If Isinitializing Then Exit Sub
        ' Relists only when connected and a database is chosen. The called handler ignores its
        ' event arguments, so Nothing is passed.
        If Label2.Text = "Connected Successfully" And PostGDBCombo.Text.Length > 0 Then PostGDBCombo_SelectedIndexChanged(PostGDBCombo, Nothing)
    End Sub

    Private Sub ShowViewsChkBox_CheckedChanged(sender As Object, e As EventArgs) Handles ShowViewsChkBox.CheckedChanged
        If Isinitializing Then Exit Sub
        If Label2.Text = "Connected Successfully" And PostGDBCombo.Text.Length > 0 Then PostGDBCombo_SelectedIndexChanged(PostGDBCombo, Nothing)
    End Sub

    Private Sub PostGSrc_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyPanelCollapse()
    End Sub

    Private Sub PostGSrc_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        CenterForm(Me)
    End Sub

    Private Sub PostGSrc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Confirmation is asked only for CloseReason.None. Other close reasons proceed without a
        ' prompt. Answering No cancels the close.
        If e.CloseReason = CloseReason.None Then
            If MsgBox("Are you sure you want to close this session", vbYesNo, "Cancel Session") = vbYes Then
                CloseSession()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub CNCL_Click(sender As Object, e As EventArgs) Handles CNCL.Click
        If MsgBox("Are you sure you want to Cancel this Session?", vbYesNo, "Cancel") = vbYes Then
            CloseSession()
        End If
    End Sub

    Private Sub HLP_Click(sender As Object, e As EventArgs) Handles HLP.Click
        ShowDLHelp()
    End Sub

    Private Sub BCK_Click(sender As Object, e As EventArgs) Handles BCK.Click
        Me.Close()
        Form1.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A height of 24 is the collapsed state set by MyPanelCollapse, which Load applies first.
        ' Any other height is treated as expanded.
        If Panel1.Height = 24 Then
            MyPanelExpand()
        Else
            MyPanelCollapse()
        End If
    End Sub
    Private Sub MyPanelExpand()
        Button1.Image = My.Resources.collapse
        Panel1.Height = 114
        Panel1.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub MyPanelCollapse()
        Button1.Image = My.Resources.expand
        Panel1.Height = 24
        Panel1.BorderStyle = BorderStyle.None
    End Sub

    Private Sub SSLCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSLCombo.SelectedIndexChanged
        If Isinitializing Then Exit Sub
        ' A non-empty label means a connection was already attempted. The handler reconnects with
        ' the new SSL mode, then relists the database if one is still chosen.
        If Label2.Text.Length > 0 Then
            ConnButt_Click(ConnButt, Nothing)
            If Label2.Text = "Connected Successfully" And PostGDBCombo.Text.Length > 0 Then PostGDBCombo_SelectedIndexChanged(PostGDBCombo, Nothing)
        End If

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Panel2_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel2.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Moves the form by the mouse's movement since the last event. pos is updated on every
            ' move, even with no button held, so a drag starts without a jump.
            Me.Location += MousePosition - pos
        End If
        pos = MousePosition
    End Sub
End Class
