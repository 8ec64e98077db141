Option Strict Off
Option Explicit On
Partial Friend Class Operate44
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
End Class
