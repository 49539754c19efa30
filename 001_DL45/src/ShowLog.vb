Friend Class ShowLog
    Inherits System.Windows.Forms.Form
    Public FileNam As String
End Class
