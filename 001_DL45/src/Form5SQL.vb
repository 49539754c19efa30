Friend Class Form5SQL
    Inherits System.Windows.Forms.Form
    Public TabIDLabel As New Label, SrcNam As New Label
End Class
