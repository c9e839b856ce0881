Option Strict Off
Option Explicit On

Imports ControlDB.CommLibDB
Imports FarPoint.Win.Spread

Partial Public Class frmDspGraph
	Inherits System.Windows.Forms.Form
#Region "Fields  "
#End Region
End Class
