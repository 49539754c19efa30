Friend Class Form7
    Inherits System.Windows.Forms.Form
    Public SStr As String
    Public DataGridView1 As New DataGridView
End Class
