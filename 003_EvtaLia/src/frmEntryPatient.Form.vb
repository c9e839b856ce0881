Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports FarPoint.Win.Spread.Model

Imports ControlDB.ClsDataBase

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO


Partial Public Class frmEntryPatient
    Inherits System.Windows.Forms.Form

#Region "Windows 가디너 코드"

#End Region

End Class
