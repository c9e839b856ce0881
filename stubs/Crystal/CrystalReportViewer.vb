' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer, the Crystal Reports viewer
' control. The program places one on frmDspLongTrend and never gives it a report, so this is a
' plain control carrying the properties the designer sets.
Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.UserControl

        Public Property ActiveViewIndex As Integer = -1
        Public Property ReportSource As Object

        Public Property DisplayBackgroundEdge As Boolean = True
        Public Property DisplayGroupTree As Boolean = True
        Public Property DisplayToolbar As Boolean = True
        Public Property EnableDrillDown As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGotoPageButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowPageNavigateButtons As Boolean = True
        Public Property ShowPrintButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True
        Public Property ShowZoomButton As Boolean = True

    End Class

End Namespace
