' Declares a Windows Forms form with no members of its own, visible only within its assembly.
Option Strict Off
Option Explicit On
Friend Class CopySessFrm
	
	Inherits System.Windows.Forms.Form
	
End Class
