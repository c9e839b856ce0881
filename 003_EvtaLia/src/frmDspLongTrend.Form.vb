Imports ADODB

Partial Public Class frmDspLongTrend
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

End Class
