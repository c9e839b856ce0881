Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Partial Public Class frmDspPatient
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
End Class
