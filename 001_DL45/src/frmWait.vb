Friend Class frmWait
    Inherits System.Windows.Forms.Form
End Class
