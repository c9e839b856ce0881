Option Strict Off
Option Explicit On

Partial Public Class clsGraphManager

#Region " Public Methods - 長期トレンド"
    '-------------------------------------------------------------------------------
    '   機能       :長期トレンド(frmDspLongTrend)のマウス位置 p にある測定データを読みとる
    '   返り値     :なし（見つかれば tDrawData に値、bDisp(SYS,MAP,DIA,PR,DP) を True）
    '-------------------------------------------------------------------------------
    Friend Shared Sub GetGraphDrawData(ByRef tDrawData As GraphDrawData, ByVal p As System.Drawing.Point, _
                                       ByVal picGraph As System.Windows.Forms.PictureBox, ByVal nScroll As Integer, _
                                       ByRef bDisp() As Boolean, ByVal tGraphData As Object)

        ' The X axis is rebuilt as frmDspLongTrend.GraphDraw and Graph_Draw draw it: 40 px
        ' margins, the first reading cut back to the hour, day or month of the span chosen in
        ' cmbX1 and moved by nScroll spans. tGraphData is the form's own GraphData array, read
        ' late bound. The reading plotted within 3 px of p.X, as the pulse dots are drawn, is
        ' taken, with the K or O values the form's list shows for GraphStdVal.ModeKorO.
        Const MARGIN As Integer = 40
        Dim frm As frmDspLongTrend
        Dim tMeas() As ControlDB.clsMeasSub.tMeasSub
        Dim tStd As ControlDB.clsGraphStdVal.tGraphStdVal
        Dim dtStart As Date
        Dim dtEnd As Date
        Dim nWidth As Integer
        Dim nX As Integer
        Dim nBest As Integer = -1
        Dim nDist As Integer = 4
        Dim nKorO As Integer
        Dim bOsc As Boolean
        Dim lCnt As Long
        Dim sErr As String = ""
        Dim i As Integer

        Try
            frm = TryCast(picGraph.FindForm(), frmDspLongTrend)
            If frm Is Nothing OrElse tGraphData Is Nothing Then Exit Sub
            tMeas = tGraphData(0).tMeasData
            If tMeas Is Nothing OrElse tMeas.Length = 0 Then Exit Sub

            If objDB.GraphStdVal.GetData(tStd, lCnt, sErr) = False Then Exit Sub

            '表示開始・終了日時
            dtStart = tMeas(0).MeasDateTime
            Select Case frm.cmbX1.SelectedIndex
                Case 0, 1       '24時間・48時間
                    dtStart = dtStart.Date.AddHours(dtStart.Hour).AddHours(nScroll * 24 * (frm.cmbX1.SelectedIndex + 1))
                    dtEnd = dtStart.AddHours(24 * (frm.cmbX1.SelectedIndex + 1))
                Case 2          '1週間
                    dtStart = dtStart.Date.AddDays(nScroll)
                    dtEnd = dtStart.AddDays(7)
                Case 3          '35日
                    dtStart = dtStart.Date.AddDays(nScroll)
                    dtEnd = dtStart.AddDays(35)
                Case 4, 5, 6    '3・6・12ヶ月
                    dtStart = New Date(dtStart.Year, dtStart.Month, 1).AddMonths(nScroll)
                    dtEnd = dtStart.AddMonths(Choose(frm.cmbX1.SelectedIndex - 3, 3, 6, 12))
                Case Else
                    Exit Sub
            End Select

            nWidth = picGraph.Width - MARGIN * 2

            For i = 0 To tMeas.Length - 1
                nKorO = tMeas(i).KorO
                '一覧に載らない測定（frmDspLongTrend.DispDataList と同じ）
                Select Case tStd.ModeKorO
                    Case 1 : If nKorO <> 2 And nKorO <> 3 Then Continue For
                    Case 3 : If nKorO <> 1 And nKorO <> 3 Then Continue For
                    Case 2, 4 : If nKorO < 1 Or nKorO > 3 Then Continue For
                    Case Else : Continue For
                End Select
                If tMeas(i).Exclude = True And frm.chkException.Checked = False Then Continue For
                If tMeas(i).MeasDateTime < dtStart Or tMeas(i).MeasDateTime > dtEnd Then Continue For

                nX = MARGIN + CInt(DateDiff(DateInterval.Minute, dtStart, tMeas(i).MeasDateTime) * nWidth \ DateDiff(DateInterval.Minute, dtStart, dtEnd))
                If Math.Abs(nX - p.X) < nDist Then
                    nDist = Math.Abs(nX - p.X)
                    nBest = i
                End If
            Next

            If nBest < 0 Then Exit Sub

            bOsc = (tMeas(nBest).KorO = 2) Or (tMeas(nBest).KorO = 3 And tStd.ModeKorO <= 2)
            With tMeas(nBest)
                tDrawData.dtMeasDate = .MeasDateTime
                tDrawData.bExclude = .Exclude
                tDrawData.iSYS = IIf(bOsc, .OSys, .KSys)
                tDrawData.iMAP = IIf(bOsc, .OMap, .KMap)
                tDrawData.iDIA = IIf(bOsc, .ODia, .KDia)
                tDrawData.iPR = IIf(bOsc, .OPul, .KPul)
                tDrawData.sDP = IIf(bOsc, .ODP, .KDP)
            End With
            For i = 0 To UBound(bDisp)
                bDisp(i) = True
            Next

        Catch excep As Exception
            MsgBox("clsGraphManager:GetGraphDrawData:" & excep.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, rm.GetString("C4"))
        End Try

    End Sub
#End Region

End Class
