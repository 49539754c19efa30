Friend Class Form5
    Inherits System.Windows.Forms.Form
    Public TabIDLabel As New Label, SourceTabName As New Label, DestTabName As New Label
End Class
