''' <summary>
''' Has no members of its own. Its designer part only sets font autoscaling.
''' </summary>
Public Class UserControl1

End Class
