Friend Class SettingsFrm
    Inherits System.Windows.Forms.Form
End Class
