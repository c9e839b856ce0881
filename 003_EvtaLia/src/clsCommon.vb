Option Strict Off
Option Explicit On

'*****************************************************
'   共通の区分値
'*****************************************************
Public Class clsCommon

    ' MeasMain.AnalyzeMode（1 のとき部分区間あり）
    Public Enum eAnalyzeMode
        ''' <summary>
        ''' The only member, so other analyze-mode numbers have no name in this enum.
        ''' </summary>
        TimeDomain = 1
    End Enum

    ' frmDspGraph.DrawMode（clsGraphManager.GraphDrawMode と同じ番号。6 = PrintTrend）
    Public Enum eDrawMode
        ''' <summary>
        ''' Changing this number alone breaks its match with the graph manager's draw mode.
        ''' </summary>
        DrawDobulGraphPrint = 6
    End Enum

End Class
