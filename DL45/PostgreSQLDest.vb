' Collects and tests the connection to a PostgreSQL destination database for a wizard, then passes
' the result to the next step through shared variables. Connect builds a connection string without
' a database and lists the server's databases. Choosing a database lists its schemas. Next
' requires a successful Connect and a chosen database. It then writes the connection type, the
' full connection string, the schema and the database name to shared variables and shows the next
' form.
Imports Npgsql

Public Class PostgreSQLDest
    ''' <summary>
    ''' True only while InitializeComponent runs, so combo-box change handlers raised by designer
    ''' setup return before connecting or querying.
    ''' </summary>
    Private Isinitializing As Boolean
    ''' <summary>
    ''' Holds the connection string plus the chosen database, used only to list schemas, so DConn
    ''' still has no database until Next appends one.
    ''' </summary>
    Private TempDConn As String = ""
    
    Public Sub New()

        ' This call is required by the designer.
        Isinitializing = True
        InitializeComponent()
        Isinitializing = False
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = My.Forms.MDIForm1
        My.Forms.MDIForm1.Show()
    End Sub

    Private Sub NXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NXT.Click
        ' The label text doubles as the connected flag; only the exact success text set by
        ' ConnButt_Click lets Next go on.
        Select Case Label2.Text

            Case Is <> "Connected Successfully"
                MsgBox("Please connect to the database", vbCritical, "Stop")
                Exit Sub
            Case Else
                If PostGDBCombo.Text.Length = 0 Then
                    MsgBox("Please select target database first", vbCritical, "Stop")
                    Exit Sub
                End If
                DConnType = "NPGSQL"
                ' DConn as built by Connect has no database, so it becomes for example
                ' "Host=h;Port=5432;...;Database=sales".
                DConn = DConn & ";Database=" & PostGDBCombo.Text
                If Len(SchemaCombo.Text) > 0 Then

                    MSSQLDestSchema = SchemaCombo.Text
                Else

                    ' An empty schema box falls back to the "public" schema, the same value the
                    ' schema list preselects.
                    MSSQLDestSchema = "public"
                End If
                PostgDestDB = PostGDBCombo.Text
                Me.Hide()
                My.Forms.Form4.Show()
                Exit Sub
        End Select
    End Sub

    Private Sub ConnButt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnButt.Click
        Dim ConnTimeOut As Integer
        Try
            Dim connection As New NpgsqlConnection

            Dim command As NpgsqlCommand
            Dim DBReader As NpgsqlDataReader
            Dim ssl As String = ""
            ConnTimeOut = GetCmdTimeout()

            ' A zero or negative timeout becomes 3 seconds, used for both the connect Timeout and
            ' the CommandTimeout.
            If ConnTimeOut <= 0 Then ConnTimeOut = 3
            ' Only the three listed SSL choices add an SSLMode key; any other selection leaves it
            ' out so the driver default applies.
            If SSLCombo.Text = "Disable" Then
                ssl = ";SSLMode=" & SSLCombo.Text
            ElseIf SSLCombo.Text = "Prefer" Or SSLCombo.Text = "Require" Then
                ssl = ";SSLMode=" & SSLCombo.Text
            End If
            ' The first option uses integrated security with no password, and the second sends the
            ' quoted password; if neither is checked, DConn keeps its earlier value.
            If Option1.Checked = True Then
                DConn = "Host=" & SrvTBox.Text & ";Port=" & PortTBox.Text & ";User Id=" & PostGSrc.QuoteConnValue(UserTBox.Text) & ";Integrated Security=true;;Timeout=" & ConnTimeOut & ";CommandTimeout=" & ConnTimeOut & ssl
            ElseIf Option2.Checked = True Then
                DConn = "Host=" & SrvTBox.Text & ";Port=" & PortTBox.Text & ";User Id=" & PostGSrc.QuoteConnValue(UserTBox.Text) & ";Password=" & PostGSrc.QuoteConnValue(PassTbox.Text) & ";;Timeout=" & ConnTimeOut & ";CommandTimeout=" & ConnTimeOut & ssl
            End If

            Try
                ' Connects to the "postgres" database because DConn names no database yet, and
                ' that database is needed to read pg_database.
                connection.ConnectionString = DConn & ";Database=postgres;"
                connection.Open()
                command = New NpgsqlCommand("SELECT datname FROM pg_database;", connection)
                DBReader = command.ExecuteReader
                PostGDBCombo.Items.Clear()
                Do While DBReader.Read
                    PostGDBCombo.Items.Add(DBReader.Item(0))
                Loop
                connection.Close()
                ' This text is what NXT_Click checks, so it must match that comparison exactly.
                Label2.Text = "Connected Successfully"
                Label2.ForeColor = Color.ForestGreen
            Catch ex As Exception
                Label2.Text = "Error in connecting"
                Label2.ForeColor = Color.Red
                PostGDBCombo.Items.Clear()
                PostGDBCombo.Text = ""
                MsgBox("Error in connecting to PostgreSQL" & vbCrLf & vbCrLf & ex.Message)

            Finally
                ' Runs on success and failure, so the connection is released even if reading the
                ' list throws.
                connection.Dispose()
            End Try
        Catch ex As Exception
            Label2.Text = "Error in connecting"
            Label2.ForeColor = Color.Red
            PostGDBCombo.Items.Clear()
            PostGDBCombo.Text = ""
            MsgBox("Error occurred in PostgreSQL connection" & vbCrLf & vbCrLf & ex.ToString)
        End Try
        Exit Sub

    End Sub

    Private Sub PostGSrc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MyPanelCollapse()


    End Sub
    Private Sub PostGSrc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call CenterForm(Me)
    End Sub
    Private Sub PostGSrc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim value As MsgBoxResult
        Select Case e.CloseReason
            ' Only a close with reason None asks for confirmation; every other close reason goes
            ' through with no prompt.
            Case CloseReason.None
                value = (MsgBox("Are you sure you want to close this session", vbYesNo, "Cancel Session"))
                If value = vbYes Then CloseSession() Else e.Cancel = True
        End Select
    End Sub

    Private Sub CNCL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CNCL.Click
        Dim value As MsgBoxResult = (MsgBox("Are you sure you want to Cancel this Session?", vbYesNo, "Cancel"))
        If value = vbYes Then
            CloseSession()
        End If
    End Sub

    Private Sub HLP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HLP.Click
        ShowDLHelp()
    End Sub

    Private Sub BCK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCK.Click
        Me.Close()
        My.Forms.Form1.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A height of 24 is the collapsed state set by MyPanelCollapse, so any other height counts
        ' as expanded.
        If Panel1.Height = 24 Then
            MyPanelExpand()

        Else
            MyPanelCollapse()
        End If
    End Sub
    Private Sub MyPanelExpand()
        Button1.Image = My.Resources.Resources.collapse
        Panel1.Height = 114
        Panel1.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub MyPanelCollapse()
        Button1.Image = My.Resources.Resources.expand
        Panel1.Height = 24
        Panel1.BorderStyle = BorderStyle.None
    End Sub

    Private Sub SSLCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSLCombo.SelectedIndexChanged
        If (Isinitializing) Then Exit Sub

        ' Once a connection has been tried, changing SSL mode reconnects so the status reflects
        ' the new setting.
        If Label2.Text.Length > 0 Then
            ConnButt_Click(ConnButt, Nothing)

        End If
    End Sub


    Private pos As Point
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove

        ' Dragging moves the form by the mouse offset since the last move; if pos is (100,100) and
        ' the mouse is at (110,105), the form shifts by (10,5).
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Location += CType(System.Windows.Forms.Control.MousePosition - CType(pos, Size), Size)
        End If
        ' Updated on every move, so a drag starts from the latest position rather than jumping.
        pos = System.Windows.Forms.Control.MousePosition
    End Sub

    Private Sub PostGDBCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostGDBCombo.SelectedIndexChanged
        ' Any error in the query steps below jumps to L0 and shows its description.
        On Error GoTo L0
        If Isinitializing = True Then Exit Sub
        If PostGDBCombo.Text = "" Then Exit Sub
        Dim DL0 As DLClass
        DL0 = New DLClass
        Dim DR1 As System.Data.IDataReader
        TempDConn = DConn & ";database=" & PostGDBCombo.Text

        DL0.OpenConnection(TempDConn, "NPGSQL", "POSTG")
        ' Schemas come from information_schema, which lists the schemas of the database named in
        ' TempDConn.
        DR1 = DL0.GetReader("select SCHEMA_NAME from INFORMATION_SCHEMA.SCHEMATA")

        SchemaCombo.Items.Clear()
        Do While DR1.Read
            SchemaCombo.Items.Add(DR1(0).ToString)
        Loop

        If DR1.IsClosed = False Then DR1.Close()
        If Not DL0 Is Nothing Then
            DL0 = Nothing
        End If
        ' Stops a failure while preselecting the schema from reaching the error message at L0.
        On Error Resume Next
        SchemaCombo.Text = "public"
        Exit Sub
L0:     MsgBox("Error :" & Err.Description)

    End Sub
End Class
