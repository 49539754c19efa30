''' <summary>
''' Grid window. A caller either binds DataGridView1 itself, or sets SStr and the window shows that
''' query's rows, read from the source connection.
''' </summary>
Friend Class Form7
    Inherits System.Windows.Forms.Form
    Public SStr As String

    Private Sub Form7_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Len(SStr) = 0 Then Exit Sub
        Dim DL As New DLClass
        Dim Rows As New DataTable
        Try
            DL.OpenConnection(SConn, SConnType, SDB)
            Dim Rdr As IDataReader = DL.GetReader(SStr)
            Rows.Load(Rdr)
            Rdr.Close()
            DataGridView1.DataSource = Rows
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        Finally
            DL.CloseConnection()
        End Try
    End Sub
End Class
