Option Strict Off
Option Explicit On
Partial Public Class frmRcvData
	Inherits System.Windows.Forms.Form
End Class
