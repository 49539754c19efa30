''' <summary>
''' The "please wait" box that the wizard's screens show, refresh and close around long reads of
''' tables and columns.
''' </summary>
Friend Class frmWait
    Inherits System.Windows.Forms.Form
End Class
