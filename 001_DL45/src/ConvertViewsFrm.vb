Friend Class ConvertViewsFrm
    Inherits System.Windows.Forms.Form
End Class
